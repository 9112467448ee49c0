' Loads image files into four order slots, A to D, each with a button, a grid and a count label,
' by drag and drop or by a file dialog, then checks and submits the order. Both loading paths
' share one duplicate-name rule and one extension filter, and they add rows of the form: checked
' flag, "Emp", file name, full path, parent folder name. Column 2, the file name, is what
' duplicate checks compare. Submitting confirms with the user, requires a customer name and
' fetches ordercount.csv from the server. It then checks each slot's album, color and quantity
' choices against its image list, and only after that disables inputs, calls upload2 and restores
' the controls. Option Compare Text makes every string = and <> here case-insensitive, including
' the file-name duplicate test and the name-box checks.
Option Compare Text

Imports System.IO

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only after upload2 returns in Button3_Click; a value of 1 sends the submit down the
    ''' short exit that skips saving settings and reapplying the saved enabled states.
    ''' </summary>
    Dim watashi1 As Integer
    ''' <summary>
    ''' Slot B's quantity control; with NumericUpDown3 and NumericUpDown4 it fills indices 1 to 3 of
    ''' the VUpDown2 array, and a value of 0 on a slot with an album chosen fails that slot's check.
    ''' </summary>
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Color choice for slot B (ComboBox9 for C, ComboBox12 for D); it fails the check only when it
    ''' has items and still shows "色選択".
    ''' </summary>
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Notes field: empty text brings up a continue-or-cancel prompt, and non-empty text is copied
    ''' into Button8 and My.Settings.Clip2 after a completed submit.
    ''' </summary>
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' Buttons 12, 13 and 14 are clicked in code at the end of a completed submit, in that order.
    ''' </summary>
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button


    ''' <summary>
    ''' Shared drop handler for the four slots; a drop on a slot's button or on its grid targets the
    ''' same slot. Only the first dropped path decides whether the drop is read as a list of files
    ''' or as one folder to scan recursively.
    ''' </summary>
    Private Sub Button1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Button101.DragDrop, Button201.DragDrop, Button301.DragDrop, Button401.DragDrop, DataGridView1.DragDrop, DataGridView21.DragDrop, DataGridView31.DragDrop, DataGridView41.DragDrop
        Dim VButton(3) As Button
        VButton(0) = Button101
        VButton(1) = Button201
        VButton(2) = Button301
        VButton(3) = Button401
        Dim VDataGridView(3) As DataGridView
        Dim VSlotGrid As DataGridView
        VDataGridView(0) = DataGridView1
        VDataGridView(1) = DataGridView21
        VDataGridView(2) = DataGridView31
        VDataGridView(3) = DataGridView41
        Dim VLable(3) As Label
        VLable(0) = Label10
        VLable(1) = Label11
        VLable(2) = Label12
        VLable(3) = Label13
        ' Defaults to slot 0, so a sender matching none of the four pairs lands in slot A.
        Dim VSelect As Integer = 0
        If sender.Equals(Button101) Or sender.Equals(DataGridView1) Then
            VSelect = 0
        End If
        If sender.Equals(Button201) Or sender.Equals(DataGridView21) Then
            VSelect = 1
        End If
        If sender.Equals(Button301) Or sender.Equals(DataGridView31) Then
            VSelect = 2
        End If
        If sender.Equals(Button401) Or sender.Equals(DataGridView41) Then
            VSelect = 3
        End If
        Dim VNamae As FileInfo
        Dim VDropfile1() As String
        VDropfile1 = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        VSlotGrid = VDataGridView(VSelect)
        ' 0 means not asked yet; 1 means the user accepted a duplicate and no more checks run in
        ' this drop; 2 means the user declined, and every remaining file in this drop is skipped,
        ' duplicate or not.
        Dim VDuplicateChoice As Integer = 0
        Dim VFolderName As String = ""
        Dim VAlreadyListed As Integer = 0
        If Not Directory.Exists(VDropfile1(0)) Then
            ' The customer name is taken two levels up from the first file: for C:\A\B\x.jpg,
            ' Parent.FullName is C:\A\B and that folder's Parent.Name is A.
            Dim d1 As New System.IO.DirectoryInfo(VDropfile1(0))
            VFolderName = d1.Parent.FullName
            d1 = New System.IO.DirectoryInfo(VFolderName)
            VFolderName = d1.Parent.Name
            ' Only a real, different name already in TextBox1 causes a prompt; an empty box, the
            ' placeholder text or the same name is overwritten without asking.
            If TextBox1.Text <> "" And TextBox1.Text <> "※必ずご記入ください" And TextBox1.Text <> VFolderName Then
                Dim nameAnswer As DialogResult = System.Windows.Forms.MessageBox.Show("フォルダー名をお客様名にしますか？" & vbCrLf & vbCrLf & "フォルダー名：" & VFolderName, "フォルダー名⇒ファイル名",
                                     System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                If nameAnswer = Windows.Forms.DialogResult.Yes Then
                    TextBox1.Text = VFolderName
                End If
            Else
                TextBox1.Text = VFolderName
            End If
            For i As Integer = 0 To VDropfile1.Length - 1
                VNamae = New System.IO.FileInfo(VDropfile1(i))
                VAlreadyListed = 0
                If VDuplicateChoice = 0 Then
                    For j As Integer = 0 To VSlotGrid.Rows.Count - 1
                        ' Files with the same name from different folders count as duplicates, and
                        ' the match ignores case under Option Compare Text.
                        If VNamae.Name = VSlotGrid.Item(2, j).Value Then
                            VAlreadyListed = 1
                        End If
                    Next
                    If VAlreadyListed = 1 Then
                        Dim duplicateAnswer As DialogResult = System.Windows.Forms.MessageBox.Show("同じファイル名のファイルを登録済です。" & vbCrLf & vbCrLf & VNamae.Name & vbCrLf & vbCrLf & "登録しますか？", "重複登録警告",
                                     System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                        If duplicateAnswer = Windows.Forms.DialogResult.No Then
                            VDuplicateChoice = 2
                            Continue For
                        Else
                            VDuplicateChoice = 1
                        End If
                    End If
                ElseIf VDuplicateChoice = 2 Then
                    Continue For
                End If
                ' Extensions are lowered before comparison, so X.JPG passes. The duplicate prompt
                ' runs before this filter, so a same-named non-image file can still trigger it and
                ' set VDuplicateChoice.
                If VNamae.Extension.ToLower = ".jpg" Or VNamae.Extension.ToLower = ".jpeg" Or VNamae.Extension.ToLower = ".tif" Or VNamae.Extension.ToLower = ".tiff" Or VNamae.Extension.ToLower = ".bmp" Or VNamae.Extension.ToLower = ".psd" Or VNamae.Extension.ToLower = ".raw" Or VNamae.Extension.ToLower = ".gif" Then
                    VNamae = New System.IO.FileInfo(VDropfile1(i))
                    VDataGridView(VSelect).Rows.Add(True, "Emp", VNamae.Name, VDropfile1(i), VNamae.Directory.Name)
                    Application.DoEvents()
                End If
            Next
            VButton(VSelect).BackColor = Color.Black
            ' The label shows the grid's total Rows.Count after adding, so it includes rows from
            ' earlier drops into this slot.
            VLable(VSelect).Text = "コマ数：" + VDataGridView(VSelect).Rows.Count.ToString

            Application.DoEvents()
        Else
            Dim d1 As New System.IO.DirectoryInfo(VDropfile1(0))
            ' For a dropped folder the name comes from one level up: dropping C:\A\B gives A.
            VFolderName = d1.Parent.Name
            If TextBox1.Text <> "" And TextBox1.Text <> "※必ずご記入ください" And TextBox1.Text <> VFolderName Then
                Dim nameAnswer As DialogResult = System.Windows.Forms.MessageBox.Show("フォルダー名をお客様名にしますか？" & vbCrLf & vbCrLf & "フォルダー名：" & VFolderName, "フォルダー名⇒ファイル名",
                                     System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                If nameAnswer = Windows.Forms.DialogResult.Yes Then
                    TextBox1.Text = VFolderName
                End If
            Else
                TextBox1.Text = VFolderName
            End If
            VDuplicateChoice = 0
            ' AllDirectories includes nested subfolders, so images found deeper get their own
            ' immediate folder name in the last column.
            For Each filename1 As String In System.IO.Directory.GetFiles(VDropfile1(0), "*.*", IO.SearchOption.AllDirectories)
                VNamae = New System.IO.FileInfo(filename1)
                VAlreadyListed = 0
                If VDuplicateChoice = 0 Then
                    For j As Integer = 0 To VSlotGrid.Rows.Count - 1
                        If VNamae.Name = VSlotGrid.Item(2, j).Value Then
                            VAlreadyListed = 1
                        End If
                    Next
                    If VAlreadyListed = 1 Then
                        Dim duplicateAnswer As DialogResult = System.Windows.Forms.MessageBox.Show("同じファイル名のファイルを登録済です。" & vbCrLf & vbCrLf & VNamae.Name & vbCrLf & vbCrLf & "登録しますか？", "重複登録警告",
                                     System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                        If duplicateAnswer = Windows.Forms.DialogResult.No Then
                            VDuplicateChoice = 2
                            Continue For
                        Else
                            VDuplicateChoice = 1
                        End If
                    End If
                ElseIf VDuplicateChoice = 2 Then
                    Continue For
                End If
                If VNamae.Extension.ToLower = ".jpg" Or VNamae.Extension.ToLower = ".jpeg" Or VNamae.Extension.ToLower = ".tif" Or VNamae.Extension.ToLower = ".tiff" Or VNamae.Extension.ToLower = ".bmp" Or VNamae.Extension.ToLower = ".psd" Or VNamae.Extension.ToLower = ".raw" Or VNamae.Extension.ToLower = ".gif" Then
                    VDataGridView(VSelect).Rows.Add(True, "Emp", VNamae.Name, filename1, VNamae.Directory.Name)

                End If
            Next
            VButton(VSelect).BackColor = Color.Black
            VLable(VSelect).Text = "コマ数：" + VDataGridView(VSelect).Rows.Count.ToString
            Application.DoEvents()
        End If
        ' Runs after either branch of the drop; the dialog path in Button101_Click does not call
        ' EnableC.
        EnableC() '入力情報チェック押してもよい
    End Sub

    ''' <summary>
    ''' Dialog-based counterpart of the drop handler, with the same slot choice, duplicate rule and
    ''' extension filter, but it leaves TextBox1 unchanged.
    ''' </summary>
    Private Sub Button101_Click(sender As Object, e As EventArgs) Handles Button101.Click, Button201.Click, Button301.Click, Button401.Click
        Dim VButton(3) As Button
        VButton(0) = Button101
        VButton(1) = Button201
        VButton(2) = Button301
        VButton(3) = Button401
        Dim VDataGridView(3) As DataGridView
        Dim VSlotGrid As DataGridView
        VDataGridView(0) = DataGridView1
        VDataGridView(1) = DataGridView21
        VDataGridView(2) = DataGridView31
        VDataGridView(3) = DataGridView41
        Dim VLable(3) As Label
        VLable(0) = Label10
        VLable(1) = Label11
        VLable(2) = Label12
        VLable(3) = Label13
        Dim VSelect As Integer = 0
        Dim VAlreadyListed As Integer = 0
        Dim filename1() As String
        Dim VNamae As FileInfo
        If sender.Equals(Button101) Then
            VSelect = 0
        End If
        If sender.Equals(Button201) Then
            VSelect = 1
        End If
        If sender.Equals(Button301) Then
            VSelect = 2
        End If
        If sender.Equals(Button401) Then
            VSelect = 3
        End If


        OpenFileDialog1.Title = "画像ファイルを選択してください。"
        OpenFileDialog1.InitialDirectory = ""
        ' The filter accepts every file; non-image files are removed later by the extension check,
        ' not by the dialog.
        OpenFileDialog1.Filter = "画像ファイル(All)|*.*"
        OpenFileDialog1.Multiselect = True
        ' 「ファイル名」の初期設定
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            filename1 = OpenFileDialog1.FileNames()
            VSlotGrid = VDataGridView(VSelect)
            Dim VDuplicateChoice As Integer = 0
            ' The dialog returns file paths, so this test normally passes; if the first path were
            ' a folder, nothing would be added.
            If Not Directory.Exists(filename1(0)) Then
                For i As Integer = 0 To filename1.Length - 1 Step 1
                    VNamae = New System.IO.FileInfo(filename1(i))
                    VAlreadyListed = 0
                    If VDuplicateChoice = 0 Then
                        For j As Integer = 0 To VSlotGrid.Rows.Count - 1
                            If VNamae.Name = VSlotGrid.Item(2, j).Value Then
                                VAlreadyListed = 1
                            End If
                        Next
                        If VAlreadyListed = 1 Then
                            Dim duplicateAnswer As DialogResult = System.Windows.Forms.MessageBox.Show("同じファイル名のファイルを登録済です。" & vbCrLf & vbCrLf & VNamae.Name & vbCrLf & vbCrLf & "登録しますか？", "重複登録警告",
                                         System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                            If duplicateAnswer = Windows.Forms.DialogResult.No Then
                                VDuplicateChoice = 2
                                Continue For
                            Else
                                VDuplicateChoice = 1
                            End If
                        End If
                    ElseIf VDuplicateChoice = 2 Then
                        Continue For
                    End If

                    If VNamae.Extension.ToLower = ".jpg" Or VNamae.Extension.ToLower = ".jpeg" Or VNamae.Extension.ToLower = ".tif" Or VNamae.Extension.ToLower = ".tiff" Or VNamae.Extension.ToLower = ".bmp" Or VNamae.Extension.ToLower = ".psd" Or VNamae.Extension.ToLower = ".raw" Or VNamae.Extension.ToLower = ".gif" Then
                        Application.DoEvents()
                        VAlreadyListed = 0
                        VDataGridView(VSelect).Rows.Add(True, "Emp", VNamae.Name, filename1(i), VNamae.Directory.Name)
                        Application.DoEvents()
                    End If
                Next
                VLable(VSelect).Text = "コマ数：" + VDataGridView(VSelect).Rows.Count.ToString
                VButton(VSelect).BackColor = Color.Black
                Application.DoEvents()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Submit. Button7 stays disabled while it runs, and every early exit turns it back on. The
    ''' steps run in this order: confirm, name check, notes prompt, order-count download, slot
    ''' checks, upload.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Label4.Visible = False
        Button7.Enabled = False
        Dim registerAnswer As DialogResult = System.Windows.Forms.MessageBox.Show("登録しますか？", "登録確認",
                                    System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Information)
        If registerAnswer = Windows.Forms.DialogResult.Cancel Then
            Button7.Enabled = True
            Exit Sub
        End If


        Application.DoEvents()
        Dim VSyori As Integer = 0
        ' VSyori is passed to upload2. It becomes 1 only when the sender is Button1, which this
        ' handler's Handles clause does not list, so a click on Button3 leaves it at 0.
        If sender.Equals(Button3) Then
            VSyori = 0
        End If
        If sender.Equals(Button1) Then
            VSyori = 1
        End If
        If TextBox1.Text = "" Or TextBox1.Text = "※必ずご記入ください" Then
            TextBox1.BackColor = System.Drawing.Color.LightPink
            MsgBox("お客様名を入力してください。")
            Button7.Enabled = True
            Exit Sub
        End If
        Dim VComb1(3), VComb2(3) As ComboBox

        VComb1(0) = ComboBox1 : VComb1(1) = ComboBox4 : VComb1(2) = ComboBox7 : VComb1(3) = ComboBox10
        VComb2(0) = ComboBox3 : VComb2(1) = ComboBox6 : VComb2(2) = ComboBox9 : VComb2(3) = ComboBox12
        Dim VButton2(3) As Button
        VButton2(0) = Button101
        VButton2(1) = Button201
        VButton2(2) = Button301
        VButton2(3) = Button401
        Dim VUpDown2(3) As NumericUpDown
        VUpDown2(0) = NumericUpDown1
        VUpDown2(1) = NumericUpDown2
        VUpDown2(2) = NumericUpDown3
        VUpDown2(3) = NumericUpDown4
        Dim VCommnt1(3) As DataGridView
        VCommnt1(0) = DataGridView1
        VCommnt1(1) = DataGridView21
        VCommnt1(2) = DataGridView31
        VCommnt1(3) = DataGridView41
        ' Row counts are captured once here, before any prompt, and the slot checks below use
        ' these snapshots.
        Dim VField(3) As Integer
        VField(0) = DataGridView1.Rows.Count
        VField(1) = DataGridView21.Rows.Count
        VField(2) = DataGridView31.Rows.Count
        VField(3) = DataGridView41.Rows.Count

        Dim VSum As Integer = 0
        Dim VOrderCountFile As String = "C:" & "/" & "Zalrivik_Album" & "/" & "ordercount.csv"
        If RichTextBox1.Text = "" Then
            RichTextBox1.BackColor = System.Drawing.Color.Yellow
            Dim notesAnswer As DialogResult = System.Windows.Forms.MessageBox.Show("備考に記載がありません。" & vbCrLf &
                                        "このまま処理を続けますか？", "備考欄記入有無",
                                    System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question)
            If notesAnswer = Windows.Forms.DialogResult.Cancel Then
                Button7.Enabled = True
                Exit Sub
            End If
        End If
        VSum = 0
        Do
            Try
                ' Uses serverftp3 and serverftp4 as credentials, shows no progress UI, waits up to
                ' 10000 ms and overwrites any local copy already there.
                My.Computer.Network.DownloadFile(serverftp2 & "Count/" & "ordercount.csv", VOrderCountFile, serverftp3, serverftp4, False, 10000, True)
            Catch ex As System.Exception
                VSum += 1
                ' The loop retries at once with no wait. The eleventh failure asks: Retry starts
                ' eleven more tries, Cancel ends the submit.
                If VSum >= 11 Then
                    If MessageBox.Show("ネット回線異常", "注文番号を取得できませんでした。", MessageBoxButtons.RetryCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Retry Then VSum = 0 : Continue Do
                    Button7.Enabled = True
                    Exit Sub
                End If
                Continue Do
            End Try
            ' Reached only after a successful download, since every failure path ends in Continue
            ' Do or Exit Sub.
            Exit Do
        Loop
        '多分不要だと思うが念のために追加。チェック中除外されたデータ
        VSum = 0
        For i As Integer = 0 To 3
            VButton2(i).BackColor = System.Drawing.Color.Black
            VComb1(i).BackColor = System.Drawing.Color.White
            VComb2(i).BackColor = System.Drawing.Color.White
            VUpDown2(i).BackColor = System.Drawing.Color.White
        Next
        For i As Integer = 0 To 3
            VButton2(i).BackColor = System.Drawing.Color.Black
            VComb1(i).BackColor = System.Drawing.Color.White
            ' A slot with an album chosen fails if its list is empty, if its color combo has items
            ' but no color chosen, or if its quantity is 0. A slot with no album fails only if it
            ' holds images.
            If VComb1(i).Text <> "アルバム選択" Then
                If VField(i) = 0 Then 'リストが空
                    VButton2(i).BackColor = System.Drawing.Color.LightPink
                    ' A slot with a failed check adds its weight once: A 1000, B 200, C 30, D 4.
                    ' Failures in A and in C give 1030, which is later read back digit by digit
                    ' as A and C.
                    VSum = VSum + (i + 1) * 10 ^ (3 - i)
                End If
                If VComb2(i).Items.Count > 0 And VComb2(i).Text = "色選択" Then
                    VComb2(i).BackColor = System.Drawing.Color.LightPink
                    ' The digit test keeps a slot's weight from being added twice: after an
                    ' empty-list failure in slot B, VSum is 0200 and position 2 is already "2", so
                    ' a color failure there adds nothing.
                    If Mid(VSum.ToString("0000"), i + 1, 1) = "0" Then VSum = VSum + (i + 1) * 10 ^ (3 - i)
                End If
                If VUpDown2(i).Value = 0 Then
                    VUpDown2(i).BackColor = System.Drawing.Color.LightPink
                    If Mid(VSum.ToString("0000"), i + 1, 1) = "0" Then VSum = VSum + (i + 1) * 10 ^ (3 - i)
                End If
            Else
                If VField(i) > 0 Then
                    VComb1(i).BackColor = System.Drawing.Color.LightPink
                    VSum = VSum + (i + 1) * 10 ^ (3 - i)
                End If
            End If
        Next
        Dim slotLetters(3) As String
        slotLetters(0) = "Ａ" : slotLetters(1) = "Ｂ" : slotLetters(2) = "Ｃ" : slotLetters(3) = "Ｄ"
        Dim VKub2, VYou1, VOut1 As String
        Dim VKub1 As Integer
        ' Any failure makes VSum at least 4 (slot D alone), so "greater than 3" is the same as
        ' "nonzero".
        If VSum > 3 Then
            VKub2 = VSum.ToString("0000")
            VKub1 = 0
            VYou1 = ""
            VOut1 = "商品選択 "
            For i As Integer = 1 To 4
                ' Clears the pink set during checking; the loop after the message turns pink only
                ' the enabled controls still at their default. Slot buttons keep their pink.
                VComb1(i - 1).BackColor = System.Drawing.Color.White
                VComb2(i - 1).BackColor = System.Drawing.Color.White
                VUpDown2(i - 1).BackColor = System.Drawing.Color.White
                VYou1 = Mid(VKub2, i, 1)
                If Val(VYou1) > 0 Then
                    ' Each nonzero digit equals its slot number, so the digit minus 1 indexes
                    ' slotLetters: "1030" gives Ａ and Ｃ.
                    VKub1 = Val(VYou1) - 1
                    VOut1 = VOut1 + slotLetters(VKub1) + " "
                End If
            Next
            VOut1 = VOut1 + "の設定を確認してください。" & vbCrLf & "ページ数や色、数量が選択されていない場合があります。"
            MsgBox(VOut1)

            For i As Integer = 1 To 4
                VYou1 = Mid(VKub2, i, 1)
                If Val(VYou1) > 0 Then
                    VKub1 = Val(VYou1) - 1
                    If VComb1(VKub1).Text = "アルバム選択" And VComb1(VKub1).Enabled = True Then
                        VComb1(VKub1).BackColor = System.Drawing.Color.LightPink
                    End If
                    If VComb2(VKub1).Text = "色選択" And VComb2(VKub1).Enabled = True Then
                        VComb2(VKub1).BackColor = System.Drawing.Color.LightPink
                    End If
                    If VUpDown2(VKub1).Value = 0 And VUpDown2(VKub1).Enabled = True Then
                        VUpDown2(VKub1).BackColor = System.Drawing.Color.LightPink
                    End If
                End If
            Next

            Button7.Enabled = True
            Exit Sub
        End If
        ' Genab indices follow the control numbers; these twelve states are saved before
        ' EnableChang1(False) and written back after EnableChang1(True).
        Genab(1) = ComboBox1.Enabled : Genab(3) = ComboBox3.Enabled : Genab(4) = ComboBox4.Enabled : Genab(6) = ComboBox6.Enabled
        Genab(7) = ComboBox7.Enabled : Genab(9) = ComboBox9.Enabled : Genab(10) = ComboBox10.Enabled : Genab(12) = ComboBox12.Enabled
        Genab(13) = NumericUpDown1.Enabled : Genab(14) = NumericUpDown2.Enabled : Genab(15) = NumericUpDown3.Enabled : Genab(16) = NumericUpDown4.Enabled
        EnableChang1(False)
        ' A fresh 25-element array, indices 0 to 24, is created before each upload.
        rireki1 = New String(24) {}
        For i1 As Integer = 0 To 3
            VButton2(i1).BackgroundImage = Nothing
        Next
        upload2(VSyori)


        ' This exit leaves Button3 disabled and neither saves settings nor reapplies the Genab
        ' states.
        If watashi1 = 1 Then
            EnableChang1(True)
            Ritx = False
            Button3.Enabled = False
            Button7.Enabled = True
            Exit Sub
        End If
        If RichTextBox1.Text <> "" Then
            Button8.Text = RichTextBox1.Text
            My.Settings.Clip2 = Button8.Text
        End If
        My.Settings.PSDOK = CheckBox1.Checked
        My.Settings.Save()

        EnableChang1(True)
        Button7.Enabled = True
        Button3.Enabled = True
        ' Because this comes after EnableChang1(True), these twelve controls end up as they were
        ' before the submit, whatever that call set.
        ComboBox1.Enabled = Genab(1) : ComboBox3.Enabled = Genab(3) : ComboBox4.Enabled = Genab(4) : ComboBox6.Enabled = Genab(6)
        ComboBox7.Enabled = Genab(7) : ComboBox9.Enabled = Genab(9) : ComboBox10.Enabled = Genab(10) : ComboBox12.Enabled = Genab(12)
        NumericUpDown1.Enabled = Genab(13) : NumericUpDown2.Enabled = Genab(14) : NumericUpDown3.Enabled = Genab(15) : NumericUpDown4.Enabled = Genab(16)
        ' Clear1 runs before the three button clicks that follow.
        Clear1()
        Button12.PerformClick()
        Button13.PerformClick()
        Button14.PerformClick()
    End Sub
End Class
