''' <summary>
''' The main menu, shown by Form2 after login. It opens the screens that nothing else opens.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Album order. Form4_Load puts the caption and the cursor back and minimises this form;
    ''' Form4_FormClosed restores it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OpenOrderForm(Form4, Button2)
    End Sub

    ''' <summary>
    ''' Multi-album order, the same way as Button2 with Form5.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenOrderForm(Form5, Button3)
    End Sub

    ' Brings the order form forward when it is open; else shows it, the button saying to wait.
    Private Sub OpenOrderForm(ByVal orderForm As Form, ByVal button As Button)
        If orderForm.Visible Then
            orderForm.WindowState = FormWindowState.Normal
            orderForm.Activate()
            Exit Sub
        End If
        button.Text = "お待ちください"
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        orderForm.Show()
    End Sub

    ''' <summary>
    ''' Order history and sending. OPE2 = 0 tells Dialog2_FormClosing to restore this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Fwatashi = 0
        OPE2 = 0
        Button1.Text = "お待ちください"
        Application.DoEvents()
        Me.WindowState = FormWindowState.Minimized
        Dialog2.TopMost = True
        Dialog2.TopLevel = True
        Dialog2.ShowDialog()
        Button1.Text = "注文履歴・発注"
    End Sub

    '' おしらせ
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        M1_Form1.Show()
        M1_Form1.Activate()
    End Sub

    '' ニュース
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form6.Show()
        Form6.Activate()
    End Sub

    ''' <summary>
    ''' Closing the menu ends the program.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
End Class
