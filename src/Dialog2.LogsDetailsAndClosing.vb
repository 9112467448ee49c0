' Handles the order dialog's order-history upload, order-detail viewing, colour and quantity
' edits, server release and reorder actions. Uploads go through uploadMain, which reports failure
' by leaving the shared field Fwatashi at 1. Callers therefore clear it to 0 before each call and
' test it afterwards. Clicking a grid cell either fetches and shows an order's detail text files
' through listoutdata, which reports failure or cancel through watashi1, or opens Dialog5 to edit
' one item slot. Most handlers disable Timer1 and call timer_enable on entry, then re-enable it on
' each normal exit, so the periodic work is paused while they run.
Option Compare Text
Imports System.Net
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.InteropServices
Imports System.IO
Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Its value is written to the D2Num1 setting on every change, in NumericUpDown1_ValueChanged.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Set only by Button2. The detail download and the local file scan poll it after
    ''' Application.DoEvents, so a click takes effect at the next poll rather than at once.
    ''' </summary>
    Public CancelBoo As Boolean

#Region "アップロード"


    ''' <summary>
    ''' Uploads the local order-history CSV to the server's log folder. Both names are built from
    ''' LoginID and LoginPW joined by an underscore. A failure is logged with a timestamp and shown
    ''' in a message box.
    ''' </summary>
    Private Sub LogUP()
        Dim aname As String = "C:/Zalrivik_Album/注文履歴_" & LoginID & "_" & LoginPW & ".csv"
        Dim serversaki As String = serverftp2 & "log/log_" & LoginID & "_" & LoginPW & ".csv" 'ファイルのアップロード先


        RichTextBox1.ScrollToCaret()
        ' Cleared first so that a 1 left over from an earlier upload is not read as this upload's
        ' failure.
        Fwatashi = 0
        uploadMain(aname, serversaki)

        If Fwatashi = 1 Then
            RichTextBox1.AppendText(vbNewLine & "注文履歴のアップロードに失敗しました。log:698" & Now.ToString("MM/dd HH:mm:ss"))
            RichTextBox1.ScrollToCaret()
            MsgBox("アップロードに失敗しました。log")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Uploads the same local CSV twice, first to the log folder and then to the NEW folder.
    ''' Progress goes to this form's box and to M1_Dialog1's box. The second upload is attempted
    ''' only if the first succeeded, because a failure exits at once.
    ''' </summary>
    Private Sub LogUP2()
        Dim aname As String = "C:/Zalrivik_Album/注文履歴_" & LoginID & "_" & LoginPW & ".csv"
        Dim serversaki As String = serverftp2 & "log/log_" & LoginID & "_" & LoginPW & ".csv" 'ファイルのアップロード先

        Dim noticeBox As RichTextBox = M1_Dialog1.RichTextBox1
        RichTextBox1.AppendText(vbNewLine & "注文履歴ファイル情報NEWを送信" & Now.ToString("MM/dd HH:mm:ss"))
        RichTextBox1.ScrollToCaret()
        noticeBox.AppendText(vbNewLine & "注文履歴ファイル情報を送信：" & Now.ToString("HH/mm/ss"))
        Fwatashi = 0

        uploadMain(aname, serversaki)

        If Fwatashi = 1 Then
            RichTextBox1.AppendText(vbNewLine & "注文履歴のアップロードに失敗しました。log:713" & Now.ToString("MM/dd HH:mm:ss"))
            RichTextBox1.ScrollToCaret()
            noticeBox.AppendText(vbNewLine & "アップロード不良：" & Now.ToString("HH/mm/ss"))
            Exit Sub
        Else
            noticeBox.AppendText("　⇒　アップロード成功")
        End If

        ' The flag is cleared again before the NEW upload so that the result of the first upload
        ' cannot leak into this check.
        Fwatashi = 0
        serversaki = serverftp2 & "NEW/log_" & LoginID & "_" & LoginPW & ".csv" 'ファイルのアップロード先
        noticeBox.AppendText(vbNewLine & "注文履歴ファイル情報NEWを送信：" & Now.ToString("HH/mm/ss"))
        Fwatashi = 0
        uploadMain(aname, serversaki)

        If Fwatashi = 1 Then
            RichTextBox1.AppendText(vbNewLine & "注文履歴のアップロードに失敗しました。log:723" & Now.ToString("MM/dd HH:mm:ss"))
            RichTextBox1.ScrollToCaret()
            noticeBox.AppendText(vbNewLine & "アップロード不良：" & Now.ToString("HH/mm/ss"))
            Exit Sub
        Else
            noticeBox.AppendText("　⇒　アップロード成功")
        End If
        Fwatashi = 0

    End Sub

