' Manages four order rows, each an album box, a colour box, a quantity box and a grid. Choosing an
' album fills that row's colour list from ALITMColor, quantity changes gate the following row, and
' the reset buttons restore a row's placeholders. The album, quantity and reset handlers each call
' EnableC, which re-derives every row's enabled state, placeholder text and quantity from row 1
' down. The arrays ComA, ComB, NumU and DG are rebuilt in each method in the same order, so index
' i always means row i+1.
Option Compare Text
Option Explicit On


Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row 1's companion button, clicked through PerformClick by Button5_Click_1 after row 1 is
    ''' reset.
    ''' </summary>
    Friend WithEvents Button6 As System.Windows.Forms.Button

    ''' <summary>
    ''' Ties row Num's quantity to the next row. NextAlbum and NextColor hold the album and colour boxes of
    ''' rows 2 to 4, so index Num there means row Num+1.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown3.ValueChanged
        Dim NextAlbum() As ComboBox = {ComboBox4, ComboBox7, ComboBox10}
        Dim NextColor() As ComboBox = {ComboBox6, ComboBox9, ComboBox12}

        Dim Num As Integer = 0
        Dim NumU() As NumericUpDown = {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}
        '色リセット
        CType(sender, NumericUpDown).BackColor = Color.White
        ' NumericUpDown4 is not handled, so the last row never gates another.
        If sender.Equals(NumericUpDown1) Then
            Num = 0
        End If
        If sender.Equals(NumericUpDown2) Then
            Num = 1
        End If
        If sender.Equals(NumericUpDown3) Then
            Num = 2
        End If
        ' Example: NumericUpDown2 set to 3 gives Num 1 and tests ComboBox7; if it still shows the
        ' placeholder, row 3's quantity is zeroed and its colour and quantity boxes are disabled.
        If NumU(Num).Value > 0 Then
            If NextAlbum(Num).Text = "アルバム選択" Then
                NextColor(Num).Text = "色選択"
                NumU(Num + 1).Value = 0
                NextColor(Num).Enabled = False
                NumU(Num + 1).Enabled = False
            Else
                NextColor(Num).Enabled = True
                NumU(Num + 1).Enabled = True
            End If
        Else
            If Num = 0 Then
                NumU(Num).Value = 0
            End If
        End If
        ' Value changes made inside EnableC can raise this handler again.
        EnableC()
    End Sub

    ''' <summary>
    ''' Returns Form1 to its normal window state once this form has closed.
    ''' </summary>
    Private Sub Form5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '親ウインドを通常モードに
        Form1.WindowState = FormWindowState.Normal
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub プロパティToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロパティToolStripMenuItem.Click
        Dialog4.ShowDialog()
    End Sub

    ''' <summary>
    ''' Blocks the UI thread for 100 ms, then lets other windows come in front of this form.
    ''' </summary>
    Private Sub Form5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Threading.Thread.Sleep(100)
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' A sender that is none of the four album boxes falls back to row 1.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Num As Integer = 0
        If sender.Equals(ComboBox1) Then
            Num = 0
        End If
        If sender.Equals(ComboBox4) Then
            Num = 1
        End If
        If sender.Equals(ComboBox7) Then
            Num = 2
        End If
        If sender.Equals(ComboBox10) Then
            Num = 3
        End If

        Dim ComA() As ComboBox = {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        Dim ComB() As ComboBox = {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        Dim NumU() As NumericUpDown = {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}

        ' Cleared first so no colours from a previous album survive, even when the new album has
        ' none.
        ComB(Num).Items.Clear()
        If ComA(Num).Text = "" Then ComA(Num).Text = "アルバム選択"
        If ComA(Num).Text = "アルバム選択" Then
            '何もしない！
        Else
            Dim APickUpText As String = ComA(Num).SelectedItem.ToString
            Dim APickUpColor As String = ""
            ' Albums absent from ALITMColor or mapped to an empty string leave the list empty, and
            ' EnableC then keeps the colour box disabled.
            If ALITMColor.ContainsKey(APickUpText) Then
                APickUpColor = ALITMColor(APickUpText)
                If APickUpColor <> "" Then
                    ' Full-width slashes become ASCII ones, so "Red／Blue" yields the two items Red
                    ' and Blue.
                    APickUpColor = APickUpColor.Replace("／", "/")
                    Dim APickUpColorAry() As String = APickUpColor.Split("/"c)
                    For sJ As Integer = 0 To APickUpColorAry.Length - 1
                        ComB(Num).Items.Add(APickUpColorAry(sJ))
                    Next
                End If
            End If
            ComB(Num).Text = "色選択"
        End If
        EnableC()
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click, Button7.Click, Button9.Click, Button10.Click
        Dim Num As Integer = 0

        If sender.Equals(Button5) Then
            Num = 0
        End If
        If sender.Equals(Button7) Then
            Num = 1
        End If
        If sender.Equals(Button9) Then
            Num = 2
        End If
        If sender.Equals(Button10) Then
            Num = 3
        End If

        Dim ComA() As ComboBox = {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        Dim ComB() As ComboBox = {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        Dim NumU() As NumericUpDown = {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}

        Dim ButA() As System.Windows.Forms.Button = {Button6, Button12, Button13, Button14}

        ComA(Num).Text = "アルバム選択"
        ComB(Num).Text = "色選択"
        ' Row 1 resets to quantity 1 and the others to 0, before EnableC adjusts them.
        If Num = 0 Then
            NumU(Num).Value = 1
        Else
            NumU(Num).Value = 0
        End If
        EnableC()

        ' Clicked only after EnableC has settled the row, so the companion button's handler sees
        ' the reset values.
        ButA(Num).PerformClick()
    End Sub

    ''' <summary>
    ''' Rows are settled top-down; each later row depends on the album text of the row above it and
    ''' on its own grid's row count.
    ''' </summary>
    Private Sub EnableC()
        Dim ComA() As ComboBox = {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        Dim ComB() As ComboBox = {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        Dim NumU() As NumericUpDown = {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}
        Dim DG() As DataGridView = {DataGridView1, DataGridView21, DataGridView31, DataGridView41}

        For i As Integer = 0 To 3
            If i = 0 Then
                ' Row 1 is never locked out: with no album its quantity is pinned to 1 and only
                ' the colour box is disabled.
                If ComA(i).Text = "アルバム選択" Then
                    ComB(i).Text = "色選択"
                    ComB(i).Enabled = False
                    NumU(i).Value = 1
                    NumU(i).Enabled = True
                Else
                    If ComB(i).Items.Count > 0 Then
                        ComB(i).Enabled = True
                    Else
                        ComB(i).Enabled = False
                    End If
                    NumU(i).Enabled = True
                    ComA(i + 1).Enabled = True
                End If
            Else
                ' An empty row is fully disabled when the row above is empty too and its grid has
                ' no rows, reopened with quantity 1 when its grid holds rows, or opened for album
                ' choice at quantity 0 when the row above has an album.
                If ComA(i).Text = "アルバム選択" Then
                    If ComA(i - 1).Text = "アルバム選択" Then
                        If DG(i).Rows.Count = 0 Then
                            ComA(i).Enabled = False
                            ComB(i).Text = "色選択"
                            ComB(i).Enabled = False
                            NumU(i).Value = 0
                            NumU(i).Enabled = False
                        Else
                            ComA(i).Enabled = True
                            ComB(i).Text = "色選択"
                            ComB(i).Enabled = False
                            NumU(i).Value = 1
                            NumU(i).Enabled = True
                        End If
                    Else
                        ComA(i).Enabled = True
                        ComB(i).Text = "色選択"
                        ComB(i).Enabled = False
                        NumU(i).Value = 0
                        NumU(i).Enabled = False
                        Application.DoEvents()
                    End If
                Else
                    ComA(i).Enabled = True
                    ' Rows 2 to 4, like row 1, need at least one colour to enable the colour box.
                    If ComB(i).Items.Count > 0 Then
                        ComB(i).Enabled = True
                    Else
                        ComB(i).Enabled = False
                    End If
                    ' A row with an album never keeps quantity 0; larger quantities are left
                    ' alone.
                    If NumU(i).Value = 0 Then
                        NumU(i).Value = 1
                    End If
                    NumU(i).Enabled = True
                End If
            End If
        Next
    End Sub

    Private Sub ComboBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox4.MouseDown, ComboBox7.MouseDown, ComboBox10.MouseDown
        Dim ComA() As ComboBox = {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        Dim Num As Integer = 0
        If sender.Equals(ComboBox4) Then
            Num = 1
        End If
        If sender.Equals(ComboBox7) Then
            Num = 2
        End If
        If sender.Equals(ComboBox10) Then
            Num = 3
        End If

        ' Opens on the album chosen in the row above; the Handles clause limits the sender to rows
        ' 2 to 4, so Num - 1 is at least 0.
        ComA(Num).SelectedIndex = ComA(Num - 1).SelectedIndex
    End Sub

    Private Sub Form5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Pumps messages so Label4 is painted as soon as Button1 is pressed, before its click is
    ''' raised.
    ''' </summary>
    Private Sub Button3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        Label4.Visible = True
        Application.DoEvents()
    End Sub
End Class
