Imports System.Text
Imports System.Threading
Imports MiroRel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms the way the program joins them: on a UI thread of their own, against
''' the lab's server stand-in on 127.0.0.1, from a working folder of their own.
''' </summary>
Friend Module TestKit
    Friend ReadOnly SJIS As Encoding = Encoding.GetEncoding("Shift_JIS")
    Friend Const ID As String = "t01"
    Friend Const PW As String = "pw9"
    Friend Const IDPW As String = ID & "_" & PW

    ''' <summary>The program's default form instances (My.Forms) of the calling thread.</summary>
    Friend ReadOnly Property Ui As MiroRel.My.MyProject.MyForms
        Get
            Return MiroRel.My.MyProject.Forms
        End Get
    End Property

    Private serverRoot As String
    Private serverUrl As String

    ''' <summary>The served data folder, emptied and the server started for each test.</summary>
    Friend ReadOnly Property Data As String
        Get
            Return serverRoot
        End Get
    End Property

    ''' <summary>
    ''' A fresh working folder, server data folder, settings and globals; the server is started
    ''' once, in this process.
    ''' </summary>
    Friend Sub Fresh()
        If serverUrl Is Nothing Then
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
            l.Stop()
            serverRoot = Path.Combine(Path.GetTempPath(), "mirorel-data-" & port)
            Directory.CreateDirectory(serverRoot)
            LabServer.Program.Start(port, serverRoot)
            serverUrl = "http://127.0.0.1:" & port & "/"
        End If
        For Each d In Directory.GetDirectories(serverRoot)
            Directory.Delete(d, True)
        Next
        For Each f In Directory.GetFiles(serverRoot)
            File.Delete(f)
        Next
        Dim work As String = Path.Combine(Path.GetTempPath(), "mirorel-work-" & Guid.NewGuid.ToString("N"))
        For Each folder1 In {"log", "files", "SL", "infomation"}
            Directory.CreateDirectory(Path.Combine(work, "C:", "Zalrivik_Album", folder1))
        Next
        Environment.CurrentDirectory = work
        ' Mono reads the desktop folder from XDG_DESKTOP_DIR, so no test sees a real shortcut.
        Directory.CreateDirectory(Path.Combine(work, "Desktop"))
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Path.Combine(work, "Desktop"))

        MiroRel.My.MySettings.Default.Reset()
        MiroRel.My.MySettings.Default.Item("UpgradeURL") = serverUrl & "album/appli/"
        serverftp = serverUrl
        serverftp2 = serverUrl
        LoginID = ID
        LoginPW = PW
        Username1 = "テスト写真館"
        Fwatashi = 0
        OPE2 = 0
        Upchu = False
        Deleteyo.Clear()
        Chumonjoukyo.Clear()
        ALITMColor.Clear()
        ALITMName.Clear()
        ReDim ALITM1(10, 99999)
        Put("album/appli/upgrade.ini", "1.00,,True")
        Put("info/index.htm", "<html><title>news</title></html>")
        Put("order/" & IDPW & "/index.html", "ok")
    End Sub

    ''' <summary>Writes a served file in Shift_JIS.</summary>
    Friend Sub Put(ByVal rel As String, ByVal text As String)
        Dim p As String = Path.Combine(serverRoot, rel)
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        File.WriteAllText(p, text, SJIS)
    End Sub

    ''' <summary>Reads a served file in Shift_JIS, Nothing when missing.</summary>
    Friend Function Served(ByVal rel As String) As String
        Dim p As String = Path.Combine(serverRoot, rel)
        If Not File.Exists(p) Then Return Nothing
        Return File.ReadAllText(p, SJIS)
    End Function

    ''' <summary>A local working file under C:/Zalrivik_Album, in Shift_JIS.</summary>
    Friend Function LocalPath(ByVal name As String) As String
        Return Path.Combine(Environment.CurrentDirectory, "C:", "Zalrivik_Album", name)
    End Function

    Friend Function History() As String()
        Dim p As String = LocalPath("注文履歴_" & IDPW & ".csv")
        If Not File.Exists(p) Then Return New String() {}
        Return File.ReadAllLines(p, SJIS)
    End Function

    ''' <summary>Makes image files (and others) in a folder of the working folder.</summary>
    Friend Function Images(ByVal folder As String, ParamArray names() As String) As String()
        Dim d As String = Path.Combine(Environment.CurrentDirectory, folder)
        Directory.CreateDirectory(d)
        Return names.Select(Function(n)
                                Dim p As String = Path.Combine(d, n)
                                File.WriteAllBytes(p, Encoding.ASCII.GetBytes("img " & n))
                                Return p
                            End Function).ToArray()
    End Function

    ''' <summary>
    ''' Runs the body on a new UI thread, so that the default form instances are its own, and
    ''' closes every form it left open.
    ''' </summary>
    Friend Sub OnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e)
                                                                   If failure Is Nothing Then failure = e.Exception
                                                               End Sub
        Dim t As New Thread(Sub()
                                AddHandler Application.ThreadException, onError
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    RemoveHandler Application.ThreadException, onError
                                    For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                                        Try
                                            f.Dispose()
                                        Catch
                                        End Try
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI thread hung")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ''' <summary>Clicks a grid cell, as the mouse does.</summary>
    Friend Sub ClickCell(ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(col, row)})
    End Sub

    Friend Sub Pump(Optional ByVal times As Integer = 5)
        For i = 1 To times
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub
End Module

''' <summary>
''' Answers the message boxes the program shows, in order, and keeps their texts. A message box
''' with no answer left is answered with its default button's result (OK).
''' </summary>
Friend Class Answers
    Implements IDisposable
    Private ReadOnly queue As Queue(Of DialogResult)
    Private WithEvents timer1 As New System.Windows.Forms.Timer With {.Interval = 50}
    Friend ReadOnly Texts As New List(Of String)
    ''' <summary>Called on each tick with the open forms other than message boxes.</summary>
    Friend OnTick As Action

    Sub New(ParamArray results() As DialogResult)
        queue = New Queue(Of DialogResult)(results)
        timer1.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Texts.Add(CStr(fi.GetValue(f)))
                f.DialogResult = If(queue.Count > 0, queue.Dequeue(), DialogResult.OK)
                Return
            End If
        Next
        If OnTick IsNot Nothing Then OnTick()
    End Sub

    Friend ReadOnly Property All As String
        Get
            Return String.Join(" | ", Texts)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        timer1.Stop()
        timer1.Dispose()
    End Sub
End Class
