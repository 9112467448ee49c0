''' <summary>
''' Values shared by the forms, and the two transfers to and from the lab's server.
''' </summary>
Module Module1
    'ログイン情報
    Public LoginID As String = ""
    Public LoginPW As String = ""
    Public Userbango1 As String = ""
    Public Username1 As String = ""
    Public OPE1 As String = ""
    Public Usertanto1 As String = ""
    Public UserTel1 As String = ""
    Public UserEmail As String = ""
    ' Which form opened Dialog2: 0 Form1, 1 Form3, 2 Form4, 3 Form5.
    Public OPE2 As Integer

    'サーバー（スクリプト、ファイル、ユーザー、パスワード）
    Public serverftp As String = My.Settings.serverftp
    Public serverftp2 As String = My.Settings.serverftp2
    Public serverftp3 As String = My.Settings.serverftp3
    Public serverftp4 As String = My.Settings.serverftp4

    '商品設定
    Public ALITM1(,) As String
    Public ALITMColor As New Dictionary(Of String, String)
    Public ALITMName As New Dictionary(Of String, Boolean)

    '画像ボタンの表示
    Public B1Text2 As String = "出稿フォルダ" & vbCrLf & vbCrLf & "または" & vbCrLf & vbCrLf & "出稿画像を" & vbCrLf & vbCrLf & "ここか下表へドロップ"
    Public B1Text3 As String = B1Text2

    '注文
    Public Genab(16) As Boolean
    Public rireki1() As String
    Public OrderCount As Integer
    Public Ritx As Boolean
    Public Upchu As Boolean
    Public Fwatashi As Integer
    Public Lwatashi As Integer
    Public Mwatashi As Integer
    Public Deleteyo As New Dictionary(Of String, String)
    Public Chumonjoukyo As New Dictionary(Of Integer, String)
    Public Messg() As String
    Public Mailheader1 As String = ""
    Public Mailfooter1 As String = ""
    ' The list of uploaded URLs that upkensho reads back, and the file each one is downloaded into.
    Public kenshou1 As String = "C:/Zalrivik_Album/kenshou.csv"
    Public kenshou2 As String = "C:/Zalrivik_Album/kenshou.tmp"

    ''' <summary>
    ''' Uploads a local file to the url, up to 10 tries. A final failure leaves Fwatashi = 1.
    ''' </summary>
    Public Sub uploadMain(ByVal localFile As String, ByVal url As String)
        TenTries(Sub() My.Computer.Network.UploadFile(localFile, url, serverftp3, serverftp4, False, 10000))
    End Sub

    ''' <summary>
    ''' Downloads the url into a local file (overwritten), up to 10 tries. A final failure leaves
    ''' Fwatashi = 1.
    ''' </summary>
    Public Sub downloadMain(ByVal url As String, ByVal localFile As String)
        TenTries(Sub() My.Computer.Network.DownloadFile(url, localFile, serverftp3, serverftp4, False, 10000, True))
    End Sub

    ' Runs the transfer until it succeeds, at most 10 times; when all fail, Fwatashi = 1.
    Private Sub TenTries(ByVal transfer As Action)
        For count1 As Integer = 1 To 10
            Try
                transfer()
                Exit Sub
            Catch ex As Exception
            End Try
        Next
        Fwatashi = 1
    End Sub
End Module
