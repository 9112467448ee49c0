Option Compare Text

Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the four photo rows of the order form into an order record. upload1 sends each grid's
    ''' image files, then image_info.csv, order_info.csv and END.txt, through uploadMain. It writes
    ''' every remote path into kenshou1. upkensho then downloads each of those paths again to check
    ''' it, and sets watashi1 to 1 on failure. upload2 sends nothing: it creates local folders under
    ''' C:/Zalrivik_Album/SL and stores each grid's file list in the history line. Both append one
    ''' Shift_JIS line to a per-login history CSV built from the shared rireki1 array, and the
    ''' remaining handlers reset rows, placeholders and highlight colours.
    ''' </summary>
    Private Sub upload2(ByVal operation As Integer)
        Dim now1 As Date = Now
        Dim orderId As String
        ' The ID is the date as yyyyMMdd plus OrderCount padded to four digits, so OrderCount 7
        ' gives the suffix _0007, and two calls on one day with the same OrderCount give the same
        ' ID.
        orderId = now1.ToString("yyyyMMdd_") & OrderCount.ToString("0000")
        Dim DataGridView() As DataGridView = {DataGridView1, DataGridView21, DataGridView31, DataGridView41}
        ' A grid with zero rows gets no folder and leaves its rireki1 slot, 21 to 24, empty.
        Dim max_koma() As Integer = {DataGridView1.Rows.Count, DataGridView21.Rows.Count, DataGridView31.Rows.Count, DataGridView41.Rows.Count}
        Dim kom() As Label = {Label10, Label11, Label12, Label13}
        Dim R4 As String
        Dim ImagePATH1 As String = ""
        Dim ImagePATH5 As String = "C:/Zalrivik_Album/SL/" & orderId
        Dim ImagePATH9 As String = ""
        Dim now2 As Date = Now
        Dim ImagehenP(3) As String
        Dim rirekih As String = ""
        ' ReDim without Preserve empties rireki1. Values from an earlier order cannot reach this
        ' line, and slots 5, 9, 13 and 17 stay empty unless their row has no album.
        ReDim rireki1(26)
        Dim i As Integer
        For i = 0 To 3
            If max_koma(i) > 0 Then
                ' Folders are numbered from 1, so grid index 0 gets the suffix _1.
                ImagePATH9 = ImagePATH5 & "_" & (i + 1).ToString
                If Not System.IO.Directory.Exists(ImagePATH9) Then
                    System.IO.Directory.CreateDirectory(ImagePATH9)
                End If
                Dim j As Integer
                For j = 0 To max_koma(i) - 1
                    ' The label shows the frame count so far, and DoEvents repaints it while the
                    ' loop runs.
                    kom(i).Text = "コマ数：" & (j + 1).ToString
                    Application.DoEvents()
                    ImagePATH1 = DataGridView(i)(3, j).Value
                    Dim FI As New FileInfo(ImagePATH1)
                    ' Each grid row appends *path*file name*column 4 value, so two rows give
                    ' "*p1*n1*v1*p2*n2*v2".
                    ImagehenP(i) = ImagehenP(i) & "*" & ImagePATH1
                    ImagehenP(i) = ImagehenP(i) + "*" + FI.Name + "*" + DataGridView(i)(4, j).Value
                Next
                rireki1(21 + i) = ImagehenP(i)
            End If
        Next
        ' Slot 0 takes a fresh timestamp, while slot 1 uses now2, read before the loop, in
        ' MMddHHmmss form.
        rireki1(0) = Now.ToString("yyyy/MM/dd HH:mm:ss")
        rireki1(1) = "未取得:" & now2.ToString("MMddHHmmss")
        rireki1(2) = "OP3"
        rireki1(3) = TextBox1.Text
        ' Row 1 fills slot 4 with the album, 6 with the colour and 7 with the quantity. A colour
        ' still at its placeholder is written as ---, and a row without an album writes --- into
        ' all four slots.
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
        ' Rows 2, 3 and 4 repeat the same pattern in slots 8 to 11, 12 to 15 and 16 to 19.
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
        ' Every line break in the memo becomes #crlf# so the memo stays inside one CSV line. CR LF
        ' pairs are replaced first, so each pair gives one marker, not two.
        R4 = RichTextBox1.Text.Replace(ControlChars.Cr & ControlChars.Lf, "#crlf#")
        R4 = R4.Replace(ControlChars.Cr, "#crlf#")
        R4 = R4.Replace(ControlChars.Lf, "#crlf#")
        R4 = R4.Replace(ControlChars.Cr + ControlChars.Lf, "#crlf#")
        rireki1(20) = R4
        ' The line starts with the two fields TRUE and 発注待機, followed by slots 0 to 24, so slots
        ' 25 and 26 are never written out.
        rirekih = "TRUE,発注待機"
        Dim riki1 As String = "C:/Zalrivik_Album/注文履歴_" & LoginID & "_" & LoginPW & ".csv"
        ' watashi1 is not changed in this method, so it holds whatever the last upload1 or
        ' upkensho run left.
        If watashi1 = 1 Then rireki1(1) = "注文エラー" : Button101.Text = "注文エラー" : MsgBox("注文エラー")
        Dim j1 As Integer
        For j1 = 0 To 24
            rirekih = rirekih & "," & rireki1(j1)
        Next
        ' Append mode adds one line per call to the history file named from LoginID and LoginPW,
        ' and creates the file if it does not exist.
        Dim writer As StreamWriter = New StreamWriter(riki1, True, System.Text.Encoding.GetEncoding("Shift_JIS"))
        writer.WriteLine(rirekih)
        writer.Close()
        ' operation 1 sets Fwatashi and opens Dialog2 modally; any other value just shows a
        ' completion message.
        If operation = 1 Then
            Fwatashi = 1
            Dialog2.ShowDialog()
        Else
            MsgBox("登録完了")
        End If
    End Sub

    Private Sub upload1()
        Dim now1 As Date = Now
        Dim orderId As String
        orderId = now1.ToString("yyyyMMdd_") & OrderCount.ToString("0000")
        Dim DataGridView() As DataGridView = {DataGridView1, DataGridView21, DataGridView31, DataGridView41}
        Dim max_koma() As Integer = {DataGridView1.Rows.Count, DataGridView21.Rows.Count, DataGridView31.Rows.Count, DataGridView41.Rows.Count}
        Dim kom() As Label = {Label10, Label11, Label12, Label13}
        Dim R2, R3, R4 As String
        Dim Button() As Button = {Button101, Button201, Button301, Button401}
        Dim ID_PW As String = LoginID & "_" & LoginPW
        ' Images go under serverftp2 plus order/ and the login folder, while the three info files
        ' below go directly under serverftp2 plus the login folder.
        Dim member_dir2 As String = serverftp2 & "order/" & ID_PW
        Dim ImagePATH As String = ""
        Dim ImagePATH1 As String = ""
        Dim imageInfo As String = ""
        ' kenshou1 is overwritten and receives one remote path per line for every uploaded file.
        ' This Using block must close before upkensho reads the file.
        Using sw1 As StreamWriter = New StreamWriter(kenshou1, False, Encoding.GetEncoding("Shift_JIS"))
        Dim i As Integer
        For i = 0 To 3
            If max_koma(i) > 0 Then
                Button(i).Text = "画像アップロード中"
                Dim j As Integer
                For j = 0 To max_koma(i) - 1
                    kom(i).Text = "コマ数：" & (j + 1).ToString
                    Application.DoEvents()
                    ImagePATH1 = DataGridView(i)(3, j).Value
                    Dim FI As New FileInfo(ImagePATH1)
                    R2 = FI.Extension
                    ' Remote names use zero-based indexes, e.g. the second image of grid index 1
                    ' with extension .jpg becomes the order ID plus _1-1.jpg.
                    ImagePATH = member_dir2 & "/" & orderId & "_" & i.ToString & "-" & j.ToString & R2
                    Call uploadMain(ImagePATH1, ImagePATH)
                    sw1.WriteLine(ImagePATH)
                    ' Each image adds one CRLF-ended line to image_info, pairing its i-j name with
                    ' column 2 of its grid row.
                    imageInfo = imageInfo + i.ToString + "-" + j.ToString + R2 + "," + DataGridView(i)(2, j).Value + vbCrLf
                Next
                Button(i).Text = "アップロード終了"
            End If
        Next
        Dim ImagePATH3 As String = "C:/Zalrivik_Album/image_info.csv"
        ' image_info.csv is rewritten on every order, so only this order's lines are uploaded.
        Dim sw As StreamWriter = New StreamWriter(ImagePATH3, False, Encoding.GetEncoding("Shift_JIS"))
        sw.Write(imageInfo)
        sw.Close()
        ImagePATH1 = serverftp2 & ID_PW & "/" & OrderCount.ToString("0000") & "_image_info.csv"
        Call uploadMain(ImagePATH3, ImagePATH1)
        sw1.WriteLine(ImagePATH1)
        R3 = RichTextBox1.Text
        R4 = ""
        R3 = R3.Replace(ControlChars.Cr & ControlChars.Lf, "#crlf#")
        R3 = R3.Replace(ControlChars.Cr, "#crlf#")
        R3 = R3.Replace(ControlChars.Lf, "#crlf#")
        R3 = R3.Replace(ControlChars.Cr + ControlChars.Lf, "#crlf#")

        ImagePATH1 = serverftp2 & ID_PW & "/" & OrderCount.ToString("0000") & "_order_info.csv"
        ImagePATH3 = "C:/Zalrivik_Album/order_info.csv"
        ' order_info.csv holds OP3, TextBox1's text and the memo with #crlf# markers. After those
        ' comes one album,colour,quantity line per row that has an album; a row without an album
        ' adds nothing, and a missing colour selection becomes ---.
        Using sw2 As StreamWriter = New StreamWriter(ImagePATH3, False, Encoding.GetEncoding("Shift_JIS"))
        sw2.WriteLine("OP3")
        sw2.WriteLine(TextBox1.Text)
        sw2.WriteLine(R3)
        If ComboBox1.Text <> "アルバム選択" Then
            R4 = ComboBox1.SelectedItem.ToString & "," & If(ComboBox3.SelectedItem, "---").ToString & "," & NumericUpDown1.Value.ToString
            sw2.WriteLine(R4)
        End If
        If ComboBox4.Text <> "アルバム選択" Then
            R4 = ComboBox4.SelectedItem.ToString & "," & If(ComboBox6.SelectedItem, "---").ToString & "," & NumericUpDown2.Value.ToString
            sw2.WriteLine(R4)
        End If
        If ComboBox7.Text <> "アルバム選択" Then
            R4 = ComboBox7.SelectedItem.ToString & "," & If(ComboBox9.SelectedItem, "---").ToString & "," & NumericUpDown3.Value.ToString
            sw2.WriteLine(R4)
        End If
        If ComboBox10.Text <> "アルバム選択" Then
            R4 = ComboBox10.SelectedItem.ToString & "," & If(ComboBox12.SelectedItem, "---").ToString & "," & NumericUpDown4.Value.ToString
            sw2.WriteLine(R4)
        End If
        End Using
        ' The upload runs after sw2's Using block has closed, so the file is complete when it is
        ' sent.
        Call uploadMain(ImagePATH3, ImagePATH1)
        sw1.WriteLine(ImagePATH1)
        ' END.txt is uploaded after every image and info file, and its local copy is not written
        ' in this method.
        ImagePATH1 = serverftp2 & ID_PW & "/" & OrderCount.ToString("0000") & "_END.txt"
        ImagePATH3 = "C:/Zalrivik_Album/END.txt"
        Call uploadMain(ImagePATH3, ImagePATH1)
        sw1.WriteLine(ImagePATH1)
        End Using
        ' watashi1 is cleared before the check, so only a failure in this run sets it.
        watashi1 = 0
        ' kenshou1 is complete at this point because sw1 has been closed.
        Call upkensho()

        ' rireki1 is reused without ReDim. Slots 0 and 2 to 20 are rewritten, and slot 1 changes
        ' only when watashi1 is 1.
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
        ' Line breaks become spaces here instead of #crlf#, e.g. "a" CR LF "b" gives "a b".
        R3 = RichTextBox1.Text
        R3 = R3.Replace(ControlChars.Cr & ControlChars.Lf, " ")
        R3 = R3.Replace(ControlChars.Cr, " ")
        R3 = R3.Replace(ControlChars.Lf, " ")
        R3 = R3.Replace(ControlChars.Cr + ControlChars.Lf, " ")
        rireki1(20) = R3
        ' This line starts with 発注 and holds slots 0 to 20 only, so the image lists in slots 21 to
        ' 24 never appear in it.
        Dim rirekih As String = "発注"
        Dim riki1 As String = "C:/Zalrivik_Album/注文履歴_" & LoginID & "_" & LoginPW & ".csv"

        If watashi1 = 1 Then rireki1(1) = "注文エラー" : Button101.Text = "注文エラー" : MsgBox("注文エラー")
        Dim j1 As Integer
        For j1 = 0 To 20
            rirekih = rirekih & "," & rireki1(j1)
        Next
        Dim writer As StreamWriter = New StreamWriter(riki1, True, System.Text.Encoding.GetEncoding("Shift_JIS"))
        writer.WriteLine(rirekih)
        writer.Close()
        Fwatashi = 1
        Dialog2.ShowDialog()

    End Sub
    ''' <summary>
    ''' Checks every path listed in kenshou1 by downloading it into kenshou2 with serverftp3 and
    ''' serverftp4 as user name and password. Each download overwrites the previous one.
    ''' </summary>
    Private Sub upkensho()
        Dim i As Integer = 0
        Dim parser As New TextFieldParser(kenshou1, Encoding.GetEncoding("Shift_JIS"))
        parser.TextFieldType = FieldType.Delimited
        parser.SetDelimiters(",")
        Dim fields As String()
        Do While Not parser.EndOfData
            fields = parser.ReadFields()
            i = 0
            ' Each path gets up to 11 attempts: i counts failures, retries continue while i is 1
            ' to 10, and the 11th failure gives up.
            While True
                Try
                    ' The download runs with no UI, a 10000 ms timeout and overwrite turned on.
                    My.Computer.Network.DownloadFile(fields(0), kenshou2, serverftp3, serverftp4, False, 10000, True)
                Catch ex As Exception
                    i = i + 1
                    If i < 11 Then
                        Continue While
                    Else
                        MessageBox.Show("アップロード不良", "結果報告。")
                        watashi1 = 1
                        ' Exit Do skips the remaining paths after the first one that keeps
                        ' failing, and the parser is still disposed below.
                        Exit Do
                    End If
                End Try
                ' This line is reached only after a successful download, which moves on to the
                ' next line of kenshou1.
                Exit While
            End While
        Loop
        parser.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TextBox1.Text = "※必ずご記入ください"
        Dim a As Integer
        ' The array holds three entries per row, and only the first and third of each group are
        ' used: a = 1 touches index 3 (ComboBox4) and index 5 (ComboBox6).
        Dim comb() As ComboBox = {ComboBox1, ComboBox1, ComboBox3, ComboBox4, ComboBox4, ComboBox6, ComboBox7, ComboBox7, ComboBox9, ComboBox10, ComboBox10, ComboBox12}
        For a = 0 To 3
            comb(a * 3).Text = "アルバム選択"
            comb(a * 3 + 2).Text = "色選択"
            comb(a * 3).BackColor = Color.White
            comb(a * 3 + 2).BackColor = Color.White
        Next
        Clear1()
    End Sub
    Private Sub Clear1()
        EnableChang1(True)
        ' EnableC runs while the grids still hold their rows, before the four clear buttons below
        ' empty them.
        EnableC()
        ComboBox1.Enabled = True
        NumericUpDown1.Enabled = True
        NumericUpDown1.Value = 1
        RichTextBox1.Text = ""
        RichTextBox1.BackColor = Color.White
        ' Each click empties one grid, removes its preview image and resets its count label.
        Button6.PerformClick()
        Button12.PerformClick()
        Button13.PerformClick()
        Button14.PerformClick()
        Button3.Enabled = True
    End Sub
    ''' <summary>
    ''' The Quit menu item resets the form through Button2 before closing it.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 終了QToolStripMenuItem.Click
        Button2.PerformClick()
        Me.Close()
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Copies the button's own caption into the memo.
        RichTextBox1.Text = Button8.Text
    End Sub

    ''' <summary>
    ''' Clears grid 1, the preview image on Button101 and Label10. Button12 to Button14 do the same
    ''' for grids 2 to 4 and their buttons and labels.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        With DataGridView1
            .Rows.Clear()
        End With
        Button101.BackgroundImage = Nothing
        Label10.Text = "コマ数：0"
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        With DataGridView21
            .Rows.Clear()
        End With
        Button201.BackgroundImage = Nothing
        Label11.Text = "コマ数：0"
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        With DataGridView31
            .Rows.Clear()
        End With
        Button301.BackgroundImage = Nothing
        Label12.Text = "コマ数：0"
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        With DataGridView41
            .Rows.Clear()
        End With
        Button401.BackgroundImage = Nothing
        Label13.Text = "コマ数：0"
    End Sub
    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
        ' An empty memo keeps whatever background colour it already has.
        If RichTextBox1.Text <> "" Then RichTextBox1.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Rebuilds a row's colour list when its album changes. The ALITMColor entry is split on
    ''' full-width or ASCII slashes, and row 1's quantity is forced to 1 once it has an album.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox10.SelectedIndexChanged
        Dim g As Integer = 0
        If sender.Equals(ComboBox1) Then
            g = 0
        End If

        If sender.Equals(ComboBox4) Then
            g = 1
        End If

        If sender.Equals(ComboBox7) Then
            g = 2
        End If

        If sender.Equals(ComboBox10) Then
            g = 3
        End If

        Dim albumBoxes() As ComboBox = {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        Dim colorBoxes() As ComboBox = {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        Dim KOMA() As NumericUpDown = {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4}
        colorBoxes(g).Items.Clear()
        If albumBoxes(g).Text = "" Then albumBoxes(g).Text = "アルバム選択"
        If albumBoxes(g).Text <> "アルバム選択" Then
            Dim Ain As String = albumBoxes(g).SelectedItem.ToString
            Dim colorList As String = ""
            If ALITMColor.ContainsKey(Ain) Then
                colorList = ALITMColor(Ain)
                If colorList <> "" Then
                    colorList = colorList.Replace("／", "/")
                    Dim values As String() = colorList.Split("/"c)
                    Dim k As Integer
                    For k = 0 To values.Length - 1
                        colorBoxes(g).Items.Add(values(k))
                    Next
                End If
            End If
            colorBoxes(g).Text = "色選択"
            ' Only row 1 is set here. Rows 2 to 4 get a quantity of 1 from EnableC when theirs is
            ' still 0.
            If g = 0 Then KOMA(g).Value = 1
        Else
            colorBoxes(g).Text = "色選択"
        End If
        Call EnableC()
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox12.SelectedIndexChanged
        Dim g As Integer = 0
        If sender.Equals(ComboBox3) Then
            g = 0
        End If
        If sender.Equals(ComboBox6) Then
            g = 1
        End If
        If sender.Equals(ComboBox9) Then
            g = 2
        End If
        If sender.Equals(ComboBox12) Then
            g = 3
        End If
        Dim colorBoxes() As ComboBox = {ComboBox3, ComboBox6, ComboBox9, ComboBox12}
        Dim albumBoxes() As ComboBox = {ComboBox1, ComboBox4, ComboBox7, ComboBox10}
        ' A colour choice removes the highlight from the colour box, but only when its row has an
        ' album.
        If albumBoxes(g).Text <> "アルバム選択" Then colorBoxes(g).BackColor = Color.White
        If albumBoxes(g).Text = "" Then albumBoxes(g).SelectedItem = "アルバム選択"
    End Sub
    ''' <summary>
    ''' Sets OPE2 to 3 and Fwatashi to 0, and hides Label4, which Button1's MouseDown showed.
    ''' DoEvents repaints before this form is minimised and Dialog2 is shown modally above other
    ''' windows.
    ''' </summary>
    Private Sub 設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Button1.Click
        OPE2 = 3
        Fwatashi = 0
        Button1.Text = "お待ちください"
        Label4.Visible = False
        Application.DoEvents()
        Me.WindowState = FormWindowState.Minimized
        Dialog2.TopMost = True
        Dialog2.TopLevel = True
        Dialog2.ShowDialog()
    End Sub
    Private Sub TextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseDown
        ' Only the placeholder is cleared on press; any other text is left for editing.
        If TextBox1.Text = "※必ずご記入ください" Then
            TextBox1.Text = ""
            Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Enables or disables TextBox1, Button6, Button8, the memo, grid 1 and Panel2 together.
    ''' </summary>
    Private Sub EnableChang1(boo As Boolean)
        TextBox1.Enabled = boo
        Button6.Enabled = boo
        Button8.Enabled = boo
        RichTextBox1.Enabled = boo
        DataGridView1.Enabled = boo
        Panel2.Enabled = boo
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' The highlight is removed as soon as the text differs from the placeholder.
        If TextBox1.Text <> "※必ずご記入ください" Then TextBox1.BackColor = Color.White
    End Sub
End Class
