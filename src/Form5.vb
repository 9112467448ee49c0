' A form that works with four album slots, each a combo box, a drop button and a grid, with a
' label paired to each grid. Loading sets up the window, captions and login details, and minimizes
' Form1. When the form is shown it fills all four combo boxes with the album names from the shared
' ALITM1 table, then closes Form2. Dragging files over any of the slot buttons or grids is
' accepted. The drop routine looks at the first dropped path and, if it is a folder, lists every
' folder beneath it. Option Compare Text makes the string comparisons here ignore case.
Option Compare Text
Imports Microsoft.Win32
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents 終了QToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewImageColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents プロパティToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents IDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PWToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button101 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DataGridView41 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView31 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView21 As System.Windows.Forms.DataGridView
    Friend WithEvents Button401 As System.Windows.Forms.Button
    Friend WithEvents Button301 As System.Windows.Forms.Button
    Friend WithEvents Button201 As System.Windows.Forms.Button

    ''' <summary>
    ''' Puts the form on top and enables its controls, shows the login details, and reads the
    ''' caption and checkbox values from My.Settings before changing Form1.
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer caption of the version item must hold placeholders {0} and {1}, which
        ' receive the major and minor version numbers.
        VerToolStripMenuItem.Text = String.Format(VerToolStripMenuItem.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        ' TopMost stays on only until the end of Form5_Shown, so the form opens above Form1 and
        ' then behaves as a normal window.
        Me.TopMost = True
        Me.TopLevel = True
        EnableChang1(True)
        TextBox1.BackColor = Color.White
        ComboBox3.Enabled = True
        NumericUpDown1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True

        ' Putting the four slot buttons in an array lets one loop give them all the same B1Text3
        ' caption.
        Dim BUTTON As Button()
        BUTTON = New Button(3) {}
        BUTTON(0) = Button101
        BUTTON(1) = Button201
        BUTTON(2) = Button301
        BUTTON(3) = Button401
        For i1 As Integer = 0 To 3
            BUTTON(i1).Text = B1Text3
        Next
        IDToolStripMenuItem.Text = "ID : " & LoginID
        PWToolStripMenuItem.Text = LoginPW
        Button8.Text = My.Settings.Clip2
        CheckBox1.Checked = My.Settings.PSDOK
        Button3.Enabled = True
        ' Form1 is the default instance: its cursor is reset, it is minimized and its Button3
        ' caption is replaced.
        Form1.Cursor = Cursors.Default
        Form1.WindowState = FormWindowState.Minimized
        Form1.Button3.Text = "アルバム複数記入"
        EnableC()
    End Sub
    ''' <summary>
    ''' Label4 acts as a busy notice while combo1_set scans the table. The first DoEvents lets the
    ''' label and wait cursor paint before the scan blocks the UI thread, and the second repaints
    ''' once they are cleared.
    ''' </summary>
    Private Sub Form5_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        Me.Label4.Visible = True
        System.Windows.Forms.Application.DoEvents()
        combo1_set()
        Me.Cursor = Cursors.Default
        Me.Label4.Visible = False
        System.Windows.Forms.Application.DoEvents()
        ' Any exception from closing Form2 is swallowed, so a failure there never stops this form
        ' from opening.
        Try
            Form2.Close()
        Catch ex As Exception

        End Try
        Me.TopMost = False
    End Sub
    ''' <summary>
    ''' Empties all four album combos and the ALITMName dictionary, then refills them from ALITM1,
    ''' so repeated calls never duplicate entries.
    ''' </summary>
    Private Sub combo1_set()
        ComboBox1.Items.Clear()
        ComboBox1.Text = "アルバム選択"
        ComboBox4.Items.Clear()
        ComboBox4.Text = "アルバム選択"
        ComboBox7.Items.Clear()
        ComboBox7.Text = "アルバム選択"
        ComboBox10.Items.Clear()
        ComboBox10.Text = "アルバム選択"
        Dim KOKAI As Boolean = False
        Dim Settei As String = ""
        ALITMName.Clear()
        ' Scans indices 0 through 99999, so the second dimension of ALITM1 must hold at least
        ' 100000 entries or the loop throws IndexOutOfRangeException.
        For i2 As Integer = 0 To 99999
            ' Row 0 holds a flag string and row 2 holds the album name. Entries with an empty flag
            ' are skipped, and CBool throws InvalidCastException on text it cannot turn into a
            ' Boolean.
            If ALITM1(0, i2) = "" Then Continue For
            KOKAI = CBool(ALITM1(0, i2))
            If KOKAI = True Then
                Settei = ALITM1(2, i2)
                ' ALITMName removes duplicates while keeping the order of first appearance.
                ' Flagged entries named A, B, A give each combo the list A, B.
                If ALITMName.ContainsKey(Settei) = False Then
                    ALITMName.Add(Settei, True)
                    ComboBox1.Items.Add(Settei)
                    ComboBox4.Items.Add(Settei)
                    ComboBox7.Items.Add(Settei)
                    ComboBox10.Items.Add(Settei)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' One handler serves all eight drop targets. Only file or folder drops (FileDrop) show a drop
    ''' cursor, and other data such as plain text is refused.
    ''' </summary>
    Private Sub Button1_DragEnter(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DragEventArgs) Handles Button101.DragEnter, Button201.DragEnter, Button301.DragEnter, Button401.DragEnter, DataGridView1.DragEnter, DataGridView21.DragEnter, DataGridView31.DragEnter, DataGridView41.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub
    ''' <summary>
    ''' Collects the four grids and their labels in parallel arrays, so index n pairs DataGridView n
    ''' with its label.
    ''' </summary>
    Private Sub Button11_DragDrop(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.DragEventArgs)

        Dim GrDB() As DataGridView
        ReDim GrDB(3)
        GrDB(0) = DataGridView1
        GrDB(1) = DataGridView21
        GrDB(2) = DataGridView31
        GrDB(3) = DataGridView41

        Dim TxDB() As Label
        ReDim TxDB(3)
        TxDB(0) = Label10
        TxDB(1) = Label11
        TxDB(2) = Label12
        TxDB(3) = Label13

        Dim Folder() As String

        ' Only the first path is used when several items are dropped, and nothing happens when
        ' that path is a file rather than a folder.
        Folder = CType(e.Data.GetData("FileDrop", False), String())
        If System.IO.Directory.Exists(Folder(0)) = True Then
            Dim FNAME As String
            ' AllDirectories walks the whole tree, returning nested folders at every depth but not
            ' the dropped folder itself. A folder that cannot be read makes GetDirectories throw
            ' UnauthorizedAccessException.
            Dim FDname() As String = System.IO.Directory.GetDirectories(Folder(0), "*", System.IO.SearchOption.AllDirectories)

            For Each FNAME In FDname
            Next
        End If
    End Sub

End Class
