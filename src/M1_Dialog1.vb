''' <summary>
''' Text viewer: one notice from M1_Form1, or the files of one order from Dialog2. For an order,
''' Dialog2 fills Messg with the file paths, shows Messg(0) and switches Button2 on when there is
''' more than one; Button1 (前へ) and Button2 (次へ) page through Messg.
''' </summary>
Public Class M1_Dialog1

    ' Index in Messg of the file on show.
    Private Ichi As Integer = 0

    ' The callers always show the first file, so each showing starts at 0.
    Private Sub M1_Dialog1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Ichi = 0
    End Sub

    ' Paging is off again after closing, so that a later single notice from M1_Form1 shows none.
    Private Sub M1_Dialog1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Button1.Enabled = False
        Button2.Enabled = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Hyouji(Ichi - 1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call Hyouji(Ichi + 1)
    End Sub

    ''' <summary>
    ''' Shows Messg(i), read as Shift_JIS the way Dialog2 reads the first file, and switches the
    ''' buttons on or off at the ends of the list.
    ''' </summary>
    Private Sub Hyouji(ByVal i As Integer)
        Dim sr As New IO.StreamReader(Messg(i), System.Text.Encoding.GetEncoding("Shift_JIS"))
        RichTextBox1.Text = vbNewLine & sr.ReadToEnd()
        sr.Close()
        Ichi = i
        Button1.Enabled = (Ichi > 0)
        Button2.Enabled = (Ichi < UBound(Messg))
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
