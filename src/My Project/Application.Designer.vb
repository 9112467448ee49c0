Namespace My

    ' The login (Form2) starts the program; it shows the menu (Form1) and closes itself, and the
    ' program ends when the last form closes.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MiroRel.Form2
        End Sub

        ' The working folder and the sub-folders that the forms download or write into without
        ' creating them.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            For Each folder1 As String In New String() {"log", "files", "SL", "infomation"}
                System.IO.Directory.CreateDirectory("C:/Zalrivik_Album/" & folder1)
            Next
        End Sub
    End Class
End Namespace
