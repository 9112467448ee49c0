''' <summary>
''' The upload log: Dialog2's 発注 writes into RichTextBox1.
''' </summary>
Public Class Form9

End Class
