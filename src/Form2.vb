Option Compare Text
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Public Class Form2

    ''' <summary>
    ''' Maps each remembered login ID to its password. Form2_Load and the delete menu fill it from
    ''' the "#"-separated settings string; it is read when the selection changes and when that
    ''' string is rebuilt. Keys use the dictionary's default ordinal comparer, not the
    ''' case-insensitive compare that Option Compare Text gives the = operator.
    ''' </summary>
    Dim IDPW As New Dictionary(Of String, String)

    ''' <summary>
    ''' Logs in with the entered ID and password: saves the ID list, confirms the pair by
    ''' downloading a per-user file, checks the user's order folder, reads the user's details into
    ''' shared fields, stores the default ID, and downloads item settings and order history before
    ''' showing Form1 and closing this form. A failed download or parse before the item file is read
    ''' exits the sub and leaves this form open.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim sendstr As String = ""
        Dim aaa As String = ""
        Dim csvfile3 As String
        Dim toroku_ID As String

        csvfile3 = ""
        ' With the checkbox ticked, a typed ID not yet in the list goes first in the saved string.
        ' For example, ID "abc" with password "pw" gives "abc#pw#".
        If CheckBox1.Checked Then
            If Not ComboBox1.Text = "" Then
                If Not ComboBox1.Items.Contains(ComboBox1.Text) Then
                    sendstr = ComboBox1.Text & "#" & MaskedTextBox1.Text & "#"
                End If
            End If
        End If

        Dim itmCount002 As Integer
        ' Appends the listed IDs. The selected entry takes the password now in the box, the others
        ' take their remembered one from IDPW, and entries missing from IDPW are dropped. With A
        ' selected and B known, the result is "A#typed#B#pwB#".
        If ComboBox1.Items.Count > 0 Then
            For itmCount002 = 0 To ComboBox1.Items.Count - 1
                aaa = ComboBox1.Items.Item(itmCount002).ToString
                If itmCount002 = ComboBox1.SelectedIndex Then
                    sendstr = sendstr & aaa & "#" & MaskedTextBox1.Text & "#"
                Else
                    If IDPW.ContainsKey(aaa) Then
                        sendstr = sendstr & aaa & "#" & IDPW.Item(aaa) & "#"
                    End If
                End If
            Next
        End If

        ' An empty result is not saved, so the previous list stays in settings.
        If Not sendstr = "" Then
            My.Settings.loginID = sendstr
            My.Settings.Save()
        End If

        Dim intCount002 As Integer
        Dim TextFieldParser14 As TextFieldParser
        Dim currentRow2() As String
        Dim sFilePath As String
        Dim ALITMR As Integer
        Dim downloadURL As String

        intCount002 = 0     '2020.4.1 

        ' The remote file is named ID_password.csv. The download succeeds only when such a file
        ' exists on the server, so this step is what checks the credentials.
        csvfile3 = ComboBox1.Text & "_" & MaskedTextBox1.Text & ".csv"

        sFilePath = "C:/Zalrivik_Album/IDPW.int"
        intCount002 = 0

        ' Each failure jumps to retry1 and tries again. After the 11th failure the user chooses
        ' Retry, which resets the count for another 11 attempts, or Cancel, which leaves the sub.
        ' Exit Do is reached only after a successful download.
        Do
            downloadURL = serverftp2 & "IDPW/" & csvfile3

            Try
                My.Computer.Network.DownloadFile(serverftp2 & "IDPW/" & csvfile3, sFilePath, serverftp3, serverftp4, False, 10000, True)
            Catch ex As Exception
                intCount002 = intCount002 + 1
                If intCount002 < 11 Then
                    GoTo retry1
                Else
                    Select Case MessageBox.Show("IDまたはパスワードが違います。", "ログインできません", MessageBoxButtons.RetryCancel, MessageBoxIcon.Question)
                        Case System.Windows.Forms.DialogResult.Retry
                            intCount002 = 0
                            GoTo retry1

                        Case System.Windows.Forms.DialogResult.Cancel
                            Exit Sub

                    End Select
                End If
                Exit Sub
            End Try
            Exit Do