#End Region

#Region "エラー処理"

    ''' <summary>
    ''' Reacts only to code 11, reported as orders whose order number could not be set, and tells
    ''' the user to press the order button again afterwards. The flag is cleared in every case, so
    ''' the next operation starts from 0.
    ''' </summary>
    Private Sub ERshori()

        If Fwatashi = 11 Then  '数量訂正不可を注文番号設定不可　にする
            RichTextBox1.AppendText(vbNewLine & "注文番号を設定できないものがあります。" & Now.ToString("MM/dd HH:mm:ss"))
            RichTextBox1.AppendText(vbNewLine & "発注作業終了後もういちど発注ボタンをクリックしてください。" & Now.ToString("MM/dd HH:mm:ss"))
            RichTextBox1.ScrollToCaret()
        End If
        Fwatashi = 0
    End Sub
#End Region

#Region "キャンセルボタン"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CancelBoo = True
    End Sub
#End Region

    ''' <summary>
    ''' Result of listoutdata for CellClick: 0 means carry on, and 1 means a network failure or a
    ''' cancel, after which CellClick stops.
    ''' </summary>
    Dim watashi1 As Integer

#Region "数量選択"

    ''' <summary>
    ''' Column 3 holds the order number and opens the detail view. Column pairs 8/9, 12/13, 16/17
    ''' and 20/21 are item slots, where the base column holds the colour, base+1 the quantity and
    ''' base-2 the item name. For example, a click on column 13 gives colourColumn 12, so the item
    ''' comes from column 10, the colour from 12 and the quantity from 13.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Timer1.Enabled = False
        Call timer_enable()


        Dim i As Integer
        Dim cellText As String = ""
        Dim NRptNo As String = ""
        Dim colourList As String = ""
        Dim Sakuban As Integer = 0
        Dim colourColumn As Integer = 0
        ' Messg starts with one empty slot and grows with ReDim Preserve as matching files are
        ' found. Sakuban is the match count here and is reused later as the slot quantity.
        ReDim Messg(0)
        Rindex = e.RowIndex
        With DataGridView1
            If Rindex > -1 Then  '注文詳細表示
                If e.ColumnIndex = 3 Then
                    Label1.Focus()
                    Dim result As System.Windows.Forms.DialogResult = _
                            System.Windows.Forms.MessageBox.Show("注文詳細を表示しますか？", "注文詳細", _
                            System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                    If result = System.Windows.Forms.DialogResult.No Then
                        Timer1.Enabled = True
                        Call timer_enable()
                        Exit Sub
                    End If


                    ' Cleared before the fetch so that a cancel clicked during an earlier
                    ' operation does not stop this one at once.
                    CancelBoo = False
                    Form8.Show()
                    watashi1 = 0
                    cellText = .Item(3, Rindex).Value

                    Call listoutdata(cellText)

                    If watashi1 = 1 Then
                        Timer1.Enabled = True
                        Call timer_enable()
                        Form8.Close()
                        Exit Sub
                    End If

                    ' Scans the local info folder, not subfolders, for the .txt files that
                    ' listoutdata saved. A file matches when the second underscore-separated part
                    ' is longer than six characters and its characters 4 to 7 equal the order
                    ' number. For example, "abc_No.1234_ID_PW.txt" gives "No.1234", and
                    ' Mid(...,4,4) gives "1234". Only four characters are compared.
                    Dim aryFileName As String
                    For Each aryFileName In _
                            System.IO.Directory.GetFiles("C:/Zalrivik_Album/infomation", "*.txt", _
                            System.IO.SearchOption.TopDirectoryOnly)


                        Application.DoEvents()
                        If CancelBoo = True Then
                            Timer1.Enabled = True
                            Call timer_enable()
                            Form8.Close()
                            Exit Sub
                        End If

                        Dim dataFi As New IO.FileInfo(aryFileName)
                        Dim filename As String = dataFi.Name
                        Dim work() As String = filename.Split("_")
                        If work.Length > 1 Then
                            If work(1).Length > 6 Then
                                NRptNo = Mid(work(1), 4, 4)
                                If NRptNo = cellText Then
                                    If Sakuban > UBound(Messg) Then
                                        ReDim Preserve Messg(Sakuban)
                                    End If
                                    Messg(Sakuban) = aryFileName
                                    Sakuban = Sakuban + 1
                                End If
                            End If
                        End If
                    Next
                    If Sakuban > 0 Then
                        ' Sorting by full path makes the first file shown the same on every call.
                        ' Button2 of M1_Dialog1 is enabled only when more than one file matched.
                        Array.Sort(Messg)
                        M1_Dialog1.Button1.Enabled = False
                        If Messg.Length > 1 Then
                            M1_Dialog1.Button2.Enabled = True
                        Else
                            M1_Dialog1.Button2.Enabled = False
                        End If

                        ' Detail files are read as Shift_JIS, the same encoding used for every
                        ' other file in this form.
                        Dim sr As New System.IO.StreamReader(Messg(0), System.Text.Encoding.GetEncoding("Shift_JIS"))
                        M1_Dialog1.RichTextBox1.Text = vbNewLine & sr.ReadToEnd()
                        sr.Close()
                        Form8.Close()

                        M1_Dialog1.TopMost = True
                        M1_Dialog1.TopLevel = True
                        ' ShowDialog blocks here until the detail dialog is closed, and only then
                        ' does the timer resume below.
                        M1_Dialog1.ShowDialog()

                    Else
                        Form8.Close()
                        System.Windows.Forms.MessageBox.Show( _
                            "該当のデータがありません。" & vbNewLine & "この注文の詳細は表示できません。", "表示エラー", _
                            System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    End If
                End If


                If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Then

                    colourColumn = 8
                End If
                If e.ColumnIndex = 12 Or e.ColumnIndex = 13 Then

                    colourColumn = 12
                End If
                If e.ColumnIndex = 16 Or e.ColumnIndex = 17 Then

                    colourColumn = 16
                End If
                If e.ColumnIndex = 20 Or e.ColumnIndex = 21 Then

                    colourColumn = 20
                End If

                If colourColumn > 0 Then
                    ' An item name of "---" marks an empty slot, so the click is ignored. A colour
                    ' of "---" means the item has no colour choice, and the list then holds only
                    ' "---".
                    cellText = .Item(colourColumn - 2, Rindex).Value
                    If cellText <> "---" Then

                        Dialog5.Label1.Text = cellText
                        NRptNo = .Item(colourColumn, Rindex).Value
                        Sakuban = .Item(colourColumn + 1, Rindex).Value
                        Dialog5.ComboBox1.Items.Clear()

                        If NRptNo <> "---" Then

                            ' ALITMColor maps an item name to its colours, separated by full-width
                            ' or ASCII slashes. Full-width slashes are converted first, so "A／B/C"
                            ' becomes the three entries A, B and C. The current colour is then
                            ' preselected.
                            If ALITMColor.ContainsKey(cellText) Then
                                colourList = ALITMColor(cellText)
                                If colourList <> "" Then
                                    colourList = colourList.Replace("／", "/")
                                    Dim s() As String = colourList.Split("/"c)
                                    For i = 0 To s.Length - 1
                                        Dialog5.ComboBox1.Items.Add(s(i))
                                    Next
                                    Dialog5.ComboBox1.SelectedItem = NRptNo

                                End If
                            Else
                                Dialog5.ComboBox1.Items.Add("---")
                                Dialog5.ComboBox1.SelectedItem = "---"
                            End If
                        Else
                            Dialog5.ComboBox1.Items.Add("---")
                            Dialog5.ComboBox1.SelectedItem = "---"
                        End If
                        ' The stored quantity must lie within the range of Dialog5's
                        ' NumericUpDown, or setting Value throws.
                        Dialog5.NumericUpDown1.Value = Sakuban
                        Dialog5.ShowDialog()

                        ' The grid is changed only on OK, but koshin runs after the dialog in
                        ' either case.
                        If Dialog5.DialogResult = DialogResult.OK Then
                            .Item(colourColumn, Rindex).Value = Dialog5.ComboBox1.SelectedItem
                            .Item(colourColumn + 1, Rindex).Value = Dialog5.NumericUpDown1.Value.ToString
                        End If

                        Call koshin()
                    End If

                End If

            End If

        End With
        Form8.Close()

        Timer1.Enabled = True
        Call timer_enable()

    End Sub

#End Region

    ''' <summary>
    ''' Posts pdir1 to the server script, then downloads the listing CSV it refers to into the local
    ''' info folder. Each listed file name is parsed for an order number. Every entry that matches
    ''' OdNo is downloaded and saved as prefix_No.X_LoginID_LoginPW.txt, which is the pattern
    ''' CellClick scans for. Failures and cancels set watashi1 to 1.
    ''' </summary>
    Private Sub listoutdata(ByVal OdNo As String)
        Dim parser As TextFieldParser
        Dim fname As String
        Dim errcheck As Integer = 0
        Dim field() As String
        Dim TLeft As String = ""
        fname = "C:/Zalrivik_Album/infomation"


        ' The folder is created on first use, so both the listing and the detail files always have
        ' somewhere to go.
        If System.IO.Directory.Exists(fname) = False Then
            System.IO.Directory.CreateDirectory(fname)
        End If
        Dim dnload As String
        Dim detailPath As String
        Dim urlw As String
        urlw = serverftp & "info/fotoever_deletelistout.cgi"
        Dim nameParts() As String
        Dim spaceParts() As String
        Dim prefix As String = ""


        Dim postData As New Specialized.NameValueCollection()
        Dim wc As New WebClient()
        Dim UploadResult() As Byte
        dnload = fname & "/output" & LoginID & "_" & LoginPW & ".csv"

        postData.Add("pdir1", LoginID & "_" & LoginPW)  '記号化ID＆PWでログイン

        Try
            ' Only an exception counts as a failure here, and it ends the whole fetch with
            ' watashi1 = 1 before any download.
            UploadResult = wc.UploadValues(urlw, postData) 'UploadValuesメソッドでアップロード(UploadResultはResponseの内容)   ※POSTで送信する場合
        Catch ex As Exception
            RichTextBox1.AppendText(vbNewLine & "予期せぬエラーが発生しました。listoutdata:904" & Now.ToString("MM/dd HH:mm:ss"))
            RichTextBox1.ScrollToCaret()
            MsgBox("予期せぬエラーが発生しました。")
            watashi1 = 1
            Exit Sub
        End Try

        wc.Dispose()

        Dim countermax As Integer
        countermax = 0

        ' The listing download is tried up to 11 times, each with a 1000 ms connection timeout,
        ' and overwrites any earlier copy. On the eleventh failure countermax reaches 11, the
        ' error is logged and the method returns.
        Do While True

            Try
                My.Computer.Network.DownloadFile(serverftp2 & "info/output_" & LoginID & "_" & LoginPW & ".csv", dnload, "FTP_USER", "FTP_PASSWORD", False, 1000, True)

            Catch ex As Exception
                countermax = countermax + 1

                If countermax < 11 Then

                Else
                    RichTextBox1.AppendText(vbNewLine & "予期せぬエラーが発生しました。listoutdata:922" & Now.ToString("MM/dd HH:mm:ss"))
                    RichTextBox1.ScrollToCaret()
                    MsgBox("予期せぬエラーが発生しました。")
                    watashi1 = 1
                    Exit Sub
                End If
                Continue Do
            End Try

            Exit Do

        Loop

        parser = New TextFieldParser(dnload, System.Text.Encoding.GetEncoding("Shift_JIS"))

        parser.TextFieldType = FieldType.Delimited '区切り文字形式のファイル
        parser.SetDelimiters(",")   '区切り文字をカンマに

        Do Until parser.EndOfData = True
            Application.DoEvents()

            ' A cancel closes the parser and returns with watashi1 = 1, which CellClick treats as a
            ' stop.
            If CancelBoo = True Then

                watashi1 = 1
                parser.Dispose()
                Exit Sub
            End If


            field = parser.ReadFields() '1行読み込み

            ' TLeft stays equal to field(0) only when the name contains none of ".cgi", ".csv" or
            ' "lib". Entries containing any of these are skipped.
            TLeft = field(0).Replace(".cgi", "")
            TLeft = TLeft.Replace(".csv", "")
            TLeft = TLeft.Replace("lib", "")

            If TLeft = field(0) Then

                detailPath = serverftp2 & "info/" & LoginID & "_" & LoginPW & "/" & field(0)


                ' Handles names with three underscore parts. For example, "x_No.1234_abc.txt"
                ' gives the parts x, No.1234 and abc.txt. For order 1234 the prefix is "abc", and
                ' the file is saved as "abc_No.1234_ID_PW.txt".
                nameParts = field(0).Split("_")

                If nameParts.Length = 3 Then

                    ' Under Option Compare Text this equality ignores case.
                    If OdNo = nameParts(1).Replace("No.", "") Then
                        prefix = nameParts(2).Replace(".txt", "")

                        errcheck = 0
                        Do While True
                            Try
                                My.Computer.Network.DownloadFile(detailPath, fname & "/" & prefix & "_" & nameParts(1) & "_" & LoginID & "_" & LoginPW & ".txt", "FTP_USER", "FTP_PASSWORD", False, 1000, True)
                            Catch ex As Exception
                                ' Each detail file gets 10 retries. A file that still fails sets
                                ' watashi1 = 1, and the failure is shown once the listing is read.
                                errcheck = errcheck + 1
                                If errcheck < 11 Then
                                    Continue Do
                                End If
                                watashi1 = 1
                            End Try
                            Exit Do
                        Loop

                    End If
                ElseIf nameParts.Length = 2 And field(0) <> "fotoever_deletelistout.cgi" Then

                    spaceParts = nameParts(1).Split(" ")
                    If OdNo = spaceParts(0).Replace("No.", "") Then
                        prefix = spaceParts(1).Replace(".txt", "")
                        errcheck = 0
                        Do While True
                            Try
                                My.Computer.Network.DownloadFile(detailPath, fname & "/" & prefix & "_" & spaceParts(0) & "_" & LoginID & "_" & LoginPW & ".txt", "FTP_USER", "FTP_PASSWORD", False, 1000, True)
                            Catch ex As Exception
                                errcheck = errcheck + 1

                                If errcheck < 11 Then
                                    Continue Do
                                End If
                                watashi1 = 1
                            End Try
                            Exit Do
                        Loop
                    End If
                End If
            End If

            ' A second cancel check after any downloads, so a cancel clicked during a slow
            ' download is seen before the next row is read.
            Application.DoEvents()

            If CancelBoo = True Then
                watashi1 = 1
                parser.Dispose()
                Exit Sub
            End If
        Loop


        parser.Dispose()
        ' Download failures do not stop the parse. They are reported once here, after the whole
        ' listing has been read.
        If watashi1 = 1 Then MsgBox("予期せぬエラーが発生しました。")
        errcheck = 0

    End Sub

#Region "サーバーの解放"

    ''' <summary>
    ''' Downloads the server's order index into the local check.ini with up to 10 attempts. After
    ''' the tenth failure the loop ends and koshin and sakuhyo still run. Timer1 is paused around
    ''' the whole sequence.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Timer1.Enabled = False
        Call timer_enable()

        Dim torikomu As String = "C:/Zalrivik_Album/SL/check.ini"
        Dim SAKI As String = serverftp2 & "order/" & LoginID & "_" & LoginPW & "/index.html"
        Dim counter1 As Integer = 0
        Do While True
            Try
                My.Computer.Network.DownloadFile(SAKI, torikomu, "FTP_USER", "FTP_PASSWORD", False, 1000, True)
            Catch ex As Exception

                counter1 = counter1 + 1

                If counter1 < 10 Then
                    Continue Do
                End If

            End Try

            Exit Do

        Loop

        RichTextBox1.AppendText(vbNewLine & "受注情報を受信開始" & Now.ToString("MM/dd HH:mm:ss"))
        RichTextBox1.ScrollToCaret()
        Call koshin()

        Call sakuhyo()

        RichTextBox1.AppendText(vbNewLine & "受注情報を受信完了" & Now.ToString("MM/dd HH:mm:ss"))
        RichTextBox1.ScrollToCaret()

        Timer1.Enabled = True
        Call timer_enable()

    End Sub

#End Region

#Region "サーバーの閉鎖"
    '閉鎖
    Private Sub Dialog2_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While Upchu is True the form refuses to close, and nothing is written or uploaded.
        If Upchu = True Then  ' Trueならフォーム終了をキャンセル
            e.Cancel = True
            Exit Sub
        End If
        Dim counter As Integer = 0
        ' The OFF marker is written and uploaded only when Label3 is hidden.
        If Label3.Visible = False Then
            Dim fnameslog As String
            Dim serverPath As String
            Dim onoff As String = ""
            fnameslog = "C:/Zalrivik_Album/log/onoff_" & LoginID & "_" & LoginPW & ".csv"
            serverPath = serverftp2 & "log/onoff_" & LoginID & "_" & LoginPW & ".csv"
            onoff = "OFF"
            Dim stw As IO.StreamWriter
            ' Passing False overwrites the marker file, so it always holds just the single line
            ' OFF.
            stw = New IO.StreamWriter(fnameslog, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
            stw.WriteLine(onoff)
            stw.Close()
            counter = 0
            Do While True
                Fwatashi = 0
                Call uploadMain(fnameslog, serverPath)
                If Fwatashi <> 1 Then Exit Do

                ' The counter check comes after each failure, so the upload is tried up to 12
                ' times with a 10 ms pause between tries. After the last failure the message is
                ' shown and Enabler(False) is called.
                If counter >= 11 Then '11のシステムエラー
                    RichTextBox1.AppendText(vbNewLine & "サーバーの解放が出来ませんでした。Dialog2_FormClosing" & Now.ToString("MM/dd HH:mm:ss"))
                    RichTextBox1.ScrollToCaret()
                    MsgBox("サーバーの解放が出来ませんでした。フジカラーへご連絡ください。")
                    Call Enabler(False)
                    Exit Do

                Else
                    counter = counter + 1
                    Threading.Thread.Sleep(10)
                End If
            Loop
        End If

        ' OPE2 selects which form to restore. 0 to 3 pick Form1, Form3, Form4 and Form5, and any
        ' other value throws.
        Dim fms As Form() = New Form() {Form1, Form3, Form4, Form5}

        fms(OPE2).WindowState = FormWindowState.Normal


    End Sub
#End Region

#Region "閉鎖されたサーバーの解放"
    ''' <summary>
    ''' After confirmation, writes and uploads the same OFF marker as FormClosing, with the same 12
    ''' attempts. It then reruns the Button4 fetch and calls Enabler(True), even when the upload
    ''' failed.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Timer1.Enabled = False
        Call timer_enable()

        Dim result As System.Windows.Forms.DialogResult = _
            System.Windows.Forms.MessageBox.Show("閉鎖されたサーバーを解放しますか？", "サーバー解放", _
            System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Hand)

        If result = System.Windows.Forms.DialogResult.Cancel Then
            Timer1.Enabled = True
            Call timer_enable()
            Exit Sub
        End If

        Dim fnameslog As String
        Dim serverPath As String
        Dim onoff As String = ""
        fnameslog = "C:/Zalrivik_Album/log/onoff_" & LoginID & "_" & LoginPW & ".csv"
        serverPath = serverftp2 & "log/onoff_" & LoginID & "_" & LoginPW & ".csv"
        onoff = "OFF"
        Dim stw As IO.StreamWriter
        stw = New IO.StreamWriter(fnameslog, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
        stw.WriteLine(onoff)
        stw.Close()
        Dim counter As Integer = 0

        Do While True
            Fwatashi = 0
            Call uploadMain(fnameslog, serverPath)
            If Fwatashi <> 1 Then Exit Do
            If counter >= 11 Then '11のシステムエラー
                MsgBox("サーバーの解放が出来ませんでした。フジカラーへご連絡ください。")
                RichTextBox1.AppendText(vbNewLine & "サーバーの解放が出来ませんでした。 Button5_Click" & Now.ToString("MM/dd HH:mm:ss"))
                RichTextBox1.ScrollToCaret()
                Exit Do
            Else
                counter = counter + 1
                Threading.Thread.Sleep(10)
            End If
        Loop
        ' PerformClick runs Button4_Click in place, and that handler pauses and re-enables the
        ' timer itself before control returns here.
        Button4.PerformClick()

        Call Enabler(True)


        Timer1.Enabled = True
        Call timer_enable()
    End Sub
#End Region

#Region "選択したものをクリア"

    ''' <summary>
    ''' Unchecks the checkbox column 0 on every selected row.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        With DataGridView1
            For i As Integer = 0 To .Rows.Count - 1
                If .Rows(i).Selected = True Then
                    .Item(0, i).Value = False

                End If
            Next
        End With
        Label1.Focus()
    End Sub
#End Region

#Region "選択したものを選択"
    ''' <summary>
    ''' Checks the checkbox column 0 on every selected row.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        With DataGridView1
            For i As Integer = 0 To .Rows.Count - 1
                If .Rows(i).Selected = True Then
                    .Item(0, i).Value = True
                End If
            Next
        End With
        Label1.Focus()
    End Sub
#End Region

#Region "NumericUpDown1"

    ''' <summary>
    ''' Saved on every change, so the last value is kept even if the program exits without a normal
    ''' shutdown.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        My.Settings.D2Num1 = NumericUpDown1.Value
        My.Settings.Save()
    End Sub
#End Region

#Region "再注文"

    ''' <summary>
    ''' Each checked row whose status is not the waiting status is confirmed one at a time. A
    ''' confirmed row is copied to a new row with status "再注文済" and an unchecked box. The original
    ''' row is marked "再注文", turned yellow and has its name suffixed. Button1 is then clicked once
    ''' if any row was copied. Answering No stops the loop, but rows already copied stay.
    ''' </summary>
    Private Sub 再注文ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再注文ToolStripMenuItem1.Click
        '再注文

        Dim i As Integer
        Dim j As Integer
        Dim MAXkazu As Integer
        Dim saiAry(26) As String
        Dim reorderCount As Integer = 0
        Timer1.Enabled = False
        Call timer_enable()
        With DataGridView1
            ' MAXkazu is the last row index, so nothing happens unless the grid has at least two
            ' rows. It is fixed before rows are added, so the copies appended below are never
            ' revisited by the loop.
            MAXkazu = .Rows.Count - 1
            If MAXkazu > 0 Then
                Label1.Focus()
                Application.DoEvents()

                For i = 0 To MAXkazu
                    If .Item(0, i).Value = True Then reorderCount = reorderCount + 1
                Next

                If reorderCount = 0 Then
                    System.Windows.Forms.MessageBox.Show("注文が選択されていません。再注文する注文を☑してください。", _
                        "再注文選択", System.Windows.Forms.MessageBoxButtons.OK, _
                        System.Windows.Forms.MessageBoxIcon.Error)
                    Timer1.Enabled = True
                    Call timer_enable()
                    Exit Sub
                End If

                reorderCount = 0
                For i = 0 To MAXkazu
                    If .Item(0, i).Value = True And .Item(1, i).Value <> "発注待機" Then
                        Dim result As System.Windows.Forms.DialogResult = _
                            System.Windows.Forms.MessageBox.Show("注文番号：" + .Item(3, i).Value + " お客さま名：" + .Item(5, i).Value _
                            + vbNewLine + "この注文を再注文で発注しますか？", _
                            "再注文", System.Windows.Forms.MessageBoxButtons.YesNo, _
                            System.Windows.Forms.MessageBoxIcon.Question)
                        If result = System.Windows.Forms.DialogResult.No Then
                            Timer1.Enabled = True
                            Call timer_enable()
                            Exit Sub
                        End If

                        reorderCount = 1
                        ' Index j matches the column number, so slot 0 is unused, slot 1 (the
                        ' status) is replaced by "再注文済", and columns 2 to 26 are copied as they
                        ' are.
                        For j = 1 To UBound(saiAry)
                            saiAry(j) = .Item(j, i).Value
                        Next

                        .Rows.Add(False, "再注文済", saiAry(2), saiAry(3), saiAry(4), saiAry(5), saiAry(6), saiAry(7), _
                                  saiAry(8), saiAry(9), saiAry(10), saiAry(11), saiAry(12), saiAry(13), saiAry(14), _
                                  saiAry(15), saiAry(16), saiAry(17), saiAry(18), saiAry(19), saiAry(20), saiAry(21), _
                                  saiAry(22), saiAry(23), saiAry(24), saiAry(25), saiAry(26))

                        .Item(1, i).Value = "再注文"
                        .Item(1, i).Style.BackColor = Color.Yellow
                        .Item(5, i).Value = .Item(5, i).Value + "  再注文"
                        ' The original row stays checked so that the Button1 click below includes
                        ' it.
                        .Item(0, i).Value = True
                    End If

                Next
                If reorderCount = 1 Then

                    Label1.Focus()

                    Application.DoEvents()

                    Button1.PerformClick()

                End If
                Timer1.Enabled = True
                Call timer_enable()

            End If
        End With


    End Sub

#End Region

End Class
