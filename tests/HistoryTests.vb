Imports System.Reflection
Imports MiroRel

''' <summary>Job 5, the order history and sending (Dialog2).</summary>
Public Class HistoryTests

    ''' <summary>One history line as Form4 writes it (27 fields).</summary>
    Private Shared Function Line(ByVal status As String, ByVal time As String, ByVal no As String, ByVal customer As String, Optional ByVal images As String = "") As String
        ' The 27 fields are, by index: 0 the tick, 1 the status, 2 the time, 3 the order number, 5
        ' the customer, 6 the product, 8 the colour, 9 the count, 22 a note and 23 the images;
        ' ColourAndCountEditIsSaved reads c(8) and c(9) back, so these positions must stay in step
        ' with it.
        Return String.Join(",", {"TRUE", status, time, no, "OP2", customer, "ハードカバー", "", "赤", "2",
                                 "---", "---", "---", "---", "---", "---", "---", "---", "---", "---", "---", "---",
                                 "備考", images, "", "", ""})
    End Function

    Private Shared Sub Local(ParamArray lines() As String)
        ' Overwrites the local history file in Shift_JIS, so each test starts Dialog2 from exactly
        ' these lines.
        File.WriteAllLines(LocalPath("注文履歴_" & IDPW & ".csv"), lines, SJIS)
    End Sub

    Private Shared Function Saved() As String()
        ' Reads back what Dialog2 saved, in the same encoding Local writes.
        Return File.ReadAllLines(LocalPath("注文履歴_" & IDPW & ".csv"), SJIS)
    End Function

    ''' <summary>Opens Dialog2 as Form1 does, but without waiting for it to close.</summary>
    Private Shared Function Open2() As Dialog2
        ' Gives the product two colours so that Dialog5 has "青" to switch to in
        ' ColourAndCountEditIsSaved.
        ALITMColor("ハードカバー") = "赤/青"
        Put("Count/ordercount.csv", "0")
        Put("mail/mailheader.txt", "#### 様")
        Put("mail/mailfooter.txt", "以上")
        ' The status log is only created when absent, so a test that seeded statuses before
        ' calling Open2 keeps them.
        If Served("log/log2_" & IDPW & ".csv") Is Nothing Then Put("log/log2_" & IDPW & ".csv", "")
        ' Show returns at once, unlike a modal showing, so the test keeps control while the dialog
        ' stays open.
        Ui.Dialog2.Show()
        Pump()
        Return Ui.Dialog2
    End Function

    Private Shared Function Row(ByVal d As Dialog2, ByVal no As String) As DataGridViewRow
        ' The grid shows the number zero-padded to four digits, so history number "1" is found as
        ' "0001"; First throws when no row matches, which fails the test.
        Return d.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(3).Value) = no)
    End Function

    <Fact>
    Public Sub LoadShowsTheServerStatusesWithTheirLabelsAndColours()
        Fresh()
        Local(Line("発注済", "2026/01/01 10:00:01", "1", "a"), Line("発注済", "2026/01/01 10:00:02", "2", "b"),
              Line("発注済", "2026/01/01 10:00:03", "3", "c"), Line("発注済", "2026/01/01 10:00:04", "4", "d"),
              Line("発注済", "2026/01/01 10:00:05", "5", "e"), Line("納品済", "2026/01/01 10:00:06", "6", "f"),
              Line("発注待機", "2026/01/01 10:00:07", "0", "g"))
        ' Server statuses keyed by order number; order 6 has none, so its local 納品済 must stand.
        Put("log/log2_" & IDPW & ".csv", "1,エラー確定 画像不良" & vbCrLf & "2,エラー 確認中" & vbCrLf & "3,処理済" & vbCrLf & "4,削除" & vbCrLf & "5,未処理")
        OnUi(Sub()
                 Using a As New Answers()
                     Dim d = Open2()
                     ' Each server text maps to a label and colour, e.g. "エラー確定 画像不良" becomes エラー
                     ' in red and 未処理 becomes 発注済 in cyan; sent rows are unticked.
                     Dim expect = {("0001", "エラー", Color.Red), ("0002", "受付待機", Color.YellowGreen), ("0003", "受付完了", Color.Cyan),
                                   ("0004", "受付終了", Color.White), ("0005", "発注済", Color.Cyan), ("0006", "納品済", Color.DarkBlue)}
                     For Each x In expect
                         Dim r = Row(d, x.Item1)
                         Assert.Equal(x.Item2, CStr(r.Cells(1).Value))
                         Assert.Equal(x.Item3, r.Cells(1).Style.BackColor)
                         Assert.False(CBool(r.Cells(0).Value))
                     Next
                     ' The waiting order has number 0 and is shown as 未取得, ticked and pink.
                     Dim waiting = Row(d, "未取得")
                     Assert.Equal(Color.LightPink, waiting.Cells(1).Style.BackColor)
                     Assert.True(CBool(waiting.Cells(0).Value))
                     ' Row 0 holds the newest time (10:00:07), so the grid is expected newest
                     ' first.
                     Assert.Equal("g", CStr(d.DataGridView1(5, 0).Value))
                     Assert.True(d.Button1.Enabled)
                 End Using
             End Sub)
        ' The lock file reads ON while the dialog is still open.
        Assert.Equal("ON", Served("log/onoff_" & IDPW & ".csv").Trim())
        ' The uploaded log carries one line per history row, seven here.
        Assert.Equal(7, Served("log/log_" & IDPW & ".csv").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
    End Sub

    <Fact>
    Public Sub SendingUploadsTheImagesAndMarksTheRowSent()
        Fresh()
        Dim img = Images("客", "001.jpg")(0)
        ' An existing counter file 00000007 makes the next order number 0008.
        Put("Count/00000007", "older order")
        ' The images field is "*path*name*customer"; the second row is a 再注文 that must not be
        ' sent.
        Local(Line("発注待機", "2026/02/03 04:05:06", "0", "客", "*" & img & "*001.jpg*客"), Line("再注文", "2026/01/01 10:00:00", "5", "b"))
        OnUi(Sub()
                 Using a As New Answers()
                     Dim d = Open2()
                     ' Unticking row 0005 leaves it out of the send, checked just below.
                     Row(d, "0005").Cells(0).Value = False
                     d.Button1.PerformClick()
                     Assert.Equal("再注文", CStr(Row(d, "0005").Cells(1).Value))
                     Dim r = d.DataGridView1.Rows(0)
                     Assert.Equal("発注済", CStr(r.Cells(1).Value))
                     Assert.Equal("0008", CStr(r.Cells(3).Value))
                     ' The send log may land in Form9's box or Dialog2's own, so both are
                     ' searched.
                     Assert.Contains("注文番号：0008", Ui.Form9.RichTextBox1.Text & d.RichTextBox1.Text)
                     d.Close()
                 End Using
             End Sub)
        Dim orderDir = "order/" & IDPW & "/"
        ' Upload names join the order time's digits, "2026/02/03 04:05:06" giving
        ' "20260203040506", with the new number 0008 and the image's position.
        Assert.Equal("img 001.jpg", Served(orderDir & "20260203040506_0008_1_0.jpg"))
        Assert.Equal("1_0.jpg,001.jpg,客", Served(orderDir & "20260203040506_0008_image_info.csv").Trim())
        Assert.NotNull(Served("Count/00000008"))
        Assert.Contains(",発注済,", Served("log/log_" & IDPW & ".csv"))
        ' The NEW copy of the log must match the log exactly.
        Assert.Equal(Served("log/log_" & IDPW & ".csv"), Served("NEW/log_" & IDPW & ".csv"))
        ' The mail header "#### 様" is expected with #### replaced by the studio name.
        Assert.Contains("テスト写真館 様", File.ReadAllText(LocalPath("log/" & IDPW & "_0008_log.txt"), SJIS))
        Assert.True(File.Exists(LocalPath("infomation/Order_No.0008_" & IDPW & ".txt")))
        ' Closing the dialog sets the lock back to OFF.
        Assert.Equal("OFF", Served("log/onoff_" & IDPW & ".csv").Trim())
    End Sub

    <Fact>
    Public Sub WithoutTheServerStatusesEachRowKeepsItsOwnTick()
        Fresh()
        ' No status log is put here, and the sent row is unticked while the waiting row is ticked.
        Local(Line("発注済", "2026/01/01 10:00:02", "2", "b").Replace("TRUE,", "FALSE,"), Line("発注待機", "2026/01/01 10:00:01", "0", "a"))
        OnUi(Sub()
                 Using a As New Answers()
                     Ui.Dialog2.Show()
                     Pump()
                 End Using
             End Sub)
        ' Ticks are saved as "True"/"False", so each row keeps the state it was loaded with.
        Assert.Contains(Saved(), Function(l) l.StartsWith("False,") AndAlso l.Contains(",b,"))
        Assert.Contains(Saved(), Function(l) l.StartsWith("True,") AndAlso l.Contains(",a,"))
    End Sub

    <Fact>
    Public Sub AFailedImageUploadMarksTheRowAsError()
        Fresh()
        ' The image path does not exist, so its upload has to fail.
        Local(Line("発注待機", "2026/02/03 04:05:06", "0", "客", "*" & LocalPath("gone.jpg") & "*gone.jpg*客"))
        OnUi(Sub()
                 Using a As New Answers()
                     Dim d = Open2()
                     d.Button1.PerformClick()
                     Assert.Contains("アップロードに失敗しました。作業を中断します。", a.All)
                     Assert.Equal("発注エラー", CStr(d.DataGridView1(1, 0).Value))
                 End Using
             End Sub)
        ' Nothing of the failed order may reach the server; with the counter at 0 its number would
        ' be 0001.
        Assert.Null(Served("order/" & IDPW & "/20260203040506_0001_image_info.csv"))
    End Sub

    <Fact>
    Public Sub OrderDetailPagesThroughTheOrdersFiles()
        Fresh()
        Local(Line("発注済", "2026/01/01 10:00:00", "12", "客"))
        ' Only files whose names contain "No.0012" belong to order 12; the 0099 file must not
        ' appear.
        Put("info/" & IDPW & "/A_No.0012_明細.txt", "一枚目")
        Put("info/" & IDPW & "/B_No.0012_連絡.txt", "二枚目")
        Put("info/" & IDPW & "/A_No.0099_他.txt", "別の注文")
        Dim pages As New List(Of String)
        OnUi(Sub()
                 Using a As New Answers(DialogResult.Yes)
                     Dim d = Open2()
                     ' Runs while the viewer is up: it pages once with 次へ, then at the last file
                     ' expects 次へ off and 前へ on.
                     a.OnTick = Sub()
                                    Dim v = Ui.M1_Dialog1
                                    If Not v.Visible Then Return
                                    pages.Add(v.RichTextBox1.Text.Trim())
                                    If v.Button2.Enabled Then
                                        v.Button2.PerformClick()
                                        pages.Add(v.RichTextBox1.Text.Trim())
                                        Assert.False(v.Button2.Enabled)
                                        Assert.True(v.Button1.Enabled)
                                    End If
                                    v.Close()
                                End Sub
                     ' Clicking the order-number column opens the order's files.
                     ClickCell(d.DataGridView1, 3, 0)
                 End Using
             End Sub)
        ' Pages come in file-name order, A before B.
        Assert.Equal({"一枚目", "二枚目"}, pages.ToArray())
    End Sub

    <Fact>
    Public Sub ColourAndCountEditIsSaved()
        Fresh()
        Local(Line("発注済", "2026/01/01 10:00:00", "12", "客"))
        OnUi(Sub()
                 Using a As New Answers()
                     Dim d = Open2()
                     a.OnTick = Sub()
                                    Dim v = Ui.Dialog5
                                    If Not v.Visible Then Return
                                    Assert.Equal("ハードカバー", v.Label1.Text)
                                    Assert.Equal("赤", v.ComboBox1.SelectedItem)
                                    v.ComboBox1.SelectedItem = "青"
                                    v.NumericUpDown1.Value = 5
                                    v.OK_Button.PerformClick()
                                End Sub
                     ' Clicking the count column opens the colour and count editor.
                     ClickCell(d.DataGridView1, 9, 0)
                 End Using
             End Sub)
        ' Single also proves the edit rewrote the one line instead of adding another.
        Dim c = Saved().Single().Split(","c)
        Assert.Equal({"青", "5"}, {c(8), c(9)})
    End Sub

    <Fact>
    Public Sub DeleteKeepsOnlyTheUncheckedRows()
        Fresh()
        Local(Line("発注済", "2026/01/01 10:00:01", "1", "a"), Line("発注済", "2026/01/01 10:00:02", "2", "b"),
              Line("発注済", "2026/01/01 10:00:03", "3", "c"))
        OnUi(Sub()
                 Using a As New Answers(DialogResult.Yes)
                     Dim d = Open2()
                     Row(d, "0002").Cells(0).Value = True
                     d.削除ToolStripMenuItem1.PerformClick()
                     ' Only the unticked rows remain, still newest first.
                     Assert.Equal({"0003", "0001"}, d.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).ToArray())
                 End Using
             End Sub)
        Assert.Equal(2, Saved().Length)
        Assert.DoesNotContain(Saved(), Function(l) l.Contains(",b,"))
    End Sub

    <Fact>
    Public Sub ReorderAddsTheCopyAndSendsTheOriginal()
        Fresh()
        Dim img = Images("客", "001.jpg")(0)
        Local(Line("発注済", "2026/01/01 10:00:01", "1", "a", "*" & img & "*001.jpg*客"), Line("発注済", "2026/01/01 10:00:02", "2", "b"))
        OnUi(Sub()
                 Using a As New Answers(DialogResult.Yes)
                     Dim d = Open2()
                     Row(d, "0001").Cells(0).Value = True
                     d.再注文ToolStripMenuItem1.PerformClick()
                     Assert.Contains("この注文を再注文で発注しますか？", a.All)
                     ' The original row is kept as 再注文済 with its number and customer.
                     Dim copy = d.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "再注文済")
                     Assert.Equal("0001", CStr(copy.Cells(3).Value))
                     Assert.Equal("a", CStr(copy.Cells(5).Value))
                     ' The copy that is sent has "  再注文" (two spaces) added to the customer and
                     ' ends 発注済.
                     Dim sent = d.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(5).Value) = "a  再注文")
                     Assert.Equal("発注済", CStr(sent.Cells(1).Value))
                 End Using
             End Sub)
        ' Two original lines plus the added copy.
        Assert.Equal(3, Saved().Length)
        Assert.NotNull(Served("Count/00000001"))
    End Sub

    <Fact>
    Public Sub ALockFromAnotherSessionDisablesSending()
        Fresh()
        Local(Line("発注待機", "2026/01/01 10:00:01", "0", "a"))
        ' An ON lock left by another session must disable the grid and sending and show Label3.
        Put("log/onoff_" & IDPW & ".csv", "ON")
        OnUi(Sub()
                 Using a As New Answers(DialogResult.OK)
                     Dim d = Open2()
                     Assert.False(d.Button1.Enabled)
                     Assert.False(d.DataGridView1.Enabled)
                     Assert.True(d.Label3.Visible)
                     ' Button5 takes the lock over, enabling sending; the file is OFF after the
                     ' test.
                     d.Button5.PerformClick()
                     Assert.True(d.Button1.Enabled)
                 End Using
             End Sub)
        Assert.Equal("OFF", Served("log/onoff_" & IDPW & ".csv").Trim())
    End Sub

    <Fact>
    Public Sub TheMinuteRefreshCleansTheCacheOfOtherOrders()
        Fresh()
        Local(Line("発注済", "2026/01/01 10:00:01", "12", "a"))
        File.WriteAllText(LocalPath("log/" & IDPW & "_0012_log.txt"), "kept")
        File.WriteAllText(LocalPath("log/" & IDPW & "_0077_log.txt"), "gone")
        File.WriteAllText(LocalPath("infomation/Order_No.0012_" & IDPW & ".txt"), "kept")
        File.WriteAllText(LocalPath("infomation/Order_No.0077_" & IDPW & ".txt"), "gone")
        File.WriteAllText(LocalPath("infomation/Order_No.0077_x02_pw.txt"), "another login")
        OnUi(Sub()
                 Using a As New Answers()
                     Dim d = Open2()
                     ' Setting the private TimerNow1 62 seconds back makes the minute refresh due
                     ' on the next timer tick.
                     GetType(Dialog2).GetField("TimerNow1", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(d, Now.AddSeconds(-62))
                     Pump(40)
                     Assert.Contains("自動更新開始。", d.RichTextBox1.Text)
                 End Using
             End Sub)
        ' The refresh removes cached files of orders no longer in the history (0077) but keeps
        ' those of order 0012.
        Assert.True(File.Exists(LocalPath("log/" & IDPW & "_0012_log.txt")))
        Assert.False(File.Exists(LocalPath("log/" & IDPW & "_0077_log.txt")))
        Assert.True(File.Exists(LocalPath("infomation/Order_No.0012_" & IDPW & ".txt")))
        Assert.False(File.Exists(LocalPath("infomation/Order_No.0077_" & IDPW & ".txt")))
        ' Files of another login (x02_pw) are left alone, because cleanup only touches names with
        ' this login.
        Assert.True(File.Exists(LocalPath("infomation/Order_No.0077_x02_pw.txt")))
    End Sub
End Class
