''' <summary>
''' Holds Button7, whose caption Dialog2_Load sets; Dialog2_FormClosing restores this form at OPE2 = 1.
''' </summary>
Public Class Form3

End Class
