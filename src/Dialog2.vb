Option Compare Text
Imports System.IO

Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These column fields are typed as grid text columns; sakuhyo sorts DataGridView1 on Column2
    ''' and adds 27 values per row, and koshin reads cells 0 through 26, so the grid's column count
    ''' must stay at 27.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' Writes every grid row back to the order-history CSV in Shift_JIS, one comma-joined line per
    ''' row, after first copying any non-empty existing file to the backup path. A write counts as
    ''' done only when the rewritten file has nonzero length; otherwise it retries, and after five
    ''' empty results the user can retry or give up.
    ''' </summary>
    Private Sub koshin()

        ' Rows.Count minus one is the last row index, so an empty grid gives -1 and returns before
        ' the file is touched, leaving the saved history as it was.
        Dim max1 As Integer = DataGridView1.Rows.Count
        max1 -= 1
        If max1 < 0 Then Exit Sub
        ' sakuhyo reads the same path built from LoginID and LoginPW, so both must build it the
        ' same way.
        Dim pas1 As String = "C:/Zalrivik_Album/注文履歴_" & LoginID & "_" & LoginPW & ".csv"
        Dim backup1 As String = "C:/Zalrivik_Album/注文履歴_backup_" & LoginID & "_" & LoginPW & ".csv"
        Dim sw1 As StreamWriter
        Dim hozon1 As String = ""
        Dim myFileInfo As FileInfo
        Dim cnt1 As Integer = 0
        Dim i As Integer
        Dim i1 As Integer
        If File.Exists(pas1) Then
            myFileInfo = New FileInfo(pas1)

            ' Only a non-empty file is copied, so an earlier failed empty write never overwrites a
            ' good backup.
            If myFileInfo.Length > 0 Then
                File.Copy(pas1, backup1, True)
            End If
        End If
        Do

            ' Append is False, so each attempt rewrites the whole file from the grid.
            sw1 = New StreamWriter(pas1, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
            For i = 0 To max1

                ' Cell 0 comes first and cells 1 through 26 follow it, giving 27 fields in the
                ' layout that sakuhyo reads back.
                hozon1 = DataGridView1(0, i).Value.ToString
                For i1 = 1 To 26
                    hozon1 = hozon1 + "," + DataGridView1(i1, i).Value

                Next
                sw1.WriteLine(hozon1)
            Next
            sw1.Close()

            ' The file length after Close is the only success test; any nonzero length ends the
            ' loop.
            myFileInfo = New FileInfo(pas1)

            If myFileInfo.Length > 0 Then
                Exit Do

            Else
                ' Example: five empty results in a row bring up the dialog; Retry resets cnt1 to
                ' 0, which allows five more attempts before it asks again.
                cnt1 += 1
                If cnt1 >= 5 Then
                    If MessageBox.Show("履歴データを保存できません。", "保存不能エラー", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = DialogResult.Retry Then
                        cnt1 = 0
                    Else
                        Try
                            ' On Cancel, the backup is restored only if it exists and is
                            ' non-empty, and Exit Sub then skips LogUP; if there is no usable
                            ' backup, Exit Do still reaches LogUP.
                            If File.Exists(backup1) Then
                                myFileInfo = New FileInfo(backup1)

                                If myFileInfo.Length > 0 Then
                                    File.Copy(backup1, pas1, True)

                                    MsgBox("バックアップへ復元しました。")
                                    Exit Sub
                                End If
                            End If
                        Catch ex As Exception
                            MsgBox("バックアップから復元できませんでした。")
                            Exit Sub
                        End Try
                        Exit Do
                    End If
                End If

            End If

        Loop
        ' Reached after a successful write, or after Cancel when no restore took place.
        LogUP()

    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Dialog2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub
    ''' <summary>
    ''' Shows Form10 while loading, restores the row limit, and clicks Button4. It then downloads an
    ''' on/off flag file and reads its first line. If the line is ON, the editing controls stay
    ''' disabled. Otherwise the form writes ON, uploads it, and enables the controls. Last, it
    ''' relabels buttons on other forms and starts Timer1.
    ''' </summary>
    Private Sub Dialog2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form10.Show()
        MenuStrip1.Enabled = True

        Label4.Visible = True

        ' sakuhyo uses NumericUpDown1.Value to cap the rows it shows, so the value must be
        ' restored before sakuhyo runs below.
        NumericUpDown1.Value = My.Settings.D2Num1
        Application.DoEvents()
        Button4.PerformClick()

        Dim Dflag As Boolean
        Dim pas1 As String = "C:/Zalrivik_Album/log/onoff_" & LoginID & "_" & LoginPW & ".csv"
        Dim Fpass1 As String = serverftp2 & "log/onoff_" & LoginID & "_" & LoginPW & ".csv"
        Dim sw1 As StreamWriter
        Dim er2 As StreamReader
        Dim hozon1 As String = ""
        Dim cnt1 As Integer

        Dflag = False
        ' downloadMain and uploadMain report through the shared Fwatashi; it is reset to 0 before
        ' each call, and the code treats 1 as a failed transfer.
        Fwatashi = 0

        downloadMain(Fpass1, pas1)

        ' This disable is not final: if the local flag reads other than ON, the upload loop below
        ' calls Enabler(True).
        If Fwatashi = 1 Then
            Dflag = False
            Enabler(Dflag)

        End If


        ' Only the first line matters. A missing file counts as OFF, and an empty file gives
        ' Nothing, which does not equal ON. Under Option Compare Text, "on" also matches.
        If File.Exists(pas1) Then

            er2 = New StreamReader(pas1, System.Text.Encoding.GetEncoding("Shift_JIS"))

            hozon1 = er2.ReadLine()

            er2.Close()
        Else
            hozon1 = "OFF"

        End If
        If hozon1 = "ON" Then
            Dflag = False
            Enabler(Dflag)

        Else
            Dflag = True
        End If

        Button1.Visible = True

        ' sakuhyo rebuilds the grid whatever the flag says, and through koshin it also rewrites
        ' the local history file.
        sakuhyo()
        If Not Dflag Then


        Else
            ' Writing ON and uploading it means the next load that downloads this flag sees ON and
            ' keeps editing disabled.
            hozon1 = "ON"
            sw1 = New StreamWriter(pas1, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
            sw1.WriteLine(hozon1)
            sw1.Close()

            cnt1 = 0
            ' Example: uploads that fail with cnt1 from 0 to 10 each sleep 10 ms and count up, and
            ' a failure at cnt1 = 11 gives up, so there are 12 uploads at most. The sleep blocks
            ' the UI thread, and Enabler(True) runs between tries, but giving up disables the
            ' controls.
            Do
                Fwatashi = 0

                uploadMain(pas1, Fpass1)

                Enabler(Dflag)
                If Fwatashi = 1 Then
                    If cnt1 < 11 Then
                        System.Threading.Thread.Sleep(10)
                        cnt1 += 1
                    Else
                        RichTextBox1.AppendText(vbCrLf & "サーバーの解放が出来ませんでした。 Dialog2_Load" & Now.ToString("MM/dd HH:mm:ss"))
                        RichTextBox1.ScrollToCaret()
                        MsgBox("サーバーの解放が出来ませんでした。サポート窓口へご連絡ください。")
                        Enabler(False)
                        Exit Do
                    End If
                Else
                    Exit Do

                End If

            Loop

        End If

        ' TimerNow1 is set here and again in timer_enable, which also sets the menu text to ON
        ' because Timer1 was just enabled.
        Form3.Button7.Text = "発注画面へ"
        Form4.Button7.Text = "発注画面へ"
        Form5.Button1.Text = "発注画面へ"
        TimerNow1 = Now
        Timer1.Enabled = True
        timer_enable()
        TopMost = False
        Label4.Visible = False

        Button3.Enabled = True
        Form10.Close()
    End Sub
    ''' <summary>
    ''' True enables the four editing controls and hides Label3; False disables them and shows
    ''' Label3.
    ''' </summary>
    Private Sub Enabler(ByVal boo As Boolean)
        Button1.Enabled = boo
        Button4.Enabled = boo
        Button2.Enabled = boo
        DataGridView1.Enabled = boo

        Label3.Visible = Not boo
    End Sub
    ''' <summary>
    ''' The menu text follows Timer1's current state, so callers must set Timer1 before calling;
    ''' TimerNow1 is also reset as the new reference time.
    ''' </summary>
    Private Sub timer_enable()
        If Timer1.Enabled = False Then
            自動更新ToolStripMenuItem.Text = "自動更新：OFF"
        Else
            自動更新ToolStripMenuItem.Text = "自動更新：ON"
        End If
        TimerNow1 = Now
    End Sub
    ''' <summary>
    ''' Loads the history CSV into the grid and falls back once to the backup if the main file is
    ''' empty. It sorts the rows, keeps at most HozonlistK of them, shows at most NumericUpDown1 of
    ''' them, and records their column-3 values in Deleteyo. It then downloads the status log into
    ''' Chumonjoukyo and calls irotuke, and koshin saves the trimmed grid. A missing file ends the
    ''' method before koshin.
    ''' </summary>
    Private Sub sakuhyo()
        Dim flag2 As Boolean
        Dim keepLimit As Integer = My.Settings.HozonlistK
        Dim checkmod As DataGridView = DataGridView1
        checkmod.Rows.Clear()
        Dim drt() As String
        Dim etype1 As Integer
        Dim pass1 As String = "C:/Zalrivik_Album/注文履歴_" & LoginID & "_" & LoginPW & ".csv"
        Dim Fpass1, Mpass1 As String
        Dim myFileInfo As FileInfo
        Dim c As Integer

        Dim keptRows(,) As String
        Dim rowIndex As Integer
        Dim columnIndex As Integer
        Dim keptIndex As Integer
        etype1 = 0
        c = 0
        flag2 = False
        Fpass1 = ""
        Do

            If File.Exists(pass1) Then
                myFileInfo = New FileInfo(pass1)

                If myFileInfo.Length > 0 Then
                    Dim parser As New FileIO.TextFieldParser(pass1, System.Text.Encoding.GetEncoding("Shift_JIS"))

                    parser.TextFieldType = FileIO.FieldType.Delimited
                    parser.SetDelimiters(",")

                    While parser.EndOfData = False
                        drt = parser.ReadFields()
                        ' Records with an empty third field are skipped and not counted. Records
                        ' with more than 25 fields supply columns 23 to 26, and shorter ones fill
                        ' those columns with empty strings.
                        If drt(2) <> "" Then
                            If drt.Length > 25 Then
                                ' Val returns 0 for an empty or non-numeric field, which shows as
                                ' 未取得. Other values are padded to four digits, for example "42"
                                ' becomes "0042", while "12345" stays five digits.
                                If Val(drt(3)) = 0 Then
                                    checkmod.Rows.Add(CBool(drt(0)), drt(1), drt(2), "未取得", drt(4), drt(5), drt(6), drt(7), drt(8), drt(9), drt(10), drt(11), drt(12), drt(13), drt(14), drt(15), drt(16), drt(17), drt(18), drt(19), drt(20), drt(21), drt(22), drt(23), drt(24), drt(25), drt(26))

                                Else
                                    checkmod.Rows.Add(CBool(drt(0)), drt(1), drt(2), Val(drt(3)).ToString("0000"), drt(4), drt(5), drt(6), drt(7), drt(8), drt(9), drt(10), drt(11), drt(12), drt(13), drt(14), drt(15), drt(16), drt(17), drt(18), drt(19), drt(20), drt(21), drt(22), drt(23), drt(24), drt(25), drt(26))

                                End If
                            Else
                                If Val(drt(3)) = 0 Then
                                    checkmod.Rows.Add(CBool(drt(0)), drt(1), drt(2), "未取得", drt(4), drt(5), drt(6), drt(7), drt(8), drt(9), drt(10), drt(11), drt(12), drt(13), drt(14), drt(15), drt(16), drt(17), drt(18), drt(19), drt(20), drt(21), drt(22), "", "", "", "")

                                Else
                                    checkmod.Rows.Add(CBool(drt(0)), drt(1), drt(2), Val(drt(3)).ToString("0000"), drt(4), drt(5), drt(6), drt(7), drt(8), drt(9), drt(10), drt(11), drt(12), drt(13), drt(14), drt(15), drt(16), drt(17), drt(18), drt(19), drt(20), drt(21), drt(22), "", "", "", "")

                                End If
                            End If


                            c += 1

                        End If


                    End While

                    parser.Dispose()

                    ' The cells hold strings, so the descending order is a text comparison.
                    checkmod.Sort(Column2, System.ComponentModel.ListSortDirection.Descending)
                    ' The array is 27 columns by c rows. When c is 0 the upper bound is -1, which
                    ' gives an empty array, and the loops below add nothing.
                    ReDim keptRows(26, c - 1)

                    etype1 = c
                    c = 0
                    ' Example: with 40 rows read and keepLimit 30, the first 30 sorted rows are
                    ' copied; with keepLimit 50, all 40 are copied.
                    For rowIndex = 0 To keepLimit - 1
                        If rowIndex < etype1 Then
                            keptRows(0, rowIndex) = CBool(checkmod.Item(0, rowIndex).Value)
                            For columnIndex = 1 To UBound(keptRows, 1)
                                keptRows(columnIndex, rowIndex) = checkmod.Item(columnIndex, rowIndex).Value

                            Next
                            c += 1
                        End If

                    Next
                    ' The grid is refilled with up to NumericUpDown1 rows. Because koshin later
                    ' writes the grid, rows beyond that limit are also dropped from the file; for
                    ' example, 30 kept rows with a limit of 20 saves 20.
                    checkmod.Rows.Clear()
                    For keptIndex = 0 To c - 1
                        If keptIndex < NumericUpDown1.Value Then

                            ' A key that is already present is not added again, so repeated
                            ' column-3 values such as 未取得 appear only once.
                            If Deleteyo.ContainsKey(keptRows(3, keptIndex)) = False Then
                                Deleteyo.Add(keptRows(3, keptIndex), LoginID & "_" & LoginPW)
                            End If
                            checkmod.Rows.Add(CBool(keptRows(0, keptIndex)), keptRows(1, keptIndex), keptRows(2, keptIndex), keptRows(3, keptIndex), keptRows(4, keptIndex), keptRows(5, keptIndex), keptRows(6, keptIndex), keptRows(7, keptIndex), keptRows(8, keptIndex), keptRows(9, keptIndex), keptRows(10, keptIndex), keptRows(11, keptIndex), keptRows(12, keptIndex), keptRows(13, keptIndex), keptRows(14, keptIndex), keptRows(15, keptIndex), keptRows(16, keptIndex), keptRows(17, keptIndex), keptRows(18, keptIndex), keptRows(19, keptIndex), keptRows(20, keptIndex), keptRows(21, keptIndex), keptRows(22, keptIndex), keptRows(23, keptIndex), keptRows(24, keptIndex), keptRows(25, keptIndex), keptRows(26, keptIndex))
                        End If
                    Next

                    ' flag2 is True only when the rows came from the backup file.
                    If flag2 Then
                        MsgBox("履歴データ不良につき前回のバックアップを表示しました。")
                    End If
                    Exit Do

                Else
                    ' An empty main file switches to the backup for one more pass; an empty backup
                    ' leaves the grid empty and continues to the status download.
                    If flag2 = False Then
                        pass1 = "C:/Zalrivik_Album/注文履歴_backup_" & LoginID & "_" & LoginPW & ".csv"
                        flag2 = True
                    Else
                        MsgBox("履歴データ不良")
                        Exit Do
                    End If
                End If

            Else
                Exit Sub
            End If


        Loop


        ' Chumonjoukyo is cleared before the download, so a failed download leaves it empty, and
        ' any older local copy is not parsed.
        Fpass1 = serverftp2 & "log/log2_" & LoginID & "_" & LoginPW & ".csv"
        Mpass1 = "C:/Zalrivik_Album/注文履歴_L_" & LoginID & "_" & LoginPW & ".csv"

        Chumonjoukyo.Clear()

        Fwatashi = 0

        downloadMain(Fpass1, Mpass1)


        If Fwatashi = 0 Then
            If File.Exists(Mpass1) Then

                Dim parser As New FileIO.TextFieldParser(Mpass1, System.Text.Encoding.GetEncoding("Shift_JIS"))

                parser.TextFieldType = FileIO.FieldType.Delimited
                parser.SetDelimiters(",")

                While parser.EndOfData = False
                    drt = parser.ReadFields()
                    ' The key is field 0 converted with Val to an integer, and the first record
                    ' for a key wins.
                    If Chumonjoukyo.ContainsKey(CInt(Val(drt(0)))) = False Then
                        Chumonjoukyo.Add(CInt(Val(drt(0))), drt(1))
                    End If

                End While

                parser.Dispose()

                ' irotuke runs only after Chumonjoukyo has been filled from a successful download.
                irotuke()
            End If

        End If
        ' Runs whenever the load loop ends, so the sorted and trimmed grid replaces the file; an
        ' empty grid makes koshin return without writing.
        koshin()
    End Sub

End Class
