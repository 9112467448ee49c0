''' <summary>
''' プロパティ: the customer fields that Form2 sets at login, read each time the dialog opens.
''' </summary>
Public Class Dialog4

    ' A dialog closed after ShowDialog is kept and shown again, so the fields are read on every
    ' showing, the first included.
    Private Sub Dialog4_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Label6.Text = Userbango1
        Label7.Text = Username1
        Label8.Text = Usertanto1
        Label9.Text = UserTel1
        Label10.Text = UserEmail
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
