Imports System.Drawing.Printing
Imports System.Reflection
Imports MiroRel

''' <summary>Job 6 notices (M1_Form1), job 7 printing (Form7), job 8 the small dialogs, and the
''' desktop shortcut of the login.</summary>
Public Class NoticeAndDialogTests

    <Fact>
    Public Sub NoticesComeNewAndAClickedOneIsReadAndKept()
        Fresh()
        ' Notices are served as files under info/IDPW. Each is named by a 14-digit timestamp, an
        ' underscore and the title, and the file text is the body.
        Put("info/" & IDPW & "/20261201090000_年末のご案内", "年末年始の営業について")
        Put("info/" & IDPW & "/20261210120000_新商品", "新しいアルバムが出ました")
        Dim shown As String = Nothing
        OnUi(Sub()
                 Using a As New Answers()
                     Dim m = Ui.M1_Form1
                     m.Show()
                     Pump()
                     ' Maps each row's title (cell 1) to its mark (cell 0). It is rebuilt on every
                     ' call, so it sees later changes. Duplicate titles would make ToDictionary
                     ' throw.
                     Dim marks = Function() m.DataGridView1.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells(1).Value), Function(r) CStr(r.Cells(0).Value))
                     Assert.Equal("新規", marks()("年末のご案内"))
                     Assert.Equal("新規：2 件", m.Label4.Text)
                     ' Clicking a title opens M1_Dialog1, and the click waits until it closes.
                     ' OnTick records its caption and body and closes it, and shown is checked
                     ' after OnUi returns.
                     a.OnTick = Sub()
                                    If Ui.M1_Dialog1.Visible Then
                                        shown = Ui.M1_Dialog1.Text & ":" & Ui.M1_Dialog1.RichTextBox1.Text
                                        Ui.M1_Dialog1.Close()
                                    End If
                                End Sub
                     Dim row = m.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "年末のご案内").Index
                     ' ClickCell raises the grid's cell-click event as the mouse does. Column 1 is
                     ' the title.
                     ClickCell(m.DataGridView1, 1, row)
                     Assert.Equal("既読", marks()("年末のご案内"))
                     m.Close()
                     ' The closed form is replaced by a new instance. The read mark must survive
                     ' this, so it is kept outside the form.
                     Dim again = Ui.M1_Form1
                     Assert.NotSame(m, again)
                     again.Show()
                     Pump()
                     Assert.Equal("既読", CStr(again.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "年末のご案内").Cells(0).Value))
                     Assert.Equal("新規", CStr(again.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "新商品").Cells(0).Value))
                     ' A refresh that cannot reach the server closes the list and keeps the marks.
                     serverftp = "http://127.0.0.1:1/"
                     ' Label has no PerformClick, so its protected OnClick is invoked by
                     ' reflection. Port 1 refuses the connection, and the expected error message
                     ' is answered OK. Shift_JIS outfilelist2.csv still holds the read row as
                     ' mark, title.
                     GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(again.Label1, New Object() {EventArgs.Empty})
                     Assert.Contains("予期せぬエラーが発生しました。", a.All)
                     Assert.Contains("既読,年末のご案内,", File.ReadAllText(LocalPath("infomation/outfilelist2.csv"), SJIS))
                 End Using
             End Sub)
        Assert.Equal("年末のご案内:年末年始の営業について", shown)
    End Sub

    <Fact>
    Public Sub PrintingBreaksLongTextIntoLinesAndPages()
        Dim pages As Integer = 0
        OnUi(Sub()
                 Dim f7 = Ui.Form7
                 f7.Show()
                 ' One line of 40 full-width characters, then two short lines.
                 f7.RichTextBox1.Text = New String("あ"c, 40) & vbCrLf & "二行目" & vbCrLf & "三行目"
                 Using a As New Answers()
                     ' Every modal form open at a tick is set to Cancel, so whatever dialog
                     ' Button1 shows returns and the click finishes.
                     a.OnTick = Sub()
                                    For Each d In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray()
                                        d.DialogResult = DialogResult.Cancel
                                    Next
                                End Sub
                     f7.Button1.PerformClick()
                 End Using
                 ' pd_PrintPage is called directly, once per page with fresh event args, which
                 ' replays a print run without a printer. The sender is Nothing.
                 Dim printPage = GetType(Form7).GetMethod("pd_PrintPage", BindingFlags.NonPublic Or BindingFlags.Instance)
                 Using bmp As New Bitmap(400, 400), g = Graphics.FromImage(bmp)
                     ' The line height is measured for the font the test assumes Form7 prints
                     ' with.
                     Dim lineHeight = New Font("ＭＳ Ｐゴシック", 10).GetHeight(g)
                     ' Room for two lines a page, and 100 points of width: the long line alone takes several.
                     Dim margin As New Rectangle(10, 10, 100, CInt(lineHeight * 3) - 1)
                     Dim e As PrintPageEventArgs
                     ' Pages are printed while the handler sets HasMorePages. The cap of 50 stops
                     ' a handler that never clears it.
                     Do
                         e = New PrintPageEventArgs(g, margin, New Rectangle(0, 0, 400, 400), New PageSettings())
                         printPage.Invoke(f7, New Object() {Nothing, e})
                         pages += 1
                     Loop While e.HasMorePages AndAlso pages < 50
                 End Using
                 ' After the last page, printingPosition is expected to be back at 0, so the next
                 ' print starts from the top.
                 Assert.Equal(0, CInt(GetType(Form7).GetField("printingPosition", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f7)))
                 f7.Button2.PerformClick()
                 Assert.Equal("", f7.RichTextBox1.Text)
             End Sub)
        ' At two lines a page, three pages need at least five lines. The 40-character line must
        ' therefore wrap into three or more lines, and 20 stays well under the loop cap.
        Assert.InRange(pages, 3, 20)
    End Sub

    <Fact>
    Public Sub DialogsAnswerOkAndCancelAndPropertiesShowTheLogin()
        Fresh()
        ' The user globals are set directly instead of through a login. Username1 already holds
        ' the shop name from Fresh, and Dialog4 is expected to show all five values on its labels.
        Userbango1 = "C0042"
        Usertanto1 = "山田"
        UserTel1 = "03-0000-0000"
        UserEmail = "shop@example.test"
        Dim seen As String = Nothing
        OnUi(Sub()
                 Using a As New Answers()
                     ' Each dialog is opened with ShowDialog. OnTick presses its button inside the
                     ' modal loop, and the returned result must match that button: Cancel for
                     ' Dialog3, OK for Dialog5 and Dialog4.
                     a.OnTick = Sub()
                                    If Ui.Dialog3.Visible Then Ui.Dialog3.Cancel_Button.PerformClick()
                                    If Ui.Dialog5.Visible Then Ui.Dialog5.OK_Button.PerformClick()
                                    If Ui.Dialog4.Visible Then
                                        seen = String.Join("/", Ui.Dialog4.Controls.Cast(Of Control).OfType(Of Label).Select(Function(l) l.Text))
                                        Ui.Dialog4.OK_Button.PerformClick()
                                    End If
                                End Sub
                     Assert.Equal(DialogResult.Cancel, Ui.Dialog3.ShowDialog())
                     Assert.Equal(DialogResult.OK, Ui.Dialog5.ShowDialog())
                     Assert.Equal(DialogResult.OK, Ui.Dialog4.ShowDialog())
                 End Using
             End Sub)
        For Each v In {"C0042", "テスト写真館", "山田", "03-0000-0000", "shop@example.test"}
            Assert.Contains(v, seen)
        Next
    End Sub

    <Fact>
    Public Sub TheLoginMakesTheDesktopShortcutOnceAsked()
        Fresh()
        LoginTests.Account()
        ' Fresh points the desktop folder into the working folder, so the shortcut is looked for
        ' there.
        Dim link = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "Zalrivik_Album.lnk")
        OnUi(Sub()
                 Using a As New Answers(DialogResult.Yes)
                     Ui.Form2.Show()
                     Pump()
                     ' The shortcut offer must be the only message box of this showing.
                     Assert.Equal({"ショートカットをデスクトップに作成しますか？"}, a.Texts.ToArray())
                     Assert.True(File.Exists(link))
                     Ui.Form2.ComboBox1.Text = ID
                     Ui.Form2.MaskedTextBox1.Text = PW
                     Ui.Form2.Button1.PerformClick()
                     Pump()
                     Assert.True(Ui.Form1.Visible)
                 End Using
             End Sub)
        ' A new UI thread gets new form instances but keeps the same working folder. Showing Form2
        ' again must raise no message box at all.
        OnUi(Sub()
                 Using a As New Answers()
                     Ui.Form2.Show()
                     Pump()
                     Assert.Empty(a.Texts)
                 End Using
             End Sub)
    End Sub
End Class
