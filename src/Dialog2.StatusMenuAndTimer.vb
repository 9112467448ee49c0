' Menu, button and timer handlers for an order grid whose column 0 is a checkbox and column 1 a
' status text. Most handlers turn Timer1 off and call timer_enable before touching the grid, then
' turn it back on, so the auto refresh cannot fire while rows are being changed. Timer1_Tick
' counts seconds from TimerNow1; after 60 it clicks Button4, restarts the count and prunes files
' in two folders. The status menu hides rows by giving them height 0, and the reset item restores
' height 32. Option Compare Text makes every string = in this class a case-insensitive text
' comparison.
Option Compare Text

Imports System.Threading
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.ComponentModel


Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Status filter items; the shared click handler uses each item's Text as the status value to
    ''' match in column 1.
    ''' </summary>
    Friend WithEvents 未送信ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 送信済ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再注文済ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 再注文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 受付完了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents エラーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 受付待機ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 受付終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 納品済ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自動更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Start of the current auto refresh countdown, compared against Now on every tick and reset
    ''' after each refresh.
    ''' </summary>
    Dim TimerNow1 As Date

    ''' <summary>
    ''' For checked rows, 納品済 reverts to 受付完了 and any other status becomes 納品済, then the grid is
    ''' re-sorted, recoloured and passed to koshin. zen is the last row index, so a grid with a
    ''' single row takes the Else message.
    ''' </summary>
    Private Sub 納品済へToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 納品済へToolStripMenuItem.Click
        With DataGridView1

            Timer1.Enabled = False
            timer_enable()

            Dim check1, checked1, zen, row As Integer

            check1 = 0
            zen = .Rows.Count - 1

            If zen > 0 Then

                ' Moves focus off the grid and lets pending messages run before the checkbox
                ' values are read.
                Label1.Focus()
                Application.DoEvents()

                For row = 0 To zen
                    If .Item(0, row).Value = True Then
                        check1 = check1 + 1
                    End If
                Next
                If check1 = 0 Then
                    MessageBox.Show("注文が選択されていません。注文を☑してください。", "納品済選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Timer1.Enabled = True
                    timer_enable()
                    Exit Sub
                End If

                check1 = 0

                For checked1 = 0 To zen
                    If .Item(0, checked1).Value = True Then
                        If .Item(1, checked1).Value = "納品済" Then
                            .Item(1, checked1).Value = "受付完了"
                            .Item(0, checked1).Value = False
                            Application.DoEvents()
                        Else
                            .Item(1, checked1).Value = "納品済"
                            .Item(0, checked1).Value = False
                            Application.DoEvents()
                        End If
                    End If
                Next

                ' The sort moves rows, so the loop below unchecks every row rather than tracking
                ' where the checked ones went.
                .Sort(Me.Column2, System.ComponentModel.ListSortDirection.Descending)
                irotuke()

                koshin()

                For k = 0 To zen
                    .Item(0, k).Value = False
                Next

            Else
                MessageBox.Show("対象の注文が選ばれていません。☑を入れてください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Question)
            End If

            Timer1.Enabled = True
            timer_enable()
        End With
    End Sub

    ''' <summary>
    ''' Deletes checked rows by copying columns 1 to 26 of each unchecked row into sakujo, clearing
    ''' the grid and re-adding the copies unchecked. Example: five rows with rows 1 and 3 checked
    ''' leaves rows 0, 2 and 4, stored as sakujo columns 0 to 2.
    ''' </summary>
    Private Sub 削除ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem1.Click

        Timer1.Enabled = False
        timer_enable()
        With DataGridView1
            Dim row, check1, checked1, zen As Integer

            ' Row index is the second dimension because ReDim Preserve can only resize the last
            ' one; slot 0 exists from the start.
            Dim sakujo As String(,) = New String(26, 0) {}

            check1 = 0
            zen = .Rows.Count - 1

            If zen > 0 Then

                ' Moves the current cell to column 1 of the first row before the checkboxes are
                ' read.
                .CurrentCell = .Item(1, 0)


                Application.DoEvents()


                For row = 0 To zen
                    If .Item(0, row).Value = True Then
                        check1 = check1 + 1
                    End If
                Next
                If check1 = 0 Then
                    MessageBox.Show("注文が選択されていません。削除する注文を☑してください。", "削除注文選択", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Timer1.Enabled = True
                    timer_enable()
                    Exit Sub
                End If
                If MessageBox.Show("削除してもよろしいですか？", "削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbNo Then
                    Timer1.Enabled = True
                    timer_enable()
                    Exit Sub
                End If


                check1 = 0


                For checked1 = 0 To zen
                    If .Item(0, checked1).Value = False Then
                        ' The first kept row uses the preallocated slot 0; each later one grows
                        ' the array by one.
                        If check1 > UBound(sakujo, 2) Then
                            ReDim Preserve sakujo(26, check1)
                        End If
                        For k = 1 To UBound(sakujo, 1)
                            ' Cell values are stored as strings, so re-added rows hold text
                            ' whatever their original type.
                            sakujo(k, check1) = .Item(k, checked1).Value
                        Next k
                        check1 = check1 + 1
                    End If
                Next


                .Rows.Clear()

                For k = 0 To check1 - 1
                    ' Column 0 gets False; the 26 copied values fill columns 1 to 26 in their
                    ' original order.
                    .Rows.Add(False, sakujo(1, k), sakujo(2, k), sakujo(3, k), sakujo(4, k), sakujo(5, k), sakujo(6, k), sakujo(7, k), sakujo(8, k), sakujo(9, k), sakujo(10, k), sakujo(11, k), sakujo(12, k), sakujo(13, k), sakujo(14, k), sakujo(15, k), sakujo(16, k), sakujo(17, k), sakujo(18, k), sakujo(19, k), sakujo(20, k), sakujo(21, k), sakujo(22, k), sakujo(23, k), sakujo(24, k), sakujo(25, k), sakujo(26, k))
                Next


                irotuke()

                koshin()


                For k = 0 To check1 - 1
                    .Item(0, k).Value = False
                Next k

                ' Guard for the case where every row was checked and the grid is now empty.
                If .Rows.Count > 0 Then
                    .Item(2, 0).Selected = True
                End If
                .RefreshEdit()

            Else
                MessageBox.Show("対象の注文が選ばれていません。☑を入れてください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Question)

            End If


            Timer1.Enabled = True
            timer_enable()
        End With



    End Sub
    ''' <summary>
    ''' One handler for all ten status items: the sender is found in MainMenuItems and its Text is
    ''' the status to match. Matching rows are checked and shown at height 32, others unchecked and
    ''' hidden at height 0. The array order differs from the Handles list, which is harmless because
    ''' IndexOf locates the sender by reference.
    ''' </summary>
    Private Sub 未送信ToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles 未送信ToolStripMenuItem.Click, 送信済ToolStripMenuItem.Click, 再注文済ToolStripMenuItem.Click, 再注文ToolStripMenuItem.Click, 受付完了ToolStripMenuItem.Click, エラーToolStripMenuItem.Click, 受付待機ToolStripMenuItem.Click, 削除ToolStripMenuItem.Click, 受付終了ToolStripMenuItem.Click, 納品済ToolStripMenuItem.Click

        Timer1.Enabled = False '自動更新タイマ
        timer_enable()
        With DataGridView1
            Dim zen, check1, check2 As Integer

            zen = .Rows.Count - 1

            Dim MainMenuItems() As ToolStripMenuItem = New ToolStripMenuItem() _
                      {送信済ToolStripMenuItem, 未送信ToolStripMenuItem, 受付終了ToolStripMenuItem, 受付待機ToolStripMenuItem, 受付完了ToolStripMenuItem, 削除ToolStripMenuItem, 再注文済ToolStripMenuItem, 再注文ToolStripMenuItem, エラーToolStripMenuItem, 納品済ToolStripMenuItem}
            Dim MainMenuText(MainMenuItems.Length - 1) As String

            For k = 0 To MainMenuItems.Length - 1
                MainMenuText(k) = MainMenuItems(k).Text
            Next
            check1 = Array.IndexOf(MainMenuItems, sender)

            For check2 = 0 To zen
                If .Item(1, check2).Value = MainMenuText(check1) Then
                    .Item(0, check2).Value = True
                    .Rows(check2).Height = 32
                Else
                    .Item(0, check2).Value = False
                    .Rows(check2).Height = 0
                End If
            Next
            Label1.Focus()

            Timer1.Enabled = True
            timer_enable()
        End With
    End Sub

    ''' <summary>
    ''' Undoes a status filter: every row is unchecked and given height 32 again.
    ''' </summary>
    Private Sub リセットToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click, リセットToolStripMenuItem.Click

        Timer1.Enabled = False
        timer_enable()
        With DataGridView1
            Dim zen, check1 As Integer


            zen = .Rows.Count - 1
            For check1 = 0 To zen

                .Item(0, check1).Value = False
                .Rows(check1).Height = 32
            Next

            Label1.Focus()

            Timer1.Enabled = True
            timer_enable()
        End With
    End Sub

    ''' <summary>
    ''' Shows a countdown in the last seconds before a refresh and runs the refresh once more than
    ''' 60 seconds have passed since TimerNow1.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Dim sec As Integer
        Dim keika As TimeSpan = Now - TimerNow1
        ' Assigning the Double to an Integer rounds to the nearest whole number, with halves going
        ' to the even value.
        sec = keika.TotalSeconds

        ' Example: sec 52 shows 9 and sec 60 shows 1; at 61 the refresh below runs.
        If sec > 51 Then
            自動更新ToolStripMenuItem.Text = "自動更新：" & (61 - sec).ToString
        Else
            自動更新ToolStripMenuItem.Text = "自動更新：ON"
        End If
        Application.DoEvents()

        If sec > 60 Then

            RichTextBox1.AppendText(vbCrLf & "自動更新開始。" & Now.ToString("MM/dd HH:mm:ss"))
            RichTextBox1.ScrollToCaret()
            ' Runs Button4's Click handler as if the button were pressed.
            Button4.PerformClick()
            ' Taken after PerformClick returns, so the next 60 seconds start once the refresh has
            ' finished.
            TimerNow1 = Now
            自動更新ToolStripMenuItem.Text = "自動更新：ON"
            deletefiles()

        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Deletes .txt files belonging to the current LoginID_LoginPW pair whose number is not a key
    ''' of Deleteyo. A log file u_p_123_log.txt splits to u, p, 123, log.txt and is removed unless
    ''' Deleteyo holds 123. An information file x_No.45_u_p.txt yields bango 45. Delete errors are
    ''' caught and ignored, so a locked file is simply left for a later pass.
    ''' </summary>
    Private Sub deletefiles()

        Dim path0 As String = "C:/Zalrivik_Album/log"
        Dim path00 As String = "C:/Zalrivik_Album/infomation"
        Dim fi As System.IO.FileInfo


        Dim id1 As String
        Dim namae As String = ""
        Dim bango As String = ""
        Dim mytk() As String

        id1 = LoginID & "_" & LoginPW

        For Each fullpath As String In System.IO.Directory.GetFiles(path0, "*.txt", System.IO.SearchOption.TopDirectoryOnly)
            fi = New FileInfo(fullpath)
            namae = fi.Name
            mytk = namae.Split("_")
            ' Length > 3 admits names with extra underscores, but only part 3 equal to log.txt
            ' qualifies; with Option Compare Text, LOG.TXT matches too.
            If mytk.Length > 3 AndAlso mytk(3) = "log.txt" AndAlso mytk(0) & "_" & mytk(1) = id1 AndAlso Deleteyo.ContainsKey(mytk(2)) = False Then

                Try
                    My.Computer.FileSystem.DeleteFile(fullpath)

                Catch ex As Exception
                End Try
            End If
        Next fullpath

        For Each fullpath As String In System.IO.Directory.GetFiles(path00, "*.txt", System.IO.SearchOption.TopDirectoryOnly)
            fi = New FileInfo(fullpath)
            namae = fi.Name
            mytk = namae.Split("_")
            ' Requires exactly four parts, with the second starting No.; bango is the rest of that
            ' part.
            If mytk.Length = 4 AndAlso Mid(mytk(1), 1, 3) = "No." Then
                bango = mytk(1).Replace("No.", "")
                ' Parts 2 and 3 still carry the .txt extension, so id1 is compared with .txt
                ' appended.
                If mytk(2) & "_" & mytk(3) = id1 & ".txt" AndAlso Deleteyo.ContainsKey(bango) = False Then

                    Try
                        My.Computer.FileSystem.DeleteFile(fullpath)

                    Catch ex As Exception
                    End Try
                End If

            End If
        Next fullpath
    End Sub

    ''' <summary>
    ''' Stops the auto refresh before the whole application exits.
    ''' </summary>
    Private Sub 終了QToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 終了QToolStripMenuItem.Click
        Timer1.Enabled = False
        timer_enable()

        Application.Exit()
    End Sub

    Private Sub 印刷PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 印刷PToolStripMenuItem.Click

        Timer1.Enabled = False
        timer_enable()

    End Sub

    Private Sub 未送信へToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 未送信へToolStripMenuItem.Click
        Timer1.Enabled = False
        timer_enable()

    End Sub

    ''' <summary>
    ''' Flips Timer1 on or off, then calls timer_enable, as the other handlers do after changing
    ''' Timer1.Enabled.
    ''' </summary>
    Private Sub 自動更新ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 自動更新ToolStripMenuItem.Click
        Timer1.Enabled = Not (Timer1.Enabled)
        timer_enable()
    End Sub

    Private Sub SplitContainer1_Panel1_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer1.Paint

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Counts rows whose status is 発注待機 and, if there are any, asks for confirmation with No as the
    ''' default; only Yes or no waiting rows reach Close.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click, もどるBToolStripMenuItem.Click
        Dim zen, check1 As Integer


        With DataGridView1
            zen = .Rows.Count - 1
            check1 = 0
            For row = 0 To zen


                If .Item(1, row).Value = "発注待機" Then
                    check1 = check1 + 1
                End If
            Next


            If check1 > 0 Then
                If MessageBox.Show("発注されていない注文が " & check1.ToString & "件あります。" & vbCrLf & "このまま発注画面を閉じますか？", "発注待機あり", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then Exit Sub
            End If


        End With

        ' Timer1 is stopped before Close so no tick runs against the closing form.
        Timer1.Enabled = False
        Close()
    End Sub

    ''' <summary>
    ''' Any height other than 65 collapses the form to 65 and shows ProgressBar2; at 65 it hides the
    ''' bar and restores 753.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If Me.Height <> 65 Then
            Me.Height = 65
            ProgressBar2.Visible = True
        Else
            ProgressBar2.Visible = False
            Me.Height = 753
        End If

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
