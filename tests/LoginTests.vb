Imports MiroRel

''' <summary>Job 1, the login (Form2), and job 2, the main menu (Form1).</summary>
Public Class LoginTests

    ''' <summary>
    ''' Serves the account file named after IDPW and the customer product table for that account.
    ''' The table's first line is a header. Each row after it holds a visible flag, a product
    ''' number, a name and a colour list split by a full-width slash. Row 2 has no colour and row 3
    ''' is flagged False. NoticeAndDialogTests also calls this to log in.
    ''' </summary>
    Friend Shared Sub Account()
        Put("IDPW/" & IDPW & ".csv", "x,C0042,テスト写真館,a,b,3,山田,03-0000-0000,shop@example.test")
        Put("CustomerSettei/customerset_" & IDPW & ".csv",
            "公開,No,商品,色,4,5,6,7,8,9,10" & vbCrLf &
            "True,1,ハードカバー,赤／青,a,b,c,d,e,f,g" & vbCrLf &
            "True,2,ソフトカバー,,a,b,c,d,e,f,g" & vbCrLf &
            "False,3,非公開品,白,a,b,c,d,e,f,g")
    End Sub

    ''' <summary>Shows Form2 as the program does, answering No to the shortcut offer.</summary>
    Private Shared Function ShowLogin() As Form2
        ' Form2 offers a desktop shortcut as it opens, so every caller queues No first in Answers.
        ' Pump lets the form's load messages run before the test touches its controls.
        Ui.Form2.Show()
        Pump()
        Return Ui.Form2
    End Function

    <Fact>
    Public Sub GoodLoginReachesTheMenuWithTheProductTable()
        Fresh()
        Account()
        ' A served history line for this account. The last assertion expects its status text in
        ' the first line of the local history file, so the login brings it down.
        Put("log/log_" & IDPW & ".csv", "TRUE,発注待機,2026/01/01 10:00:00,0,OP2,客")
        OnUi(Sub()
                 ' Only the shortcut offer gets an explicit No. Any later message box is answered
                 ' OK by Answers' default.
                 Using a As New Answers(DialogResult.No)
                     Dim login = ShowLogin()
                     login.ComboBox1.Text = ID
                     login.MaskedTextBox1.Text = PW
                     login.Button1.PerformClick()
                     Pump()
                     ' A good login shows Form1 captioned with the shop name from the account file
                     ' and disposes the login form.
                     Assert.True(Ui.Form1.Visible)
                     Assert.Equal("テスト写真館様ログイン中", Ui.Form1.Label1.Text)
                     Assert.True(login.IsDisposed)
                 End Using
             End Sub)
        ' The customer number comes from the account file's second field. ALITM1 is indexed by the
        ' product-number column, so product 1's name lands at (2, 1). ALITMColor gets an entry
        ' only for rows with a colour, so the soft cover is absent. The login also stores the ID
        ' as the default in the settings.
        Assert.Equal("C0042", Userbango1)
        Assert.Equal("OP3", OPE1)
        Assert.Equal("ハードカバー", ALITM1(2, 1))
        Assert.Equal("赤／青", ALITMColor("ハードカバー"))
        Assert.False(ALITMColor.ContainsKey("ソフトカバー"))
        Assert.Equal(ID, MiroRel.My.MySettings.Default.DefID)
        Assert.Contains("発注待機", History()(0))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndStaysOnTheLogin()
        Fresh()
        Account()
        OnUi(Sub()
                 ' The first answer is No to the shortcut offer and the second is Cancel for the
                 ' refusal message.
                 Using a As New Answers(DialogResult.No, DialogResult.Cancel)
                     Dim login = ShowLogin()
                     login.ComboBox1.Text = ID
                     login.MaskedTextBox1.Text = "wrong"
                     login.Button1.PerformClick()
                     Pump()
                     Assert.Contains("IDまたはパスワードが違います。", a.All)
                     Assert.True(login.Visible)
                     Assert.False(Ui.Form1.Visible)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub RememberedIdsComeBackAndTheSavedPasswordFollowsTheChoice()
        Fresh()
        Account()
        OnUi(Sub()
                 ' Each of the two showings of Form2 makes its own shortcut offer, so two Nos are
                 ' queued.
                 Using a As New Answers(DialogResult.No, DialogResult.No)
                     Dim login = ShowLogin()
                     login.ComboBox1.Text = ID
                     login.MaskedTextBox1.Text = PW
                     ' With CheckBox1 ticked, the login is expected to keep the password, stored
                     ' in the setting as the ID and password, each followed by '#'.
                     login.CheckBox1.Checked = True
                     login.Button1.PerformClick()
                     Pump()
                     Assert.Equal(ID & "#" & PW & "#", MiroRel.My.MySettings.Default.loginID)
                     ' The first form was disposed on login, so My.Forms gives a new instance,
                     ' filled from the stored IDs and password.
                     Dim again = ShowLogin()
                     Assert.NotSame(login, again)
                     Assert.Contains(ID, again.ComboBox1.Items.Cast(Of Object).Select(Function(o) o.ToString))
                     Assert.Equal(PW, again.MaskedTextBox1.Text)
                     ' Clearing the password and moving the selection to -1 and back to 0 fires
                     ' the index change, which is expected to restore the saved password.
                     again.MaskedTextBox1.Text = ""
                     again.ComboBox1.SelectedIndex = -1
                     again.ComboBox1.SelectedIndex = 0
                     Assert.Equal(PW, again.MaskedTextBox1.Text)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub MaintenanceDisablesTheInputs()
        Fresh()
        ' Fresh serves this file with True as its third field. With False, the login shows a
        ' maintenance message before the shortcut offer, hence OK then No.
        Put("album/appli/upgrade.ini", "0,,False")
        OnUi(Sub()
                 Using a As New Answers(DialogResult.OK, DialogResult.No)
                     Dim login = ShowLogin()
                     Assert.Contains("サーバーメンテナンス", a.All)
                     Assert.False(login.Button1.Enabled)
                     Assert.False(login.ComboBox1.Enabled)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub EachMenuButtonOpensItsScreen()
        Fresh()
        Account()
        OnUi(Sub()
                 ' Nothing is queued, so every message box gets OK.
                 Using a As New Answers()
                     Dim menu = Ui.Form1
                     menu.Show()
                     menu.Button2.PerformClick()
                     Pump()
                     Assert.True(Ui.Form4.Visible)
                     Ui.Form4.Close()
                     ' Closing Form4 is expected to return the menu to the Normal window state.
                     Assert.Equal(FormWindowState.Normal, menu.WindowState)
                     menu.Button3.PerformClick()
                     Pump()
                     Assert.True(Ui.Form5.Visible)
                     Ui.Form5.Close()
                     ' Form6 and M1_Form1 are checked without Pump, so they must be visible as
                     ' soon as the click returns.
                     menu.Button5.PerformClick()
                     Assert.True(Ui.Form6.Visible)
                     menu.Button4.PerformClick()
                     Assert.True(Ui.M1_Form1.Visible)
                     Dim seen As Boolean = False
                     ' The timer can only tick while Button1's click is still running, inside a
                     ' modal message loop. OnTick closes Dialog2 there, and seen being True after
                     ' the click proves the dialog was shown.
                     a.OnTick = Sub()
                                    If Ui.Dialog2.Visible Then
                                        seen = True
                                        Ui.Dialog2.Close()
                                    End If
                                End Sub
                     menu.Button1.PerformClick()
                     Assert.True(seen)
                 End Using
             End Sub)
    End Sub
End Class
