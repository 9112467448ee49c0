' Collects one order on screen and records it: the customer name goes in TextBox1, image files
' enter DataGridView1 by drag and drop or by a file dialog, and up to four slots A to D each pair
' a product combo, a colour combo and a count. Product titles come from the shared ALITM1 table
' and colour lists from ALITMColor, while EnableC keeps the slots in a chain so a slot only opens
' after the one before it has a product. Button3_Click checks the inputs, locks the form, calls
' upload2 to append one Shift_JIS line to the per-login history CSV, then restores the control
' states saved in Genab and resets the form through Clear1. upload1 and upkensho form a second
' path that sends the images and order files with uploadMain, downloads every sent name back to
' check it, and set watashi1 to 1 when a check fails.
Option Compare Text
''' <summary>
''' String comparisons with = and &lt;&gt; in this class follow Option Compare Text, so they ignore
''' case; for example the duplicate check treats A.JPG and a.jpg as the same file name.
''' </summary>
Public Class Form4
    ''' <summary>
    ''' Failure flag shared by upkensho, upload1, upload2 and Button3_Click: upkensho sets it to 1
    ''' when a download check still fails after its retries, upload1 sets it back to 0 before
    ''' checking, and upload2 and Button3_Click read it to mark the history line as an error or to
    ''' stop before saving settings.
    ''' </summary>
    Dim watashi1 As Integer
    ''' <summary>
    ''' Runs before the form is first shown. The version menu text is used as a format string, so it
    ''' needs {0} and {1} where the major and minor numbers go; a placeholder of {2} or higher would
    ''' make String.Format throw a FormatException.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '起動時処理
        VerToolStripMenuItem.Text = String.Format(VerToolStripMenuItem.Text, _
         My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        ' The form starts above every other window; Form4_Shown and Form4_MouseEnter clear TopMost
        ' again, so it stays on top only while loading.
        TopMost = True
        TopLevel = True
        Button1.Text = B1Text2
        TextBox1.BackColor = Color.White

        ' Puts the inputs into the same unlocked state that Button3_Click and Clear1 restore after
        ' a registration.
        EnableChang1(True)
        NumericUpDown1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True

        ' The menu items show the current login values; the same LoginID and LoginPW values also
        ' name the history CSV and the remote folder used by upload1 and upload2.
        IDToolStripMenuItem.Text = "ID : " & LoginID
        PWToolStripMenuItem.Text = LoginPW

        ' Button8 holds the last note saved by Button3_Click in the Clip2 setting; clicking it
        ' copies that text back into RichTextBox1.
        Button8.Text = My.Settings.Clip2

        ' CheckBox1 is restored from PSDOK here and written back to that setting only after a
        ' registration that passes all checks.
        CheckBox1.Checked = My.Settings.PSDOK

        Button3.Enabled = True

        ' Form1 is minimised while this form is open and put back to Normal in Form4_FormClosed.
        Form1.Cursor = Cursors.Default
        Form1.WindowState = FormWindowState.Minimized
        Form1.Button2.Text = "アルバム記入"
    End Sub


    ''' <summary>
    ''' Fills the product lists only after the window is visible. Label4 and the wait cursor are set
    ''' first, and DoEvents lets them paint before combo1_set blocks the UI thread for its scan.
    ''' </summary>
    Private Sub Form4_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Cursor = Cursors.WaitCursor
        Label4.Visible = True
        Application.DoEvents()

        combo1_set()

        Me.Cursor = Cursors.Default
        Label4.Visible = False
        Application.DoEvents()
        ' Any exception from closing Form2 is caught and ignored, so loading finishes either way.
        Try
            Form2.Close()
        Catch ex As Exception

        End Try

        ' From here the form behaves like a normal window and other windows can cover it.
        TopMost = False

    End Sub

    ''' <summary>
    ''' Rebuilds the four product lists A to D from ALITM1. Each entry i whose field 0 reads as True
    ''' adds its field 2 title, and the ALITMName dictionary keeps each title once, in the order it
    ''' is first met. Example: enabled entries with titles P, Q, P give the list P, Q in every
    ''' combo; an entry whose field 0 reads as False adds nothing.
    ''' </summary>
    Private Sub combo1_set()
        ComboBox1.Items.Clear()
        ' Each list is emptied and set to the placeholder text; the placeholder is what
        ' Button3_Click, EnableC and upload2 test to see that a slot has no product.
        ComboBox1.Text = "アルバム選択"
        ComboBox4.Items.Clear()
        ComboBox4.Text = "アルバム選択"
        ComboBox7.Items.Clear()
        ComboBox7.Text = "アルバム選択"
        ComboBox10.Items.Clear()
        ComboBox10.Text = "アルバム選択"

        Dim isOK_Flg As Boolean = False
        Dim ALTitle As String = ""
        ' ALITMName is cleared so that a second call does not find every title already present and
        ' leave all four combos empty.
        ALITMName.Clear()

        ' The loop visits entries 0 to 99999 every time, so ALITM1 needs at least 100000 entries
        ' in its second dimension; an empty field 0 skips the entry.
        For i As Integer = 0 To 99999
            If ALITM1(0, i) <> "" Then
                ' Field 0 is converted from String to Boolean: True or False in any letter case
                ' convert directly, a numeric string is True unless it is zero, and any other text
                ' throws an InvalidCastException out of combo1_set.
                isOK_Flg = ALITM1(0, i)
                If isOK_Flg = True Then
                    ALTitle = ALITM1(2, i)
                    If Not (ALITMName.ContainsKey(ALTitle)) Then
                        ALITMName.Add(ALTitle, True)
                        ComboBox1.Items.Add(ALTitle)
                        ComboBox4.Items.Add(ALTitle)
                        ComboBox7.Items.Add(ALTitle)
                        ComboBox10.Items.Add(ALTitle)
                    End If

                End If
            End If
        Next
    End Sub
    Private Sub 指示文字インポートToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Shared by Button1 and the grid: only data in the file-drop format shows a drop cursor, so
    ''' text or other data dropped on either control never reaches Button1_DragDrop.
    ''' </summary>
    Private Sub Button1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button1.DragEnter, DataGridView1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Adds dropped images to the grid. The first dropped path picks the mode: a file list adds
    ''' each dropped file, while a folder adds every image anywhere beneath that one folder and
    ''' ignores any other dropped paths. Both modes offer a folder name as the customer name and ask
    ''' at most once about duplicate file names.
    ''' </summary>
    Private Sub Button1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button1.DragDrop, DataGridView1.DragDrop
        Dim dir1 As IO.DirectoryInfo
        Dim KakuchoName2 As IO.FileInfo

        Dim Dir1path As String
        Dim folderNameAnswer As Windows.Forms.DialogResult
        Dim juufuku As Integer
        Dim DataGridView1_1 As Windows.Forms.DataGridView

        Dim kakuchosuu As Integer

        Dim Dname2 As String
        Dim po As Integer
        Dim Dname3 As String
        Dim parentNameAnswer As Windows.Forms.DialogResult
        Dim po2 As Integer
        Dim duplicateAnswer As Windows.Forms.DialogResult
        Dim chosuuCount As Integer

        '入力したファイルまたはフォルダのパスとファイル名を取得
        Dim fileName() As String

        fileName = e.Data.GetData(DataFormats.FileDrop, False)
        DataGridView1_1 = Me.DataGridView1
        chosuuCount = 0
        Dname2 = ""
        juufuku = 0

        ' Only fileName(0) is tested, so a drop that starts with a file handles every later path
        ' as a file too.
        If System.IO.Directory.Exists(fileName(0)) = False Then

            'ファイルがドロップされた時の処理

            dir1 = New IO.DirectoryInfo(fileName(0))                    'ドロップされたのフォルダーの情報をgetする
            ' A DirectoryInfo built on the file path still reports the folder holding the file as
            ' its parent. Example: a drop of C:\shots\clientA\001.jpg gives Dname2 = clientA.
            Dname2 = dir1.Parent.Name                        'フォルダーの名前
            ' The user is asked only when TextBox1 already holds a real name that differs from the
            ' folder name; an empty box or the placeholder is overwritten without asking.
            If TextBox1.Text <> "" And TextBox1.Text <> "※必ずご記入ください" And TextBox1.Text <> Dname2 Then
                parentNameAnswer = MessageBox.Show("フォルダー名をお客様名にしますか？" & vbCrLf & vbCrLf & _
                                         "フォルダー名：" & Dname2, "フォルダー名⇒ファイル名", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If parentNameAnswer = Windows.Forms.DialogResult.Yes Then
                    TextBox1.Text = Dname2
                End If
            Else
                TextBox1.Text = Dname2
            End If
            ' Every dropped path is handled here, the first one included.
            For po = 0 To fileName.Length - 1                       'フォルダの中身の各ファイルごとの処理
                KakuchoName2 = New IO.FileInfo(fileName(po))        '対象の各ファイルの情報を取得する
                ' juufuku holds the duplicate answer for the whole drop: 0 means not asked yet, 1
                ' means Yes, after which no more names are checked, and 2 means No, after which
                ' every remaining file in the drop is skipped, not only the duplicates.
                chosuuCount = 0
                If juufuku = 0 Then
                    ' The check compares only the file name in column 2 against every grid row, so
                    ' two files with the same name in different folders count as duplicates, and
                    ' Option Compare Text makes the match ignore case.
                    For po2 = 0 To DataGridView1_1.Rows.Count - 1
                        If KakuchoName2.Name = DataGridView1_1.Item(2, po2).Value Then
                            chosuuCount = 1
                        End If
                    Next
                    ' A Yes answer adds this file and all later ones of the drop without further
                    ' questions.
                    If chosuuCount = 1 Then
                        duplicateAnswer = MessageBox.Show("同じファイル名のファイルを登録済です。" & vbCrLf & vbCrLf & _
                                                KakuchoName2.Name & vbCrLf & vbCrLf & _
                                                "登録しますか？", "重複登録警告", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If duplicateAnswer = Windows.Forms.DialogResult.No Then
                            juufuku = 2
                            Continue For
                        Else
                            juufuku = 1
                        End If
                    End If
                ElseIf juufuku = 2 Then
                    Continue For
                End If


                ' Only these eight extensions are kept; ToLower lets .JPG or .Jpeg match, and any
                ' other file is skipped without a message.
                If KakuchoName2.Extension.ToLower = ".jpg" _
                Or KakuchoName2.Extension.ToLower = ".jpeg" _
                 Or KakuchoName2.Extension.ToLower = ".tif" _
                  Or KakuchoName2.Extension.ToLower = ".tiff" _
                   Or KakuchoName2.Extension.ToLower = ".bmp" _
                   Or KakuchoName2.Extension.ToLower = ".psd" _
                     Or KakuchoName2.Extension.ToLower = ".raw" _
                       Or KakuchoName2.Extension.ToLower = ".gif" Then

                    ' Grid columns are, in order: a check value set to True, the text Emp, the
                    ' file name, the full path and the name of the folder holding the file.
                    ' upload2 reads the path and folder from columns 3 and 4, and upload1 reads
                    ' columns 2 and 3.
                    DataGridView1_1.Rows.Add(True, "Emp", KakuchoName2.Name, fileName(po), KakuchoName2.Directory.Name)               'グリッドの内容追加

                    ' Updated after each added row, and DoEvents repaints so the count visibly
                    ' grows during a large drop.
                    Label10.Text = "コマ数：" & DataGridView1_1.Rows.Count.ToString
                    Application.DoEvents()
                End If
            Next
            ' A black Button1 marks that images were added; Button3_Click turns it pink when the
            ' grid is empty.
            Button1.BackColor = Color.Black

            Application.DoEvents()
        Else
            'フォルダがドロップされた時の処理

            dir1 = New IO.DirectoryInfo(fileName(0))                    'ドロップされたのフォルダーの情報をgetする

            Dir1path = ""
            ' In folder mode the offered customer name is the dropped folder's own name rather
            ' than its parent's.
            Dname2 = dir1.Name                                 'フォルダーの名前
            If TextBox1.Text <> "" And TextBox1.Text <> "※必ずご記入ください" And TextBox1.Text <> Dname2 Then
                folderNameAnswer = MessageBox.Show("フォルダー名をお客様名にしますか？" & vbCrLf & vbCrLf & _
                                         "フォルダー名：" & Dname2, "フォルダー名⇒ファイル名", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If folderNameAnswer = Windows.Forms.DialogResult.Yes Then
                    TextBox1.Text = Dname2
                End If
            Else
                TextBox1.Text = Dname2
            End If

            po = 0
            kakuchosuu = 0
            ' GetFiles with AllDirectories lists the files of every subfolder too; a subfolder
            ' that cannot be read makes it throw, and the handler then ends before any row is
            ' added.
            For Each fileFullName As String In System.IO.Directory.GetFiles(fileName(0), "*.*", IO.SearchOption.AllDirectories)
                KakuchoName2 = New IO.FileInfo(fileFullName)        '対象の各ファイルの情報を取得する
                If KakuchoName2.Extension.ToLower = ".jpg" _
                    Or KakuchoName2.Extension.ToLower = ".jpeg" _
                     Or KakuchoName2.Extension.ToLower = ".tif" _
                      Or KakuchoName2.Extension.ToLower = ".tiff" _
                       Or KakuchoName2.Extension.ToLower = ".bmp" _
                       Or KakuchoName2.Extension.ToLower = ".psd" _
                       Or KakuchoName2.Extension.ToLower = ".raw" _
                       Or KakuchoName2.Extension.ToLower = ".gif" Then

                    kakuchosuu = kakuchosuu + 1
                End If
            Next
            po = kakuchosuu - 1
            kakuchosuu = 0

            ' The same recursive listing is walked again, and here each image is checked for
            ' duplicates and added.
            For Each fileFullName As String In System.IO.Directory.GetFiles(fileName(0), "*.*", IO.SearchOption.AllDirectories)
                KakuchoName2 = New IO.FileInfo(fileFullName)        '対象の各ファイルの情報を取得する
                chosuuCount = 0
                If juufuku = 0 Then
                    For po2 = 0 To DataGridView1_1.Rows.Count - 1
                        If KakuchoName2.Name = DataGridView1_1.Item(2, po2).Value Then
                            chosuuCount = 1
                        End If
                    Next
                    If chosuuCount = 1 Then
                        duplicateAnswer = MessageBox.Show("同じファイル名のファイルを登録済です。" & vbCrLf & vbCrLf & _
                                                KakuchoName2.Name & vbCrLf & vbCrLf & _
                                                "登録しますか？", "重複登録警告", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If duplicateAnswer = Windows.Forms.DialogResult.No Then
                            juufuku = 2
                            Continue For
                        Else
                            juufuku = 1
                        End If
                    End If
                ElseIf juufuku = 2 Then
                    Continue For
                End If

                If KakuchoName2.Extension.ToLower = ".jpg" _
                Or KakuchoName2.Extension.ToLower = ".jpeg" _
                 Or KakuchoName2.Extension.ToLower = ".tif" _
                  Or KakuchoName2.Extension.ToLower = ".tiff" _
                   Or KakuchoName2.Extension.ToLower = ".bmp" _
                   Or KakuchoName2.Extension.ToLower = ".psd" _
                     Or KakuchoName2.Extension.ToLower = ".raw" _
                     Or KakuchoName2.Extension.ToLower = ".gif" Then

                    Dir1path = KakuchoName2.DirectoryName
                    Dname3 = Dir1path.Replace(fileName(0), KakuchoName2.Directory.Name)

                    ' The stored folder is the file's own folder, so an image in a subfolder
                    ' records the subfolder. Example: a drop of C:\shots\clientA that holds
                    ' sub\1.jpg adds 1.jpg with folder sub.
                    DataGridView1_1.Rows.Add(True, "Emp", KakuchoName2.Name, fileFullName, KakuchoName2.Directory.Name)               'グリッドの内容追加

                    kakuchosuu = kakuchosuu + 1

                End If
            Next

            Button1.BackColor = Color.Black
            ' In folder mode the count label is written once after the whole folder is added
            ' instead of per row.
            Label10.Text = "コマ数：" & DataGridView1_1.Rows.Count.ToString
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Adds images chosen in a multi-select file dialog, using the same duplicate question and
    ''' extension filter as a file drop but without offering a customer name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim po As Integer
        Dim po2 As Integer
        Dim juufuku As Integer
        Dim DataGridView1_1 As Windows.Forms.DataGridView
        Dim chosuuCount As Integer
        Dim duplicateAnswer As Windows.Forms.DialogResult

        OpenFileDialog1.Title = "画像ファイルを選択してください。"
        OpenFileDialog1.InitialDirectory = ""
        ' The filter shows all files, so the extension check below is what keeps non-images out of
        ' the grid.
        OpenFileDialog1.Filter = "画像ファイル(All)|*.*"
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dim files() As String = OpenFileDialog1.FileNames
            'ファイルがドロップされた時の処理
            Dim KakuchoName2 As IO.FileInfo
            DataGridView1_1 = Me.DataGridView1

            chosuuCount = 0
            juufuku = 0

            ' The dialog returns file paths, so this test passes for a normal selection and the
            ' files are handled like a dropped file list.
            If System.IO.Directory.Exists(files(0)) = False Then


                For po2 = 0 To files.Length - 1                       'フォルダの中身の各ファイルごとの処理
                    KakuchoName2 = New IO.FileInfo(files(po2))        '対象の各ファイルの情報を取得する
                    chosuuCount = 0
                    ' juufuku works as in Button1_DragDrop: the first duplicate answer applies to
                    ' the rest of this selection.
                    If juufuku = 0 Then
                        For po = 0 To DataGridView1_1.Rows.Count - 1
                            If KakuchoName2.Name = DataGridView1_1.Item(2, po).Value Then
                                chosuuCount = 1
                            End If
                        Next
                        If chosuuCount = 1 Then
                            duplicateAnswer = MessageBox.Show("同じファイル名のファイルを登録済です。" & vbCrLf & vbCrLf & _
                                                    KakuchoName2.Name & vbCrLf & vbCrLf & _
                                                    "登録しますか？", "重複登録警告", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If duplicateAnswer = Windows.Forms.DialogResult.No Then
                                juufuku = 2
                                Continue For
                            Else
                                juufuku = 1
                            End If
                        End If
                    ElseIf juufuku = 2 Then
                        Continue For
                    End If
                    If KakuchoName2.Extension.ToLower = ".jpg" _
                    Or KakuchoName2.Extension.ToLower = ".jpeg" _
                     Or KakuchoName2.Extension.ToLower = ".tif" _
                      Or KakuchoName2.Extension.ToLower = ".tiff" _
                       Or KakuchoName2.Extension.ToLower = ".bmp" _
                       Or KakuchoName2.Extension.ToLower = ".psd" _
                     Or KakuchoName2.Extension.ToLower = ".raw" _
                       Or KakuchoName2.Extension.ToLower = ".gif" Then

                        ' Adds the row in the same five-column layout as a drop, storing the full
                        ' path from the dialog in column 3.
                        DataGridView1_1.Rows.Add(True, "Emp", KakuchoName2.Name, files(po2), KakuchoName2.Directory.Name)               'グリッドの内容追加
                        Application.DoEvents()
                    End If
                Next
                Button1.BackColor = Color.Black
                Label10.Text = "コマ数：" & DataGridView1_1.Rows.Count.ToString
                Application.DoEvents()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Registers the current order after a confirm dialog. The checks run in order: customer name,
    ''' at least one image, a warning for an empty note, then the product slots; each failure
    ''' re-enables Button7 and returns before anything is written. On success the form is locked,
    ''' upload2 appends the history line, the note and PSDOK are saved to settings, the control
    ''' states are restored and Clear1 runs.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '登録ボタン
        Dim Buttons1() As Button
        Dim ComboBoxes1() As ComboBox
        Dim ComboBoxes2() As ComboBox
        Dim numdown1() As NumericUpDown
        Dim chosuu As Integer
        Dim juuzof1 As Integer
        Dim registerAnswer As Windows.Forms.DialogResult
        Dim slotLetters() As String
        Dim comb As Integer
        Dim combnum As String
        Dim TextJ As String
        Dim GOKEI1 As Integer


        ' Hides the label that Button3_MouseDown showed when the button was pressed.
        Label4.Visible = False
        ' Button7 stays disabled while this runs; each exit path below enables it again.
        Button7.Enabled = False
        registerAnswer = MessageBox.Show("登録しますか？", "登録確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        If registerAnswer = Windows.Forms.DialogResult.Cancel Then
            Button7.Enabled = True
            Exit Sub
        End If
        Application.DoEvents()

        '初期化
        '発注オペレーション初期設定(=0)
        OPE2 = 0
        ' OPE2 is passed to upload2, which opens Dialog2 only for 1; a click on Button3 leaves it
        ' at 0, so upload2 shows the completion message instead.
        If sender.Equals(Button3) Then
            OPE2 = 0
        End If
        If sender.Equals(Button7) Then
            OPE2 = 1
        End If
        'お客様名確認
        If TextBox1.Text = "" Or TextBox1.Text = "※必ずご記入ください" Then
            ' An empty box or the untouched placeholder counts as no customer; the pink colour
            ' goes once TextBox1_TextChanged sees any text other than the placeholder.
            TextBox1.BackColor = Color.LightPink
            MsgBox("お客様名を入力してください。")
            Button7.Enabled = True
            Exit Sub
        End If

        'コンボボックスオブジェクト定義
        ComboBoxes1 = New ComboBox() {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        ' The product combos, colour combos and counts share index 0 to 3 for slots A to D, so one
        ' index picks the same slot's controls in every array below.
        ComboBoxes2 = New ComboBox() {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        'ボタン定義
        Buttons1 = New Button() {Button1}
        '枚数定義
        numdown1 = New NumericUpDown() {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}
        ' Full-width letters used in the message that names the flagged slots.
        slotLetters = New String() {"Ａ", "Ｂ", "Ｃ", "Ｄ"}

        '出稿一覧枚数
        chosuu = DataGridView1.Rows.Count()
        '設定漏れカウント初期化
        GOKEI1 = 0

        '出稿データ確認
        If chosuu = 0 Then
            ' An empty grid also turns Button1 pink; the next pass through the checks turns it
            ' black again.
            MsgBox("画像ファイルを登録してください。")
            Buttons1(0).BackColor = Color.LightPink
            Button7.Enabled = True
            Exit Sub
        End If

        '備考欄記入確認
        If RichTextBox1.Text = "" Then
            ' An empty note only warns: OK continues with the note empty, Cancel stops here.
            RichTextBox1.BackColor = Color.Yellow
            Dim result As DialogResult = MessageBox.Show("備考に記載がありません。" & vbCrLf & "このまま処理を続けますか？", _
            "備考欄記入有無", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Cancel Then
                Button7.Enabled = True
                Exit Sub
            End If

        End If
        '処理用仮初期化
        GOKEI1 = 0
        ' All highlight colours from an earlier failed attempt are reset before the slots are
        ' checked again.
        Buttons1(0).BackColor = Color.Black
        For juuzof1 = 0 To 3

            ComboBoxes1(juuzof1).BackColor = Color.White
            ComboBoxes2(juuzof1).BackColor = Color.White
            numdown1(juuzof1).BackColor = Color.White
        Next

        For juuzof1 = 0 To 3

            ComboBoxes1(juuzof1).BackColor = Color.White
            ' Slot rules: a slot with a product is flagged when its colour list has entries but no
            ' colour is chosen, or else when its count is 0; a slot without a product is flagged
            ' when its count is above 0. While slot A has no product EnableC sets its count to 1,
            ' so an empty slot A is flagged unless its count was lowered to 0.
            If ComboBoxes1(juuzof1).Text <> "アルバム選択" Then
                If ComboBoxes2(juuzof1).Items.Count > 0 And _
                   ComboBoxes2(juuzof1).Text = "色選択" Then
                    ComboBoxes2(juuzof1).BackColor = Color.LightPink
                    ' A slot j (0 to 3) with a problem adds (j + 1) * 10 ^ (3 - j) once. Slot A
                    ' therefore writes 1 into the thousands digit, B writes 2 into the hundreds, C
                    ' writes 3 into the tens and D writes 4 into the units. Example: a missing
                    ' colour in B and a zero count in D give 200 + 4 = 204.
                    GOKEI1 = GOKEI1 + (juuzof1 + 1) * 10 ^ (3 - juuzof1)
                ElseIf numdown1(juuzof1).Value = 0 Then
                    numdown1(juuzof1).BackColor = Color.LightPink
                    GOKEI1 = GOKEI1 + (juuzof1 + 1) * 10 ^ (3 - juuzof1)
                End If
            Else
                If numdown1(juuzof1).Value > 0 Then
                    ComboBoxes1(juuzof1).BackColor = Color.LightPink
                    GOKEI1 = GOKEI1 + (juuzof1 + 1) * 10 ^ (3 - juuzof1)
                End If
            End If
        Next

        ' The smallest possible addition is 4, from slot D, so this test is true whenever any slot
        ' was flagged and false only for 0.
        If GOKEI1 > 3 Then
            ' Padding to four digits keeps each slot in its own position. Example: only C flagged
            ' gives 30, formatted as 0030, so Mid at position 3 yields 3, comb becomes 2 and the
            ' message names Ｃ.
            TextJ = GOKEI1.ToString("0000")
            comb = 0
            combnum = ""
            Dim msgS As String = "商品選択 "
            'あり得ない設定の場合の処理
            For juuzof1 = 1 To 4
                ' Colours set during the check are cleared here and set again below only for
                ' fields that are still unset.
                ComboBoxes1(juuzof1 - 1).BackColor = Color.White
                ComboBoxes2(juuzof1 - 1).BackColor = Color.White
                numdown1(juuzof1 - 1).BackColor = Color.White
                ' The digit position picks the slot, and the digit value minus one indexes slotLetters.
                ' The message lists the flagged slots in A to D order.
                combnum = Mid(TextJ, juuzof1, 1)
                '数が0ではない場合
                If Val(combnum) > 0 Then
                    comb = Val(combnum) - 1
                    msgS = msgS & slotLetters(comb) & " "
                End If
            Next
            msgS = msgS & "の設定を確認してください。"
            MsgBox(msgS)
            '明色表示処理
            For juuzof1 = 1 To 4
                combnum = Mid(TextJ, juuzof1, 1)
                '数が0ではない場合
                If Val(combnum) > 0 Then
                    comb = Val(combnum) - 1

                    If ComboBoxes1(comb).Text = "アルバム選択" And ComboBoxes1(comb).Enabled = True Then
                        ComboBoxes1(comb).BackColor = Color.LightPink          'カレント色明
                    End If
                    If ComboBoxes2(comb).Text = "色選択" And ComboBoxes2(comb).Enabled = True Then
                        ComboBoxes2(comb).BackColor = Color.LightPink              'カレント色明
                    End If
                    If numdown1(comb).Value = 0 And numdown1(comb).Enabled = True Then
                        numdown1(comb).BackColor = Color.LightPink
                    End If
                End If
            Next

            ' Nothing is registered; the user corrects the marked fields and presses the button
            ' again.
            Button7.Enabled = True
            Exit Sub
        End If

        ' Saves the enabled state of each product, colour and count control in Genab before
        ' EnableChang1(False) locks the form, so the chain of open slots built by EnableC can be
        ' put back after the save.
        Genab(1) = ComboBox1.Enabled
        Genab(3) = ComboBox3.Enabled
        Genab(4) = ComboBox4.Enabled
        Genab(6) = ComboBox6.Enabled
        Genab(7) = ComboBox7.Enabled
        Genab(9) = ComboBox9.Enabled
        Genab(10) = ComboBox10.Enabled
        Genab(12) = ComboBox12.Enabled
        Genab(13) = NumericUpDown1.Enabled
        Genab(14) = NumericUpDown2.Enabled
        Genab(15) = NumericUpDown3.Enabled
        Genab(16) = NumericUpDown4.Enabled

        EnableChang1(False)

        rireki1 = New String(24) {}
        rireki1(1) = "未取得"
        ' upload2 builds the history line from the grid and slot controls, so they must still hold
        ' the order at this point; the reset through Clear1 comes afterwards.
        upload2(OPE2)

        ' watashi1 is changed in upkensho and upload1, not in upload2, so this test sees the
        ' result of the last check they made; when it is 1 the form is unlocked and the handler
        ' ends without saving settings, restoring Genab or calling Clear1.
        If watashi1 = 1 Then
            EnableChang1(True)
            Button7.Enabled = True
            Exit Sub
        End If

        ' Only a non-empty note replaces the remembered Clip2 text, so registering without a note
        ' keeps the last one.
        If RichTextBox1.Text <> "" Then
            Button8.Text = RichTextBox1.Text
            My.Settings.Clip2 = Button8.Text
        End If
        My.Settings.PSDOK = CheckBox1.Checked
        ' Save writes Clip2 and PSDOK so that Form4_Load reads them back the next time the form
        ' opens.
        My.Settings.Save()
        EnableChang1(True)

        Ritx = False
        Button3.Enabled = True
        Button7.Enabled = True
        ' Returns each product, colour and count control to the enabled state saved in Genab
        ' before the lock.
        ComboBox1.Enabled = Genab(1)
        ComboBox3.Enabled = Genab(3)
        ComboBox4.Enabled = Genab(4)
        ComboBox6.Enabled = Genab(6)
        ComboBox7.Enabled = Genab(7)
        ComboBox9.Enabled = Genab(9)
        ComboBox10.Enabled = Genab(10)
        ComboBox12.Enabled = Genab(12)
        NumericUpDown1.Enabled = Genab(13)
        NumericUpDown2.Enabled = Genab(14)
        NumericUpDown3.Enabled = Genab(15)
        NumericUpDown4.Enabled = Genab(16)
        ' Clear1 empties the note and the grid and resets slot A's count, but leaves the customer
        ' name and the chosen products as they are.
        Clear1()
    End Sub
    'アップロード処理（発注）
    Private Sub upload2(ByVal operation As Integer)
        ' No upload happens here. It appends one line for the current order to the per-login
        ' history CSV in Shift_JIS. It then opens Dialog2 when operation = 1 and otherwise shows the
        ' completion message.
        Dim chosuu As Integer
        Dim period As String
        Dim dir2 As String
        Dim KakuchoName2 As IO.FileInfo
        Dim imageGrid As Windows.Forms.DataGridView
        Dim juuzof1 As Integer
        Dim user_pass As String
        Dim path3 As String
        Dim firstpath As String
        Dim firstpath2 As String
        Dim ei1 As String
        Dim kakuchosuu As String
        Dim tm As New DateTime
        Dim gazoIN As String
        Dim bikouIN As String
        Dim myString As String
        Dim str2 As String
        Dim sw1 As System.IO.StreamWriter


        period = Now.ToString("yyyyMMdd_") & OrderCount.ToString("0000")
        imageGrid = Me.DataGridView1
        juuzof1 = 0
        ' One history line covers every grid row.
        chosuu = imageGrid.Rows.Count
        user_pass = LoginID & "_" & LoginPW
        path3 = serverftp2 & "order/" & user_pass
        firstpath = ""
        firstpath2 = path3 & "/"
        dir2 = ""
        ei1 = ""
        kakuchosuu = ""
        gazoIN = ""
        bikouIN = ""
        myString = ""
        tm = Now()
        kakuchosuu = ""
        'パスCSV書き出し
        juuzof1 = 0
        Dim gazojouho As String
        Dim localCsvPath As String

        ' ReDim makes 27 fresh elements, all Nothing. Indices 5, 9, 13 and 17 are filled only for
        ' a slot without a product, so for a used slot they join as empty fields, and indices 22
        ' to 24 stay empty.
        ReDim rireki1(26)
        gazojouho = ""
        ' Builds the image field as *path*name*folder for each row in grid order. Example: rows
        ' C:\a\1.jpg and C:\a\2.jpg in folder a give *C:\a\1.jpg*1.jpg*a*C:\a\2.jpg*2.jpg*a;
        ' Button3_Click has already refused an empty grid.
        For i = 0 To chosuu - 1
            ' The count label counts up through the rows as they are read and ends on the total.
            Label10.Text = "コマ数：" & (i + 1).ToString
            Application.DoEvents()
            dir2 = imageGrid(3, i).Value
            KakuchoName2 = New IO.FileInfo(dir2)
            gazojouho = gazojouho & "*" & dir2
            ei1 = KakuchoName2.Extension
            gazojouho = gazojouho & "*" & KakuchoName2.Name & "*" & imageGrid(4, i).Value
        Next

        rireki1(21) = gazojouho

        bikouIN = RichTextBox1.Text

        str2 = bikouIN
        'スピる
        str2 = bikouIN.Replace(vbCrLf, "#crlf#")


        ' CR LF pairs are replaced first so each pair becomes one #crlf# marker; the later passes
        ' catch a lone CR or lone LF. Example: a, CR LF, b, LF, c becomes a#crlf#b#crlf#c, which
        ' keeps the note on one CSV line.
        str2 = str2.Replace(vbCr, "#crlf#")

        str2 = str2.Replace(vbLf, "#crlf#")
        str2 = str2.Replace(vbCrLf, "#crlf#")

        rireki1(20) = str2

        ' Fields 0 to 3 hold the full timestamp, a status text ending in the time as MMddHHmmss,
        ' the fixed text OP2 and the customer name.
        rireki1(0) = tm.ToString("yyyy/MM/dd HH:mm:ss")
        rireki1(1) = "未取得:" & tm.ToString("MMddHHmmss")
        rireki1(2) = "OP2"
        rireki1(3) = TextBox1.Text


        ' Slot k (0 to 3) writes its product to field 4 + 4k, its colour to 6 + 4k and its count
        ' to 7 + 4k; an unused slot writes --- to all four of its fields, and a missing colour
        ' writes --- in the colour field alone. Example: slot C uses fields 12, 14 and 15.
        If ComboBox1.Text <> "アルバム選択" Then
            rireki1(4) = ComboBox1.SelectedItem.ToString
            If ComboBox3.Text <> "色選択" Then
                rireki1(6) = ComboBox3.SelectedItem.ToString
            Else
                rireki1(6) = "---"
            End If
            rireki1(7) = NumericUpDown1.Value.ToString
        Else
            rireki1(4) = "---"
            rireki1(5) = "---"
            rireki1(6) = "---"
            rireki1(7) = "---"
        End If

        If ComboBox4.Text <> "アルバム選択" Then
            rireki1(8) = ComboBox4.SelectedItem.ToString
            If ComboBox6.Text <> "色選択" Then
                rireki1(10) = ComboBox6.SelectedItem.ToString
            Else
                rireki1(10) = "---"
            End If
            rireki1(11) = NumericUpDown2.Value.ToString
        Else
            rireki1(8) = "---"
            rireki1(9) = "---"
            rireki1(10) = "---"
            rireki1(11) = "---"
        End If

        If ComboBox7.Text <> "アルバム選択" Then
            rireki1(12) = ComboBox7.SelectedItem.ToString
            If ComboBox9.Text <> "色選択" Then
                rireki1(14) = ComboBox9.SelectedItem.ToString
            Else
                rireki1(14) = "---"
            End If
            rireki1(15) = NumericUpDown3.Value.ToString
        Else
            rireki1(12) = "---"
            rireki1(13) = "---"
            rireki1(14) = "---"
            rireki1(15) = "---"
        End If

        If ComboBox10.Text <> "アルバム選択" Then
            rireki1(16) = ComboBox10.SelectedItem.ToString
            If ComboBox12.Text <> "色選択" Then
                rireki1(18) = ComboBox12.SelectedItem.ToString
            Else
                rireki1(18) = "---"
            End If
            rireki1(19) = NumericUpDown4.Value.ToString

        Else
            rireki1(16) = "---"
            rireki1(17) = "---"
            rireki1(18) = "---"
            rireki1(19) = "---"
        End If

        bikouIN = RichTextBox1.Text

        'スピる
        str2 = bikouIN.Replace(vbCrLf, "#crlf#")


        str2 = str2.Replace(vbCr, "#crlf#")

        str2 = str2.Replace(vbLf, "#crlf#")
        str2 = str2.Replace(vbCrLf, "#crlf#")


        rireki1(20) = str2

        ' The line starts with two fixed fields, so rireki1(0) lands in the third field of the CSV
        ' line.
        gazoIN = "TRUE,発注待機"

        ' The history file sits in a fixed local folder, one file per login; that folder must
        ' exist or the StreamWriter throws.
        localCsvPath = "C:/Zalrivik_Album/注文履歴_" & LoginID & "_" & LoginPW & ".csv"
        ' With watashi1 = 1 from an earlier check, field 1 and Button1's text both show the error
        ' and a message box appears; the line is then written with that status.
        If watashi1 = 1 Then
            rireki1(1) = "注文エラー"
            Button1.Text = "注文エラー"
            MsgBox("注文エラー")
        End If
        ' Appends fields 0 to 24, each after a comma; an element still Nothing joins as an empty
        ' string.
        For i = 0 To 24
            gazoIN = gazoIN & "," & rireki1(i)
        Next

        ' The image list is added once more as its own field, followed by three empty fields, for
        ' 2 + 25 + 1 + 3 = 31 fields in all; field 21 already holds the same list.
        gazoIN = gazoIN & "," & gazojouho & ",,,"

        ' The True argument opens the file for appending and creates it when missing, so each
        ' registration adds one line; Shift_JIS matches the encoding upload1 and upkensho use.
        sw1 = New System.IO.StreamWriter(localCsvPath, True, System.Text.Encoding.GetEncoding("Shift_JIS"))
        sw1.WriteLine(gazoIN)
        sw1.Close()

        ' operation = 1 hands over to Dialog2 with Fwatashi = 1. Any other value only shows the
        ' completion message.
        If operation = 1 Then
            Fwatashi = 1
            Dialog2.ShowDialog()
        Else
            MsgBox("登録完了")

        End If

    End Sub
    'アップロード処理（発注）
    Private Sub upload1()
        ' Sends the order: each grid image goes under serverftp2, order/ and a folder named from
        ' the login values, with a new name; then image_info.csv, order_info.csv and END.txt go to
        ' the login folder, in that order. Every remote name is logged in kenshou1 as it is sent,
        ' upkensho then downloads each logged name to confirm it, and a history line starting with
        ' 発注 is appended before Dialog2 opens.
        Dim chosuu As Integer
        Dim period As String
        Dim dir2 As String
        Dim KakuchoName2 As IO.FileInfo
        Dim imageGrid As Windows.Forms.DataGridView
        Dim user_pass As String
        Dim path3 As String
        Dim ei1 As String
        Dim gazoIN As String
        Dim bikouIN As String
        Dim SW2 As System.IO.StreamWriter
        Dim sw1 As System.IO.StreamWriter


        ' period joins the current date as yyyyMMdd_ with OrderCount in four digits, so all images
        ' of one order share a prefix; OrderCount 7 gives a prefix ending in _0007.
        period = Now.ToString("yyyyMMdd_") & OrderCount.ToString("0000")
        imageGrid = Me.DataGridView1
        chosuu = imageGrid.Rows.Count
        user_pass = LoginID & "_" & LoginPW
        path3 = serverftp2 & "order/" & user_pass
        dir2 = ""
        ei1 = ""
        Dim imageInfoText As String
        Dim imageInfoWriter As System.IO.StreamWriter
        Dim imageUrl As String
        Dim localCsvPath As String
        Dim localFilePath As String
        Dim csvname As String

        imageInfoText = ""

        ' False overwrites kenshou1, so it lists only the names sent by this run, one per line, in
        ' upload order.
        SW2 = New System.IO.StreamWriter(kenshou1, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Button1.Text = "画像アップロード中"
        For i = 0 To chosuu - 1
            Label10.Text = "コマ数：" & (i + 1).ToString
            Application.DoEvents()
            dir2 = imageGrid(3, i).Value

            KakuchoName2 = New IO.FileInfo(dir2)
            ei1 = KakuchoName2.Extension
            ' Each image keeps its extension but is renamed by its row index. Example: row 2
            ' holding shot.JPG becomes path3/period_2.JPG.
            imageUrl = path3 & "/" & period & "_" & i.ToString & ei1

            uploadMain(dir2, imageUrl)  '発注CSV

            'ログファイルに書き出し
            SW2.WriteLine(imageUrl)
            ' image_info lines pair the index and extension with the original name, e.g.
            ' 2.JPG,shot.JPG for the row above.
            imageInfoText = imageInfoText & i.ToString & ei1 & "," & imageGrid(2, i).Value & vbCrLf
        Next

        localCsvPath = "C:/Zalrivik_Album/image_info.csv"
        imageInfoWriter = New System.IO.StreamWriter(localCsvPath, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
        imageInfoWriter.Write(imageInfoText)
        imageInfoWriter.Close()

        ' The info, order and END files go directly under serverftp2 and the login folder, without
        ' the order/ part used for the images.
        csvname = serverftp2 & user_pass & "/" & OrderCount.ToString("0000") & "_image_info.csv"
        uploadMain(localCsvPath, csvname)  '発注CSV
        SW2.WriteLine(csvname)


        bikouIN = RichTextBox1.Text
        gazoIN = ""

        ' The note is written on one line with the same #crlf# markers as in upload2.
        bikouIN = bikouIN.Replace(vbCrLf, "#crlf#")


        bikouIN = bikouIN.Replace(vbCr, "#crlf#")

        bikouIN = bikouIN.Replace(vbLf, "#crlf#")
        bikouIN = bikouIN.Replace(vbCrLf, "#crlf#")

        'オーダーCSV


        csvname = serverftp2 & user_pass & "/" & OrderCount.ToString("0000") & "_order_info.csv"
        localFilePath = "C:/Zalrivik_Album/order_info.csv"

        sw1 = New System.IO.StreamWriter(localFilePath, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
        ' order_info.csv is a line list rather than a table: OP2, the customer name, the escaped
        ' note, then one product,colour,count line per used slot in A to D order.
        sw1.WriteLine("OP2")
        sw1.WriteLine(TextBox1.Text)
        sw1.WriteLine(bikouIN)

        If ComboBox1.Text <> "アルバム選択" Then
            gazoIN = ComboBox1.SelectedItem.ToString & "," & ComboBox3.SelectedItem.ToString & "," & NumericUpDown1.Value.ToString
            sw1.WriteLine(gazoIN)
        End If
        If ComboBox4.Text <> "アルバム選択" Then
            gazoIN = ComboBox4.SelectedItem.ToString & "," & ComboBox6.SelectedItem.ToString & "," & NumericUpDown2.Value.ToString
            sw1.WriteLine(gazoIN)
        End If

        If ComboBox7.Text <> "アルバム選択" Then
            gazoIN = ComboBox7.SelectedItem.ToString & "," & ComboBox9.SelectedItem.ToString & "," & NumericUpDown3.Value.ToString
            sw1.WriteLine(gazoIN)
        End If

        If ComboBox10.Text <> "アルバム選択" Then
            gazoIN = ComboBox10.SelectedItem.ToString & "," & ComboBox12.SelectedItem.ToString & "," & NumericUpDown4.Value.ToString
            sw1.WriteLine(gazoIN)
        End If

        sw1.Close()
        uploadMain(localFilePath, csvname)  '発注CSV
        SW2.WriteLine(csvname)
        '終了ファイル
        csvname = serverftp2 & user_pass & "/" & OrderCount.ToString("0000") & "_END.txt"
        ' END.txt is not written here; it is sent as it stands in the local folder, after all
        ' other files, and must exist there.
        localFilePath = "C:/Zalrivik_Album/END.txt"
        uploadMain(localFilePath, csvname)  '発注CSV
        SW2.WriteLine(csvname)
        SW2.Close()
        ' watashi1 is reset before the check so that the code below sees only this run's result.
        watashi1 = 0
        ' upkensho downloads every logged name; a failure after its retries sets watashi1 to 1.
        upkensho()

        ' Refills fields 0 and 2 to 19 of the shared rireki1 array; field 1 is written here only
        ' on error.
        rireki1(0) = Now.ToString("yyyy/MM/dd HH:mm:ss")
        rireki1(2) = "OP2"
        rireki1(3) = TextBox1.Text


        If ComboBox1.Text <> "アルバム選択" Then
            rireki1(4) = ComboBox1.SelectedItem.ToString
            If ComboBox3.Text <> "色選択" Then
                rireki1(6) = ComboBox3.SelectedItem.ToString
            Else
                rireki1(6) = "---"
            End If
            rireki1(7) = NumericUpDown1.Value.ToString
        Else
            rireki1(4) = "---"
            rireki1(5) = "---"
            rireki1(6) = "---"
            rireki1(7) = "---"
        End If

        If ComboBox4.Text <> "アルバム選択" Then
            rireki1(8) = ComboBox4.SelectedItem.ToString
            If ComboBox6.Text <> "色選択" Then
                rireki1(10) = ComboBox6.SelectedItem.ToString
            Else
                rireki1(10) = "---"
            End If
            rireki1(11) = NumericUpDown2.Value.ToString
        Else
            rireki1(8) = "---"
            rireki1(9) = "---"
            rireki1(10) = "---"
            rireki1(11) = "---"
        End If

        If ComboBox7.Text <> "アルバム選択" Then
            rireki1(12) = ComboBox7.SelectedItem.ToString
            If ComboBox9.Text <> "色選択" Then
                rireki1(14) = ComboBox9.SelectedItem.ToString
            Else
                rireki1(14) = "---"
            End If
            rireki1(15) = NumericUpDown3.Value.ToString
        Else
            rireki1(12) = "---"
            rireki1(13) = "---"
            rireki1(14) = "---"
            rireki1(15) = "---"
        End If

        If ComboBox10.Text <> "アルバム選択" Then
            rireki1(16) = ComboBox10.SelectedItem.ToString
            If ComboBox12.Text <> "色選択" Then
                rireki1(18) = ComboBox12.SelectedItem.ToString
            Else
                rireki1(18) = "---"
            End If
            rireki1(19) = NumericUpDown4.Value.ToString
        Else
            rireki1(16) = "---"
            rireki1(17) = "---"
            rireki1(18) = "---"
            rireki1(19) = "---"
        End If
        'スピる
        bikouIN = RichTextBox1.Text
        ' Unlike upload2, the history copy of the note replaces each line break with a single
        ' space.
        bikouIN = bikouIN.Replace(vbCrLf, " ")
        bikouIN = bikouIN.Replace(vbCr, " ")
        bikouIN = bikouIN.Replace(vbLf, " ")
        bikouIN = bikouIN.Replace(vbCrLf, " ")
        rireki1(20) = bikouIN

        gazoIN = "発注"

        localCsvPath = "C:/Zalrivik_Album/注文履歴_" & LoginID & "_" & LoginPW & ".csv"
        If watashi1 = 1 Then
            rireki1(1) = "注文エラー"
            Button1.Text = "注文エラー"
            MsgBox("注文エラー")
        End If
        ' This line holds the 発注 field followed by fields 0 to 20, 22 fields in all.
        For i = 0 To 20
            gazoIN = gazoIN & "," & rireki1(i)
        Next

        sw1 = New System.IO.StreamWriter(localCsvPath, True, System.Text.Encoding.GetEncoding("Shift_JIS"))
        sw1.WriteLine(gazoIN)
        sw1.Close()

        ' Fwatashi = 1 is set before Dialog2 opens, as upload2 does when operation is 1.
        Fwatashi = 1
        Dialog2.ShowDialog()

    End Sub
    '検証ファイル読み取り（発注）
    Private Sub upkensho()
        ' Checks the upload by reading kenshou1 as a comma-delimited file and downloading the name
        ' in the first field of each line to kenshou2 with the serverftp3 and serverftp4
        ' credentials. Each line gets up to 11 attempts; the first line that still fails shows a
        ' message, sets watashi1 to 1 and skips the remaining lines.
        Dim list As Integer
        Dim kensho1 As Microsoft.VisualBasic.FileIO.TextFieldParser
        Dim Flds() As String
        list = 0
        kensho1 = New Microsoft.VisualBasic.FileIO.TextFieldParser(kenshou1, System.Text.Encoding.GetEncoding("Shift_JIS"))

        'Microsoft.VisualBasic.FileIO.FieldTypeを設定する '    （デフォルトはDelimited）
        kensho1.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
        'Delimitedが区切り文字で区切られているフィールド
        'FixedWidthが固定長フィールド
        '区切り文字を,とする
        kensho1.SetDelimiters(",")

        While kensho1.EndOfData = False
            Flds = kensho1.ReadFields


            ' The failure count restarts for each line.
            list = 0
            While 1 = 1
                Try
                    ' The arguments after the credentials turn the progress UI off, set a 10000 ms
                    ' connection timeout and allow overwriting, so each download replaces the
                    ' previous kenshou2.
                    My.Computer.Network.DownloadFile(Flds(0), kenshou2, serverftp3, serverftp4, False, 10000, True)
                Catch ex As Exception
                    ' Worked count: failures 1 to 10 leave list below 11 and retry at once; the
                    ' 11th failure makes list 11, so the message shows after 11 attempts in all.
                    list = list + 1
                    If list < 11 Then
                        Continue While
                    End If
                    MessageBox.Show("アップロード不良", "結果報告。")
                    watashi1 = 1

                    GoTo error1
                End Try
                ' Reached only after a download without an exception, which moves on to the next
                ' line.
                Exit While

            End While

        End While
' Both the normal end of the file and the GoTo on failure arrive here, so the parser is disposed
' on either path.
error1:

        kensho1.Dispose()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Resets the whole order: the customer box returns to its placeholder, all four slots to their
    ''' placeholders and white colour, then Clear1 empties the note and grid.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = "※必ずご記入ください"
        Dim Combos2() As ComboBox
        Dim num As Integer
        ' The array repeats each product combo, giving three entries per slot: product, product,
        ' colour. Only indices num * 3 and num * 3 + 2 are used, e.g. num = 2 touches index 6
        ' (ComboBox7) and index 8 (ComboBox9).
        Combos2 = New ComboBox() {ComboBox1, ComboBox1, ComboBox3, ComboBox4, ComboBox4, ComboBox6, _
        ComboBox7, ComboBox7, ComboBox9, ComboBox10, ComboBox10, ComboBox12}

        For num = 0 To 3
            Combos2(num * 3).Text = "アルバム選択"
            Combos2(num * 3 + 2).Text = "色選択"

            Combos2(num * 3).BackColor = Color.White
            Combos2(num * 3 + 2).BackColor = Color.White


        Next
        Clear1()
    End Sub
    ''' <summary>
    ''' Returns the form to an empty order state after Button2_Click or a successful registration:
    ''' unlocks the inputs, lets EnableC rebuild the slot chain from the current product texts,
    ''' resets slot A's count to 1, empties the note and clears the grid through Button6.
    ''' </summary>
    Private Sub Clear1()
        EnableChang1(True)

        EnableC()

        ComboBox1.Enabled = True
        NumericUpDown1.Enabled = True

        ' When the value changes, NumericUpDown1_ValueChanged runs and, with a value of 1, opens
        ' slot B's group and product box.
        NumericUpDown1.Value = 1
        RichTextBox1.Text = ""
        RichTextBox1.BackColor = Color.White
        ' PerformClick runs Button6_Click, which empties the grid, the button image and the count
        ' label.
        Button6.PerformClick()
        Button3.Enabled = True

    End Sub
    ''' <summary>
    ''' Also handles the exit menu item: Button2 clears the form first, then closing raises
    ''' Form4_FormClosed, which restores Form1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click, 終了QToolStripMenuItem.Click
        Button2.PerformClick()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recalls the last saved note; RichTextBox1_TextChanged then clears any yellow warning.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        RichTextBox1.Text = Button8.Text

    End Sub

    ''' <summary>
    ''' Empties the image list; Clear1 reaches this through PerformClick.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.DataGridView1.Rows.Clear()
        Button1.BackgroundImage = Nothing
        Label10.Text = "コマ数：0"

    End Sub

    ''' <summary>
    ''' Removes the yellow warning set by Button3_Click once the note has any text; clearing the
    ''' note keeps the current colour.
    ''' </summary>
    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        If RichTextBox1.Text <> "" Then
            RichTextBox1.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Fills the colour list of the slot whose product changed. Colours come from ALITMColor by
    ''' product title, with the full-width slash turned into / and split on it; e.g. Red／Blue/White
    ''' gives Red, Blue and White. A title missing from ALITMColor or with an empty value leaves the
    ''' list empty, which EnableC and Button3_Click treat as a slot without a colour choice.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox10.SelectedIndexChanged
        Dim ComboBoxes1() As ComboBox
        Dim ComboBoxes2() As ComboBox
        Dim Num As Integer
        Num = 0
        If sender.Equals(ComboBox1) Then
            Num = 0
        End If
        If sender.Equals(ComboBox4) Then
            Num = 1
        End If
        If sender.Equals(ComboBox7) Then
            Num = 2
        End If
        If sender.Equals(ComboBox10) Then
            Num = 3
        End If

        ComboBoxes1 = New ComboBox() {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        ComboBoxes2 = New ComboBox() {ComboBox3, ComboBox6, ComboBox9, ComboBox12}

        Dim ALTitle1 As String
        Dim ALColor1 As String
        Dim ALColors() As String
        ' The list is cleared even when the product goes back to the placeholder, so no colour
        ' from the previous product remains.
        ComboBoxes2(Num).Items.Clear()
        If ComboBoxes1(Num).Text <> "アルバム選択" Then
            ALTitle1 = ComboBoxes1(Num).SelectedItem.ToString
            ALColor1 = ""
            If ALITMColor.ContainsKey(ALTitle1) Then
                ALColor1 = ALITMColor(ALTitle1)
                If ALColor1 <> "" Then
                    ALColor1 = ALColor1.Replace("／", "/")
                    ALColors = ALColor1.Split("/"c)

                    For i = 0 To ALColors.Length - 1
                        ComboBoxes2(Num).Items.Add(ALColors(i))
                    Next
                End If
            End If
            ' After filling, the colour box shows its placeholder, so Button3_Click sees no colour
            ' chosen yet.
            ComboBoxes2(Num).Text = "色選択"
        End If
        ' EnableC then updates which slots and fields are open.
        EnableC()
    End Sub

    ''' <summary>
    ''' Choosing a colour removes the pink mark from Button3_Click when the slot has a product, and
    ''' a product box left empty gets its placeholder back.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox12.SelectedIndexChanged
        Dim ComboBoxes1() As ComboBox
        Dim num As Integer
        Dim ComboBoxes2() As ComboBox
        num = 0
        If sender.Equals(ComboBox3) Then
            num = 0
        End If
        If sender.Equals(ComboBox6) Then
            num = 1
        End If
        If sender.Equals(ComboBox9) Then
            num = 2
        End If
        If sender.Equals(ComboBox12) Then
            num = 3
        End If

        ComboBoxes2 = New ComboBox() {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        ComboBoxes1 = New ComboBox() {ComboBox1, ComboBox4, ComboBox7, ComboBox10}

        If ComboBoxes1(num).Text <> "アルバム選択" Then
            ComboBoxes2(num).BackColor = Color.White
        End If

        If ComboBoxes1(num).Text = "" Then
            ComboBoxes1(num).Text = "アルバム選択"
        End If
    End Sub


    ''' <summary>
    ''' Shared by the settings menu item and Button7: sets Fwatashi to 0 and OPE2 to 2, minimises
    ''' this form and shows Dialog2 modally on top of other windows.
    ''' </summary>
    Private Sub 設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定ToolStripMenuItem.Click, Button7.Click
        Fwatashi = 0
        OPE2 = 2
        Button7.Text = "お待ちください"
        Label4.Visible = False
        Application.DoEvents()
        Me.WindowState = FormWindowState.Minimized
        Dialog2.TopMost = True
        Dialog2.TopLevel = True
        Dialog2.ShowDialog()
    End Sub

    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        ' Clicking into the box clears the placeholder so typing starts from empty.
        If TextBox1.Text = "※必ずご記入ください" Then
            TextBox1.Text = ""
            Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Handles the counts of A to C only. ComboBoxes1, ComboBoxes2 and GroupBoxes1 start at slot B, so
    ''' index num means the slot after the changed one. A positive count opens that next slot, and
    ''' if it has no product its colour and count are reset and disabled.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown3.ValueChanged
        Dim ComboBoxes1() As ComboBox
        Dim ComboBoxes2() As ComboBox
        Dim numd1() As NumericUpDown
        Dim GroupBoxes1() As GroupBox
        Dim num As Integer

        ComboBoxes1 = New ComboBox() {ComboBox4, ComboBox7, ComboBox10}
        ComboBoxes2 = New ComboBox() {ComboBox6, ComboBox9, ComboBox12}
        GroupBoxes1 = New GroupBox() {GroupBox2, GroupBox3, GroupBox4}

        num = 0
        numd1 = New NumericUpDown() {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}
        ' Clears the pink mark that Button3_Click may have set on the changed count.
        CType(sender, NumericUpDown).BackColor = Color.White

        If sender.Equals(NumericUpDown1) Then
            num = 0
        End If
        If sender.Equals(NumericUpDown2) Then
            num = 1
        End If
        If sender.Equals(NumericUpDown3) Then
            num = 2
        End If

        ' Example: NumericUpDown2 set to 3 gives num = 1, which enables GroupBox3 and ComboBox7;
        ' if ComboBox7 still shows the placeholder, ComboBox9 is reset and NumericUpDown3 is set
        ' to 0 and disabled.
        If numd1(num).Value > 0 Then
            GroupBoxes1(num).Enabled = True
            ComboBoxes1(num).Enabled = True
            If ComboBoxes1(num).Text <> "アルバム選択" Then
                ComboBoxes2(num).Enabled = True
                numd1(num + 1).Enabled = True
            Else
                ComboBoxes2(num).Text = "色選択"
                ' If this changes NumericUpDown2 or NumericUpDown3, this handler runs again for
                ' that control, and with the value 0 that call only resets its colour.
                numd1(num + 1).Value = 0
                ComboBoxes2(num).Enabled = False
                numd1(num + 1).Enabled = False
            End If
        ElseIf num = 0 Then
            numd1(num).Value = 0
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Any text other than the placeholder, empty text included, enables GroupBox1 and removes
        ' the pink mark.
        If TextBox1.Text <> "※必ずご記入ください" Then
            GroupBox1.Enabled = True
            TextBox1.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Locks or unlocks the customer box, note, grid, note buttons and the four group boxes
    ''' together; Button3_Click locks them during the save.
    ''' </summary>
    Private Sub EnableChang1(ByVal boo As Boolean)
        TextBox1.Enabled = boo
        Button6.Enabled = boo
        Button8.Enabled = boo
        RichTextBox1.Enabled = boo
        DataGridView1.Enabled = boo
        GroupBox1.Enabled = boo
        GroupBox2.Enabled = boo
        GroupBox3.Enabled = boo
        GroupBox4.Enabled = boo
    End Sub


    ''' <summary>
    ''' Brings Form1 back from the minimised state set in Form4_Load.
    ''' </summary>
    Private Sub Form4_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.WindowState = FormWindowState.Normal

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A product box left empty gets the placeholder again, so the placeholder tests in
    ''' Button3_Click, EnableC and upload2 treat it as no product.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged, ComboBox4.TextChanged, ComboBox7.TextChanged, ComboBox10.TextChanged
        Dim com As Integer
        Dim ComboBoxes1() As ComboBox
        com = 0
        If sender.Equals(ComboBox1) Then
            com = 0
        End If
        If sender.Equals(ComboBox4) Then
            com = 1
        End If
        If sender.Equals(ComboBox7) Then
            com = 2
        End If
        If sender.Equals(ComboBox10) Then
            com = 3
        End If
        ComboBoxes1 = New ComboBox() {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        If ComboBoxes1(com).Text = "" Then
            ComboBoxes1(com).Text = "アルバム選択"
        End If
    End Sub

    Private Sub ComboBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.TextChanged, ComboBox6.TextChanged, ComboBox9.TextChanged, ComboBox12.TextChanged
        Dim ComboBoxes2() As ComboBox
        Dim num As Integer
        num = 0
        If sender.Equals(ComboBox3) Then
            num = 0
        End If
        If sender.Equals(ComboBox6) Then
            num = 1
        End If
        If sender.Equals(ComboBox9) Then
            num = 2
        End If
        If sender.Equals(ComboBox12) Then
            num = 3
        End If
        ComboBoxes2 = New ComboBox() {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        If ComboBoxes2(num).SelectedIndex = -1 Then
        End If

    End Sub

    Private Sub プロパティToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プロパティToolStripMenuItem.Click
        Dialog4.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each time the pointer enters the form, the UI thread pauses 100 ms and TopMost is cleared,
    ''' so the form no longer stays above other windows.
    ''' </summary>
    Private Sub Form4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        System.Threading.Thread.Sleep(100)
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Per-slot clear buttons: Button5, Button9, Button10 and Button11 map to slots A to D. The
    ''' slot's product and colour return to their placeholders, slot A's count to 1 and any other
    ''' slot's count to 0, then EnableC closes the slots that no longer follow a filled one.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click, Button9.Click, Button10.Click, Button11.Click
        Dim com As Integer
        com = 0
        If sender.Equals(Button5) Then
            com = 0
        End If
        If sender.Equals(Button9) Then
            com = 1
        End If
        If sender.Equals(Button10) Then
            com = 2
        End If
        If sender.Equals(Button11) Then
            com = 3
        End If
        Dim ComboBoxes1() As ComboBox
        Dim ComboBoxes2() As ComboBox
        Dim numd1() As NumericUpDown
        ComboBoxes1 = New ComboBox() {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        ComboBoxes2 = New ComboBox() {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        numd1 = New NumericUpDown() {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}

        ComboBoxes1(com).Text = "アルバム選択"
        ComboBoxes2(com).Text = "色選択"
        If com = 0 Then
            numd1(com).Value = 1
        Else
            numd1(com).Value = 0
        End If

        EnableC()
    End Sub

    ''' <summary>
    ''' Enforces the slot chain from A to D in one pass. Slot A keeps its count enabled; without a
    ''' product its colour is reset and disabled and its count set to 1, and with a product its
    ''' colour opens if the list has entries and slot B's product box opens. A later slot without a
    ''' product is fully disabled when the slot before also has none, and keeps only its product box
    ''' open when the slot before has one; a slot with a product opens its colour box when there are
    ''' colours and raises a count of 0 to 1.
    ''' </summary>
    Private Sub EnableC()
        Dim ComboBoxes1() As ComboBox
        Dim ComboBoxes2() As ComboBox
        Dim numd1() As NumericUpDown
        Dim kensu As Integer
        '最初はコンボボックスに選択可能値を入れる
        ComboBoxes1 = New ComboBox() {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        ComboBoxes2 = New ComboBox() {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        numd1 = New NumericUpDown() {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}

        kensu = 0
        ' Example: with A filled and B, C and D on the placeholder, B's product box is enabled and
        ' its count set to 0, while C and D are disabled entirely.
        Do
            If kensu = 0 Then
                If ComboBoxes1(kensu).Text = "アルバム選択" Then
                    ComboBoxes2(kensu).Text = "色選択"
                    ComboBoxes2(kensu).Enabled = False
                    ' Count changes here raise NumericUpDown1_ValueChanged for the first three
                    ' counts, which may enable or reset the next slot while this loop runs.
                    numd1(kensu).Value = 1
                    numd1(kensu).Enabled = True
                Else
                    If ComboBoxes2(kensu).Items.Count > 0 Then
                        ComboBoxes2(kensu).Enabled = True
                    Else
                        ComboBoxes2(kensu).Enabled = False
                    End If
                    numd1(kensu).Enabled = True
                    ' Index kensu + 1 is used only while kensu = 0, so it stays within the four
                    ' combos.
                    ComboBoxes1(kensu + 1).Enabled = True
                End If
            Else
                If ComboBoxes1(kensu).Text = "アルバム選択" Then
                    If ComboBoxes1(kensu - 1).Text = "アルバム選択" Then
                        ComboBoxes1(kensu).Enabled = False
                        ComboBoxes2(kensu).Text = "色選択"
                        ComboBoxes2(kensu).Enabled = False
                        numd1(kensu).Value = 0
                        numd1(kensu).Enabled = False
                    Else
                        ComboBoxes1(kensu).Enabled = True
                        ComboBoxes2(kensu).Text = "色選択"
                        ComboBoxes2(kensu).Enabled = False
                        numd1(kensu).Value = 0
                        numd1(kensu).Enabled = False
                        Application.DoEvents()
                    End If
                Else
                    ComboBoxes1(kensu).Enabled = True
                    If ComboBoxes2(kensu).Items.Count > 0 Then
                        ComboBoxes2(kensu).Enabled = True
                    Else
                        ComboBoxes2(kensu).Enabled = False
                    End If

                    If numd1(kensu).Value = 0 Then
                        numd1(kensu).Value = 1
                    End If

                    numd1(kensu).Enabled = True
                End If

            End If
            kensu = kensu + 1
        Loop Until kensu > 3

    End Sub

    ''' <summary>
    ''' Pressing the product box of slot B, C or D copies the selection of the slot before it, so a
    ''' new slot starts with the same product; with nothing chosen before, the index -1 clears the
    ''' selection. A changed index raises ComboBox1_SelectedIndexChanged, which refills the colour
    ''' list.
    ''' </summary>
    Private Sub ComboBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox4.MouseDown, ComboBox7.MouseDown, ComboBox10.MouseDown
        Dim com As Integer
        com = 0
        If sender.Equals(ComboBox4) Then
            com = 1
        End If
        If sender.Equals(ComboBox7) Then
            com = 2
        End If
        If sender.Equals(ComboBox10) Then
            com = 3
        End If
        Dim ComboBoxes1() As ComboBox
        ComboBoxes1 = New ComboBox() {ComboBox1, ComboBox4, ComboBox7, ComboBox10}

        ComboBoxes1(com).SelectedIndex = ComboBoxes1(com - 1).SelectedIndex
    End Sub

    ''' <summary>
    ''' Shows Label4 as soon as Button3 or Button7 is pressed; DoEvents paints it before the click
    ''' handler runs and hides it again.
    ''' </summary>
    Private Sub Button3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseDown, Button7.MouseDown
        Label4.Visible = True

        Application.DoEvents()

    End Sub
End Class