retry1:
        Loop

        ' LoginID and LoginPW are shared beyond this form and are set only after the credential
        ' file has downloaded.
        LoginID = ComboBox1.Text
        LoginPW = MaskedTextBox1.Text
        toroku_ID = LoginID & "_" & LoginPW

        Dim checkFilePath As String = "C:/Zalrivik_Album/SL/check.ini"
        Dim url1 As String = serverftp2 & "order/" & toroku_ID & "/index.html"
        intCount002 = 0

        ' The user's order index page must be reachable. Five attempts with a one-second timeout
        ' run before the server error dialog offers to restart the count. The downloaded page is
        ' not read in this sub.
        Do
            Try
                My.Computer.Network.DownloadFile(url1, checkFilePath, "albumuser", "<PASSWORD>", False, 1000, True)
            Catch ex As Exception
                intCount002 = intCount002 + 1
                If intCount002 < 5 Then
                    GoTo retry2
                Else
                    Select Case MessageBox.Show("サーバーの設定に不備があります。フジカラーへご連絡ください。", "サーバーエラー", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                        Case System.Windows.Forms.DialogResult.Cancel
                            Exit Sub
                        Case System.Windows.Forms.DialogResult.Retry
                            intCount002 = 0
                            GoTo retry2
                    End Select
                End If
                Exit Sub
            End Try
            Exit Do
retry2:
        Loop

        ' Only the first row of the credential file is read. Column 1 is the user number and
        ' column 2 the name shown on Form1; column 5 is stored with an "OP" prefix, and columns 6
        ' to 8 go to contact, phone and e-mail. A row with fewer than nine fields throws, and the
        ' catch ends the login.
        Try
            TextFieldParser14 = New TextFieldParser(sFilePath, System.Text.Encoding.GetEncoding("Shift_JIS"))

            TextFieldParser14.TextFieldType = FieldType.Delimited
            TextFieldParser14.SetDelimiters(",")
            currentRow2 = TextFieldParser14.ReadFields()

            Userbango1 = currentRow2(1)
            Username1 = currentRow2(2)

            Form1.Label1.Text = Username1 & "様ログイン中"

            OPE1 = "OP" & currentRow2(5)

            Usertanto1 = currentRow2(6)
            UserTel1 = currentRow2(7)
            UserEmail = currentRow2(8)
            TextFieldParser14.Dispose()     '2020.4.1 
        Catch ex As Exception
            MsgBox("サーバー情報をダウンロードできません。" & vbNewLine & "お客様情報に誤りがあります。")
            Exit Sub
        End Try
        ' The credential file is removed once its row has been read.
        If IO.File.Exists(sFilePath) Then
            IO.File.Delete(sFilePath)
        End If

        'デフォルトIDの記録
        My.Settings.DefID = LoginID
        My.Settings.DefPW = LoginPW
        My.Settings.Save()

        Dim fileName1 As String

        intCount002 = 0     '2020.4.1 

        ' The item file name embeds both ID and password. Success is judged only by whether the
        ' local file exists after downloadMain returns.
        fileName1 = "C:/Zalrivik_Album/AlbumItems_" & LoginID & "_" & LoginPW & ".csv"
        downloadURL = serverftp2 & "CustomerSettei/customerset_" & csvfile3
        downloadMain(downloadURL, fileName1)

        If System.IO.File.Exists(fileName1) = False Then
            MsgBox("サーバー情報をダウンロードできません。")
            Return
        End If

        ALITMR = 0

        ' ReDim without Preserve discards earlier contents and sizes ALITM1 to 11 columns by
        ' 100000 rows. Each data row is stored at the row number in its column 1 (Val("12") gives
        ' 12, and an empty field gives 0), so that number must lie between 0 and 99999.
        ReDim ALITM1(10, 99999)

        TextFieldParser14 = New TextFieldParser(fileName1, System.Text.Encoding.GetEncoding("Shift_JIS"))

        TextFieldParser14.TextFieldType = FieldType.Delimited
        TextFieldParser14.SetDelimiters(",")
        ' This first ReadFields skips the header row.
        currentRow2 = TextFieldParser14.ReadFields()
        ALITMColor.Clear()

        Do While (Not (TextFieldParser14.EndOfData))

            currentRow2 = TextFieldParser14.ReadFields()

            ALITMR = CInt(Val(currentRow2(1)))
            Dim column As Integer
            ' Copies at most 11 fields. A shorter row leaves the remaining columns of its slot
            ' unchanged; a five-field row fills columns 0 to 4. A repeated row number overwrites
            ' the earlier row.
            For column = 0 To UBound(ALITM1, 1)
                If column < currentRow2.Length Then
                    ALITM1(column, ALITMR) = currentRow2(column)
                End If
            Next
            ' Records a color against the column 2 key when column 3 is non-empty; for a repeated
            ' key the last row wins. A row with fewer than four fields throws here, and no Try
            ' surrounds this loop.
            If Not currentRow2(3) = "" Then
                If Not ALITMColor.ContainsKey(currentRow2(2)) Then
                    ALITMColor.Add(currentRow2(2), currentRow2(3))
                Else
                    ALITMColor(currentRow2(2)) = currentRow2(3)
                End If
            End If

        Loop
        TextFieldParser14.Dispose()     '2020.4.1 

        intCount002 = 0     '2020.4.1 
        '注文履歴データダウンロード

        fileName1 = "C:/Zalrivik_Album/注文履歴_" & csvfile3
        ' The order history download is not checked; the login continues whatever its result.
        downloadURL = serverftp2 & "log/log_" & csvfile3
        downloadMain(downloadURL, fileName1)

        ' The checkbox state is remembered for the next session.
        My.Settings.F2Chb1 = CheckBox1.Checked
        My.Settings.Save()


        Form1.Show()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows the product version, fetches the notice page, fills the ID list from settings, runs
    ''' the update check, and then offers a desktop shortcut. The notice download fails silently.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Label5.Text = "バージョン：" & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).ProductVersion.ToString


        Dim file1 As String
        Dim downloadURL As String
        Dim intCount002 As Integer

        downloadURL = serverftp2 & "info/index.htm"
        file1 = "C:/Zalrivik_Album/おしらせ.htm"
        intCount002 = 0

        WebBrowser1.Visible = False

        ' After 11 failed attempts the loop simply exits with no message.
        Do
            Try
                My.Computer.Network.DownloadFile(downloadURL, file1, serverftp3, serverftp4, False, 10000, True)
            Catch ex As Exception
                intCount002 = intCount002 + 1
                If intCount002 < 11 Then
                    GoTo retry
                End If
            End Try
            Exit Do
retry:
        Loop

        Dim DefID As String
        Dim loginID As String

        DefID = My.Settings.DefID

        loginID = My.Settings.loginID

        Dim listID() As String
        Dim dl As Integer

        dl = -1

        ' The settings string alternates ID and password, so even indexes hold IDs and the next
        ' index holds the password. "A#p1#B#p2#" splits into A, p1, B, p2 and a trailing empty
        ' element, which the emptiness check skips.
        If Not loginID = "" Then
            listID = loginID.Split("#"c)
            Dim idloop As Integer
            ComboBox1.Items.Clear()

            For idloop = 0 To listID.Length - 1 Step 2
                If Not listID(idloop) = "" Then
                    ComboBox1.Items.Add(listID(idloop))
                    ' This = compare is case-insensitive under Option Compare Text. dl only
                    ' records whether the default ID was found.
                    If DefID = listID(idloop) Then
                        dl = idloop
                    End If
                    ' Only the first occurrence of an ID is stored. Both branches end with the ID
                    ' in IDPW, and an empty password is stored as an empty string.
                    If Not IDPW.ContainsKey(listID(idloop)) Then
                        If Not listID(idloop + 1) = "" Then
                            IDPW.Add(listID(idloop), listID(idloop + 1))
                        Else
                            IDPW(listID(idloop)) = listID(idloop + 1)
                        End If
                    End If
                End If
            Next
            ' Selecting the item raises SelectedIndexChanged, which fills the password from IDPW;
            ' the next line sets the same value directly.
            If dl > -1 Then
                ComboBox1.SelectedItem = DefID
                MaskedTextBox1.Text = IDPW(DefID)
            End If
        End If
        up_check()
        ' up_check closes the login when the update check cannot be read.
        If IsDisposed Then Exit Sub

        ' The prompt appears only while no shortcut of that name is on the desktop. Answering No
        ' means it is offered again at the next load.
        If Not IO.File.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory) & "/Zalrivik_Album.lnk") Then
            Select Case MessageBox.Show("ショートカットをデスクトップに作成しますか？", "ショートカット作成", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case System.Windows.Forms.DialogResult.Yes
                    Shortcutmake()

            End Select
        End If


    End Sub

    ''' <summary>
    ''' Downloads the upgrade ini and enables or disables the login controls from its first row. The
    ''' controls are enabled first, so they stay enabled if the file is missing after the download.
    ''' After repeated download failures it closes the form, and Form2_Load checks IsDisposed for
    ''' that.
    ''' </summary>
    Private Sub up_check()


        '2015/8/29 : バージョンアップチェック close()

        Dim retrycount As Integer
        Dim url1 As String
        Dim url2 As String
        Dim disDirFile As String
        Dim ifile1 As String
        Dim loginAllowed As Boolean
        Dim TextFieldParser2 As TextFieldParser
        Dim currentRow1() As String
        Dim sversion As String

        retrycount = 0
        url1 = My.Settings.UpgradeURL & "Album_neo_up.exe"
        url2 = My.Settings.UpgradeURL & "upgrade.ini"
        disDirFile = "C:/Zalrivik_Album"
        ifile1 = My.Settings.UpgradeURL & "upgrade.htm"

        ' Major and Minor are joined by a dot, but Build follows with no separator. Version 1.2.5
        ' becomes "1.25", which Val then compares numerically with the ini's first field.
        sversion = My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & My.Application.Info.Version.Build.ToString

        loginAllowed = True

        MaskedTextBox1.Enabled = True
        ComboBox1.Enabled = True
        Button1.Enabled = True

' Retries until the count exceeds 21, which gives 22 attempts with a 50-second timeout each. The
' failure path shows the error, then a stop notice, and closes this form.
retry3:
        Try
            My.Computer.Network.DownloadFile(url2, disDirFile & "/upgrade.ini", "", "", False, 50000, True)
        Catch ex As Exception
            retrycount = retrycount + 1
            If retrycount > 21 Then
                MessageBox.Show(ex.Message & " CODE F201")
                MessageBox.Show("作業を中止しました。もう一度最初からやり直してください。", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
                Exit Sub
            Else
                GoTo retry3
            End If
        End Try


        If IO.File.Exists(disDirFile & "/upgrade.ini") Then

            TextFieldParser2 = New TextFieldParser(disDirFile & "/upgrade.ini", System.Text.Encoding.GetEncoding("Shift_JIS"))
            TextFieldParser2.TextFieldType = FieldType.Delimited
            TextFieldParser2.SetDelimiters(",")
            currentRow1 = TextFieldParser2.ReadFields()
            TextFieldParser2.Dispose()

            ' A first field of "0" means maintenance and blocks login. A higher version number
            ' shows the upgrade page and takes field 2, converted to Boolean, as whether this
            ' older version may still log in. That field must read as a Boolean, or the conversion
            ' throws.
            If currentRow1(0) = "0" Then
                MessageBox.Show("現在サーバーメンテナンス作業中のためしばらくの間作業ができません。", "サーバーメンテナンス中", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                loginAllowed = False
            ElseIf Val(currentRow1(0)) > Val(sversion) Then
                loginAllowed = CType(currentRow1(2), Boolean)

                WebBrowser1.Url = New Uri(ifile1)

                WebBrowser1.Visible = True
                Label4.Visible = True
            Else
                WebBrowser1.Visible = False
                Label4.Visible = False

                loginAllowed = True
            End If

            ' Applies the decision only when the ini file exists.
            MaskedTextBox1.Enabled = loginAllowed
            ComboBox1.Enabled = loginAllowed
            Button1.Enabled = loginAllowed

        End If

    End Sub

    ''' <summary>
    ''' Fills the password for a remembered ID. An ID not in IDPW leaves the box as it is.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If IDPW.ContainsKey(ComboBox1.Text) Then
            MaskedTextBox1.Text = IDPW(ComboBox1.Text)
        End If
    End Sub

    ''' <summary>
    ''' Toggles masking. vbNullChar shows the password in plain text, and "*" hides it again.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CType(MaskedTextBox1.PasswordChar, String) = "*" Then
            MaskedTextBox1.PasswordChar = vbNullChar
        Else
            MaskedTextBox1.PasswordChar = CType("*", Char)
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected ID by rebuilding the list from the saved string without it, then writes
    ''' the new string back. The = test is case-insensitive, so an entry differing only in case is
    ''' removed too. IDPW still holds the removed entry.
    ''' </summary>
    Private Sub 削除ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 削除ToolStripMenuItem.Click
        If ComboBox1.SelectedIndex < 0 Then Exit Sub

        Dim avalue1 As String
        avalue1 = ComboBox1.SelectedItem.ToString

        ComboBox1.Items.Clear()
        Application.DoEvents()

        Dim loginID As String

        loginID = My.Settings.loginID

        Dim listID() As String

        If Not loginID = "" Then
            listID = loginID.Split("#"c)
            Dim idloop As Integer
            ComboBox1.Items.Clear()

            For idloop = 0 To listID.Length - 1 Step 2
                If Not listID(idloop) = "" And Not listID(idloop) = avalue1 Then
                    ComboBox1.Items.Add(listID(idloop))

                    If Not IDPW.ContainsKey(listID(idloop)) Then
                        If Not listID(idloop + 1) = "" Then
                            IDPW.Add(listID(idloop), listID(idloop + 1))
                        Else
                            IDPW(listID(idloop)) = listID(idloop + 1)
                        End If
                    End If
                End If
            Next
        End If

        ' After Items.Clear nothing is selected, so the rebuild below takes every password from
        ' IDPW and never from the cleared box.
        ComboBox1.Text = ""
        MaskedTextBox1.Text = ""

        Dim aaa As String = ""
        Dim itmCount002 As Integer
        avalue1 = ""

        If ComboBox1.Items.Count > 0 Then
            For itmCount002 = 0 To ComboBox1.Items.Count - 1
                aaa = ComboBox1.Items.Item(itmCount002).ToString
                If itmCount002 = ComboBox1.SelectedIndex Then
                    avalue1 = avalue1 & aaa & "#" & MaskedTextBox1.Text & "#"
                Else
                    If IDPW.ContainsKey(aaa) Then
                        avalue1 = avalue1 & aaa & "#" & IDPW.Item(aaa) & "#"
                    End If
                End If
            Next
        End If

        ' Unlike Button1, this saves even an empty string, so deleting the last ID clears the
        ' stored list.
        My.Settings.loginID = avalue1
        My.Settings.Save()

    End Sub

    Private Sub Form2_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' When Lwatashi is 1, this form closes Form1 once it is shown. Resetting the flag stops
        ' this from repeating on later showings.
        If Lwatashi = 1 Then
            Lwatashi = 0
            Form1.Close()
        End If
    End Sub

    ''' <summary>
    ''' A request from the page to open a new window closes this form with an OK result.
    ''' </summary>
    Private Sub WebBrowser1_NewWindow(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after every navigation. Panel2 is enabled or disabled by the page title alone,
    ''' separately from the per-control Enabled values that up_check sets.
    ''' </summary>
    Private Sub WebBrowser1_Navigated(sender As Object, e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated

        If WebBrowser1.Document.Title = "休止" Then
            Label4.Visible = False
            SplitContainer1.Panel2.Enabled = False
        Else
            Label4.Visible = True
            SplitContainer1.Panel2.Enabled = True
        End If

    End Sub

    ' ショートカットを作成する
    Private Sub Shortcutmake()
        ' Builds the desktop shortcut through WSH COM objects. Its file name matches the one
        ' Form2_Load checks for, and it points to this executable, its startup folder and its
        ' first icon.
        Dim linkName As String
        Dim targetPath As String
        Dim shell As IWshRuntimeLibrary.WshShell
        Dim link As IWshRuntimeLibrary.IWshShortcut

        'ショートカットを作成するファイルの名前
        linkName = System.IO.Path.Combine( _
            System.Environment.GetFolderPath( _
                System.Environment.SpecialFolder.DesktopDirectory), _
            "Zalrivik_Album.lnk")

        'リンク先のパス
        targetPath = System.Windows.Forms.Application.ExecutablePath

        'WshShellオブジェクトの作成
        shell = New IWshRuntimeLibrary.WshShellClass()

        'Shortcutオブジェクトの作成
        link = CType(shell.CreateShortcut(linkName), _
            IWshRuntimeLibrary.IWshShortcut)

        'リンク先のパスを指定する
        link.TargetPath = targetPath

        'コマンドラインの引数を指定する
        link.Arguments = "/a /b /c"

        '作業フォルダの指定
        link.WorkingDirectory = System.Windows.Forms.Application.StartupPath

        'キー設定
        link.Hotkey = "Ctrl+Alt+Shift+F12"

        'ウィンドウの種類
        link.WindowStyle = 1

        'コメント
        link.Description = "Zalrivik_Album_neo クライアント"

        'アイコンの設定
        link.IconLocation = System.Windows.Forms.Application.ExecutablePath & ",0"

        '作成
        link.Save()

        'COMオブジェクトの解放（COMでないものはガベージコレクタに任せる）
        If System.Runtime.InteropServices.Marshal.IsComObject(link) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(link)
        If System.Runtime.InteropServices.Marshal.IsComObject(shell) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(shell)
    End Sub
End Class
