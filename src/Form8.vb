''' <summary>
''' Wait window, shown with Show and closed with Close while Dialog2 loads an order's detail.
''' </summary>
Public Class Form8

    ' Paints the label at once: the caller keeps the UI thread busy right after Show, so the
    ' message loop would not paint it before the work is done.
    Private Sub Form8_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Me.Refresh()
        End If
    End Sub
End Class
