' STAND-IN for the Windows Script Host COM interop assembly (IWshRuntimeLibrary), for MiroRel under Mono:
' only what Form2.Shortcutmake uses. Save writes the shortcut as a plain text file of "key=value" lines
' (it is not a Windows .lnk); a missing folder is not created.
Imports System.IO

Namespace IWshRuntimeLibrary

    Public Interface WshShell
        Function CreateShortcut(PathLink As String) As Object
    End Interface

    Public Interface IWshShortcut
        Property TargetPath As String
        Property Arguments As String
        Property WorkingDirectory As String
        Property Hotkey As String
        Property Description As String
        Property IconLocation As String
        Property WindowStyle As Integer
        Sub Save()
    End Interface

    Public Class WshShellClass
        Implements WshShell

        Public Function CreateShortcut(PathLink As String) As Object Implements WshShell.CreateShortcut
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut

        Private ReadOnly fullName As String

        Public Sub New(path As String)
            fullName = path
        End Sub

        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property Arguments As String = "" Implements IWshShortcut.Arguments
        Public Property WorkingDirectory As String = "" Implements IWshShortcut.WorkingDirectory
        Public Property Hotkey As String = "" Implements IWshShortcut.Hotkey
        Public Property Description As String = "" Implements IWshShortcut.Description
        Public Property IconLocation As String = "" Implements IWshShortcut.IconLocation
        Public Property WindowStyle As Integer = 1 Implements IWshShortcut.WindowStyle

        Public Sub Save() Implements IWshShortcut.Save
            File.WriteAllLines(fullName, {
                "TargetPath=" & TargetPath,
                "Arguments=" & Arguments,
                "WorkingDirectory=" & WorkingDirectory,
                "Hotkey=" & Hotkey,
                "Description=" & Description,
                "IconLocation=" & IconLocation,
                "WindowStyle=" & WindowStyle.ToString()})
        End Sub
    End Class

End Namespace
