''' <summary>
''' Wait window, shown with Show and closed with Close while Dialog2 loads: the same window as
''' Form8, as a default instance of its own.
''' </summary>
Public Class Form10
    Inherits Form8
End Class
