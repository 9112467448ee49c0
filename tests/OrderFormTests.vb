Imports System.Reflection
Imports MiroRel

''' <summary>Job 3, the album order (Form4), and job 4, the multi-album order (Form5).</summary>
Public Class OrderFormTests

    ''' <summary>The product table as the login leaves it.</summary>
    Private Shared Sub Products()
        ' Mirrors the table that Account serves. Fields 0 to 3 of each row go into ALITM1 column
        ' k, at the index given by the product number, so row "True,1,…" fills ALITM1(0..3, 1).
        ' Split keeps a trailing empty field, so c(3) is "" for the soft cover and no colour entry
        ' is made.
        For Each row In {"True,1,ハードカバー,赤／青", "True,2,ソフトカバー,", "False,3,非公開品,白"}
            Dim c = row.Split(","c)
            For k = 0 To 3
                ALITM1(k, CInt(c(1))) = c(k)
            Next
            If c(3) <> "" Then ALITMColor(c(2)) = c(3)
        Next
    End Sub

    ''' <summary>Drops files or a folder on a control, as the desktop does.</summary>
    Friend Shared Sub Drop(ByVal target As Control, ParamArray paths() As String)
        ' Wraps the paths in FileDrop data with no key state and position 0,0. OnDragDrop is
        ' invoked by reflection, so the control's DragDrop handlers run without a real drag.
        Dim data As New DataObject(DataFormats.FileDrop, paths)
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.All)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    Private Shared Function Open4() As Form4
        ' The table is filled before the form opens. ComboBox1 is then expected to list only the
        ' two visible products.
        Products()
        Ui.Form4.Show()
        Pump()
        Return Ui.Form4
    End Function

    Private Shared Function Fields(ByVal line As String) As String()
        ' A plain comma split. Line breaks in the remarks are stored as #crlf#, so they do not
        ' break a history line.
        Return line.Split(","c)
    End Function

    <Fact>
    Public Sub Form4RegisterAppendsTheHistoryLine()
        Fresh()
        ' The upper-case .JPG extension must be accepted along with .jpg.
        Dim imgs = Images("お客様A", "001.jpg", "002.JPG")
        OnUi(Sub()
                 Using a As New Answers(DialogResult.OK, DialogResult.OK)
                     Dim f4 = Open4()
                     Assert.Equal(2, f4.ComboBox1.Items.Count)
                     ' Dropping images on Button1 is expected to put their folder's name into the
                     ' customer name box.
                     Drop(f4.Button1, imgs)
                     Assert.Equal("お客様A", f4.TextBox1.Text)
                     f4.ComboBox1.SelectedItem = "ハードカバー"
                     ' A product with a colour list splits it at the full-width slash into
                     ' ComboBox3, and the next slot's product box becomes usable.
                     Assert.Equal({"赤", "青"}, f4.ComboBox3.Items.Cast(Of String).ToArray())
                     Assert.True(f4.ComboBox4.Enabled)
                     f4.ComboBox3.SelectedItem = "青"
                     f4.NumericUpDown1.Value = 2
                     f4.RichTextBox1.Text = "至急" & vbCrLf & "よろしく"
                     f4.Button3.PerformClick()
                     Assert.Contains("登録完了", a.All)
                     ' After registering, the image grid is emptied and Button8 shows the remarks
                     ' with their line break.
                     Assert.Equal(0, f4.DataGridView1.Rows.Count)
                     Assert.Equal("至急" & vbLf & "よろしく", f4.Button8.Text.Replace(vbCr, ""))
                 End Using
             End Sub)
        ' Exactly one history line of 31 fields. Fields 0 and 1 are the flag and status, and field
        ' 3 starts with the not-yet-fetched marker. Fields 4 to 13 are OP2, the customer, product,
        ' an empty field, colour and quantity, with "---" for unused slots. Field 22 holds the
        ' remarks with #crlf# for line breaks.
        Dim h = History()
        Assert.Single(h)
        Dim c = Fields(h(0))
        Assert.Equal(31, c.Length)
        Assert.Equal({"TRUE", "発注待機"}, c.Take(2).ToArray())
        Assert.StartsWith("未取得:", c(3))
        Assert.Equal({"OP2", "お客様A", "ハードカバー", "", "青", "2", "---", "---", "---", "---"}, c.Skip(4).Take(10).ToArray())
        Assert.Equal("至急#crlf#よろしく", c(22))
        ' Each image adds "*", its full path, "*", its file name, "*" and the customer name, in
        ' drop order. Two images give six starred parts, and fields 23 and 27 both carry this
        ' list.
        Dim imageField = "*" & imgs(0) & "*001.jpg*お客様A*" & imgs(1) & "*002.JPG*お客様A"
        Assert.Equal(imageField, c(23))
        Assert.Equal(imageField, c(27))
    End Sub

    <Fact>
    Public Sub Form4ChecksRefuseAMissingNameNoImagesAndUnsetSlots()
        Fresh()
        Dim imgs = Images("x", "a.jpg")
        OnUi(Sub()
                 Using a As New Answers()
                     Dim f4 = Open4()
                     ' The checks run in order: name, images, slots. Each refusal shows one
                     ' message and writes nothing.
                     f4.Button3.PerformClick()
                     Assert.Equal("お客様名を入力してください。", a.Texts.Last)
                     ' A click on the placeholder empties the box; registering then still asks for the name.
                     f4.TextBox1.Text = "※必ずご記入ください"
                     ' OnMouseDown is raised by reflection with one left click on the placeholder
                     ' text.
                     GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f4.TextBox1, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                     f4.Button3.PerformClick()
                     Assert.Equal("お客様名を入力してください。", a.Texts.Last)
                     f4.TextBox1.Text = "客"
                     f4.Button3.PerformClick()
                     Assert.Equal("画像ファイルを登録してください。", a.Texts.Last)
                     Drop(f4.DataGridView1, imgs)
                     f4.RichTextBox1.Text = "備考"
                     f4.ComboBox1.SelectedItem = "ソフトカバー"
                     ' Product A is left without colours. B gets a product with colours but none
                     ' picked, and D's quantity is set to 0, so the message must name exactly B
                     ' and D.
                     f4.ComboBox4.SelectedItem = "ハードカバー"
                     f4.ComboBox10.SelectedItem = "ソフトカバー"
                     f4.NumericUpDown4.Value = 0
                     f4.Button3.PerformClick()
                     Assert.Equal("商品選択 Ｂ Ｄ の設定を確認してください。", a.Texts.Last)
                     Assert.Equal(Color.LightPink, f4.ComboBox6.BackColor)
                     ' A slot with both a missing colour and a zero count is still named once.
                     f4.NumericUpDown2.Value = 0
                     f4.Button3.PerformClick()
                     Assert.Equal("商品選択 Ｂ Ｄ の設定を確認してください。", a.Texts.Last)
                 End Using
             End Sub)
        ' None of the refused attempts may write a history line.
        Assert.Empty(History())
    End Sub

    <Fact>
    Public Sub Form4FolderDropAddsOnlyImages()
        Fresh()
        ' The folder drop must reach the subfolder's .tif and take .psd, while the .txt is left
        ' out.
        Images("撮影フォルダ", "a.jpg", "b.txt", "c.psd")
        Images("撮影フォルダ/sub", "d.tif")
        OnUi(Sub()
                 Using a As New Answers()
                     Dim f4 = Open4()
                     Drop(f4.Button1, Path.Combine(Environment.CurrentDirectory, "撮影フォルダ"))
                     ' Names come from cell 2 and are sorted, so the check does not depend on the
                     ' order the files were found.
                     Dim names = f4.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).OrderBy(Function(n) n).ToArray()
                     Assert.Equal({"a.jpg", "c.psd", "d.tif"}, names)
                     Assert.Equal("撮影フォルダ", f4.TextBox1.Text)
                     Assert.Equal("コマ数：3", f4.Label10.Text)
                 End Using
             End Sub)
    End Sub

    Private Shared Function Open5() As Form5
        Products()
        Ui.Form5.Show()
        Pump()
        Return Ui.Form5
    End Function

    <Fact>
    Public Sub Form5RegisterTakesTheCounterAndKeepsEachSlotsImages()
        Fresh()
        ' Form5 uses an order counter served here, starting at 0. Registering leaves a local
        ' ordercount.csv.
        Put("Count/ordercount.csv", "0")
        ' The parent folder becomes the customer name, and the subfolders A and B become the slot
        ' tag in each slot's image list.
        Dim a1 = Images("客B/A", "1.jpg")
        Dim b1 = Images("客B/B", "2.jpg", "3.gif")
        OnUi(Sub()
                 Using a As New Answers(DialogResult.OK, DialogResult.OK, DialogResult.OK)
                     Dim f5 = Open5()
                     f5.ComboBox1.SelectedItem = "ハードカバー"
                     f5.ComboBox3.SelectedItem = "赤"
                     Assert.True(f5.ComboBox4.Enabled)
                     f5.ComboBox4.SelectedItem = "ソフトカバー"
                     ' Button101 takes slot A's drop and DataGridView21 slot B's. Label11 reads 2
                     ' after the second slot's two images.
                     Drop(f5.Button101, a1)
                     Drop(f5.DataGridView21, b1)
                     Assert.Equal("コマ数：2", f5.Label11.Text)
                     Assert.Equal("客B", f5.TextBox1.Text)
                     f5.RichTextBox1.Text = "メモ"
                     f5.Button3.PerformClick()
                     Assert.Contains("登録完了", a.All)
                 End Using
             End Sub)
        Assert.True(File.Exists(LocalPath("ordercount.csv")))
        Dim c = Fields(History().Single())
        ' Form5 writes OP3 where Form4 writes OP2. Slot B holds the soft cover with quantity 1,
        ' and slot C is "---".
        Assert.Equal({"OP3", "客B", "ハードカバー", "", "赤", "1", "ソフトカバー", "", "---", "1"}, c.Skip(4).Take(10).ToArray())
        ' Each slot has its own image field, 23 for A and 24 for B, tagged with its subfolder
        ' name. Fields 25 and 26 stay empty for the unused slots.
        Assert.Equal("*" & a1(0) & "*1.jpg*A", c(23))
        Assert.Equal("*" & b1(0) & "*2.jpg*B*" & b1(1) & "*3.gif*B", c(24))
        Assert.Equal({"", ""}, c.Skip(25).Take(2).ToArray())
    End Sub

    <Fact>
    Public Sub Form5RefusesImagesInASlotWithoutProduct()
        Fresh()
        Put("Count/ordercount.csv", "0")
        Dim imgs = Images("客C/x", "1.jpg")
        OnUi(Sub()
                 Using a As New Answers(DialogResult.OK)
                     Dim f5 = Open5()
                     f5.TextBox1.Text = "客C"
                     f5.RichTextBox1.Text = "メモ"
                     f5.ComboBox1.SelectedItem = "ソフトカバー"
                     ' Slot B gets images but no product, so registering is refused and ComboBox4
                     ' turns LightPink.
                     Drop(f5.Button201, imgs)
                     Drop(f5.Button101, imgs)
                     f5.Button3.PerformClick()
                     Assert.StartsWith("商品選択 Ｂ の設定を確認してください。", a.Texts.Last)
                     Assert.Equal(Color.LightPink, f5.ComboBox4.BackColor)
                     ' Slot A: album with colours, but no images, no colour and quantity 0.
                     f5.ComboBox1.SelectedItem = "ハードカバー"
                     ' Button6 is expected to empty slot A's images, as the comment above
                     ' requires.
                     f5.Button6.PerformClick()
                     f5.NumericUpDown1.Value = 0
                     f5.Button3.PerformClick()
                     Assert.StartsWith("商品選択 Ａ Ｂ の設定を確認してください。", a.Texts.Last)
                 End Using
             End Sub)
        Assert.Empty(History())
    End Sub

    <Fact>
    Public Sub Form5LowerRowTakesAOneColourProductAndACopiedEmptyAlbum()
        Fresh()
        Put("Count/ordercount.csv", "0")
        ' Adds a visible product 4 with a single colour. Picking it in slot B enables ComboBox6.
        ALITM1(0, 4) = "True" : ALITM1(2, 4) = "単色品" : ALITMColor("単色品") = "黒"
        Dim imgs = Images("客D/x", "1.jpg")
        OnUi(Sub()
                 Using a As New Answers(DialogResult.OK)
                     Dim f5 = Open5()
                     Drop(f5.Button201, imgs)
                     f5.ComboBox4.SelectedItem = "単色品"
                     Assert.True(f5.ComboBox6.Enabled)
                     ' What pressing the box does when row 1 has no album.
                     f5.ComboBox4.SelectedIndex = f5.ComboBox1.SelectedIndex
                     ' Copying the empty first row's index is expected to leave slot B showing the
                     ' album-choice placeholder.
                     Assert.Equal("アルバム選択", f5.ComboBox4.Text)
                     f5.RichTextBox1.Text = "メモ"
                     f5.Button3.PerformClick()
                     Assert.StartsWith("商品選択 Ｂ の設定を確認してください。", a.Texts.Last)
                 End Using
             End Sub)
        ' Slot B ends with images but no product, so nothing is written.
        Assert.Empty(History())
    End Sub
End Class
