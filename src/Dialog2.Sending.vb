Option Compare Text

Imports System.IO
Imports System.Text

Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole order send in three passes over DataGridView1. The first counts eligible
    ''' rows, the second reserves an order number for each, and the third uploads each order's
    ''' images and info file. A row is eligible when its column 0 checkbox is True and its column 1
    ''' status is 発注待機, 再注文 or 送信中. The auto-refresh timer is stopped first so a Tick cannot run the
    ''' refresh while Application.DoEvents is pumping messages during the send.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim a As String
        Dim ii As Integer
        Timer1.Enabled = False
        timer_enable()
        CancelBoo = False
        Button7.Visible = False
        EnableChang()
        ' ii is the last row index, so each loop below runs 0 To ii. On an empty grid ii is -1 and
        ' no loop body runs.
        ii = DataGridView1.Rows.Count - 1

        Dim pcount As Integer = 0
        Dim folderPath As String = "C:/Zalrivik_Album/SL"


        ' The SL folder is emptied on every run by deleting and recreating it, so order-number
        ' files and the order list left from an earlier run cannot be mistaken for new ones.
        If Directory.Exists(folderPath) = False Then
            Directory.CreateDirectory(folderPath)
        Else
            Directory.Delete(folderPath, True)
            Directory.CreateDirectory(folderPath)
        End If

        Dim i, bcount As Integer
        Dim infiles(), w1, w2, w5, w6, w7, w8, w9, w10, w11, w12 As String
        Dim w15 As String
        Dim sw As StreamWriter
        Dim ngurl As String
        ' The Count post must succeed before anything else happens. If it fails, control jumps to
        ' SK1, which only restores the timer and controls, and no row is touched.
        ngurl = serverftp + "galnetor_deletelistout.cgi"
        Dim postData As New System.Collections.Specialized.NameValueCollection
        Dim wc As New System.Net.WebClient
        w8 = folderPath + "/outfilelist.csv"
        w1 = ""
        With Form9.RichTextBox1
            .Text = "注文データアップロード開始：" + Now.ToString("yyyy/MM/dd")
            .AppendText(vbCrLf + "注文番号データダウンロード開始：" + Now.ToString("yyyy/MM/dd HH/mm/ss"))
            postData.Add("pdir1", "Count")
            Dim downloadcount As Integer
            Try
                wc.UploadValues(ngurl, postData)
            Catch ex As Exception
                .AppendText(vbCrLf + "注文番号データダウンロード不良：" + Now.ToString("HH/mm/ss"))
                wc.Dispose()
                GoTo SK1
            End Try
            wc.Dispose()

            downloadcount = 0
            w9 = ""
            ' Upchu stays True for the rest of the send. Both exits, LL1 and SK1, set it back to
            ' False.
            Upchu = True

            ' The retry pattern used throughout allows 11 attempts in all. downloadcount reaches 1
            ' after the first failure and retries while it is below 11. After the 11th failure the
            ' order list is treated as unavailable and the send aborts through SK1.
            retry3:
            Try
                My.Computer.Network.DownloadFile(serverftp2 + "output.csv", w8, "FTP_USER", "FTP_PASSWORD", False, 1000, True)
            Catch ex As Exception
                downloadcount += 1
                If downloadcount < 11 Then
                    GoTo retry3
                End If
                .AppendText(vbCrLf + "注文番号データダウンロード不良：" + Now.ToString("HH/mm/ss"))
                GoTo SK1
            End Try


            .AppendText("　⇒　注文番号データダウンロード成功")
            downloadcount = 0
            .AppendText(vbCrLf + "メールヘッダ　ダウンロード開始：" + Now.ToString("HH/mm/ss"))
            ' Unlike the order list, a header or footer that still fails after 11 attempts is only
            ' logged. The run continues and later reads whatever file is at that local path.
            retry7:
            Try
                My.Computer.Network.DownloadFile(serverftp2 + "mail\mailheader.txt", "C:/Zalrivik_Album/files/mailheader", "FTP_USER", "FTP_PASSWORD", False, 1000, True)
                .AppendText("　⇒　メールヘッダ ダウンロード成功")

            Catch ex As Exception
                downloadcount += 1
                If downloadcount < 11 Then
                    GoTo retry7
                End If
                .AppendText(vbCrLf + "メールヘッダ　ダウンロード不良：" + Now.ToString("HH/mm/ss"))
            End Try
            downloadcount = 0
            .AppendText(vbCrLf + "メールフッタ　ダウンロード開始：" + Now.ToString("HH/mm/ss"))
            retry8:
            Try
                My.Computer.Network.DownloadFile(serverftp2 + "mail\mailfooter.txt", "C:/Zalrivik_Album/files/mailfooter", "FTP_USER", "FTP_PASSWORD", False, 1000, True)
                .AppendText("　⇒　メールフッタ ダウンロード成功")
            Catch ex As Exception
                downloadcount += 1
                If downloadcount < 11 Then
                    GoTo retry8
                End If
                .AppendText(vbCrLf + "メールフッタ　ダウンロード不良：" + Now.ToString("HH/mm/ss"))

            End Try
        End With
        bcount = 0


        ' Each line of the order list is parsed as Shift_JIS CSV. Only its first field is used,
        ' with .csv removed, and Val turns it into a number. Val yields 0 for text that does not
        ' start with digits.
        Dim parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(w8, System.Text.Encoding.GetEncoding("Shift_JIS"))
        parser.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
        parser.SetDelimiters(",")

        w6 = ""
        w7 = ""
        w9 = ""
        w10 = ""
        w2 = ""

        w11 = ""
        a = ""
        w12 = ""
        While (Not parser.EndOfData)
            infiles = parser.ReadFields()
            w7 = infiles(0).Replace(".csv", "")
            If bcount < Val(w7) Then
                bcount = Val(w7)

            End If
            pcount += 1
        End While
        parser.Dispose()

        ' With exactly one line the numbering restarts at 1 whatever that line holds. An empty
        ' list also gives 1, because bcount stays 0.
        If pcount = 1 Then
            w9 = "ordercount.csv"
            OrderCount = 1
        Else
            OrderCount = bcount + 1
        End If


        pcount = 0

        ' Option Compare Text makes these status comparisons case-insensitive. The same
        ' three-status test is repeated in the next two loops.
        For i = 0 To ii
            If DataGridView1(0, i).Value = True And (DataGridView1(1, i).Value = "発注待機" _
                Or DataGridView1(1, i).Value = "再注文" _
                Or DataGridView1(1, i).Value = "送信中") Then
                pcount += 1
            End If
        Next

        ' With no eligible row the send skips to LL1. That is the normal ending, but no sort,
        ' koshin or LogUP2 runs.
        If pcount <= 0 Then
            GoTo LL1
        End If
        With RichTextBox1
            .AppendText(vbCrLf + "発注作業開始。" + Now.ToString("MM/dd HH:mm:ss"))
            RichTextBox1.ScrollToCaret()

        End With

        Dim aa As Integer

        For i = 0 To ii
            If DataGridView1(0, i).Value = True And (DataGridView1(1, i).Value = "発注待機" _
                Or DataGridView1(1, i).Value = "再注文" _
                Or DataGridView1(1, i).Value = "送信中") Then

                ' Each reserved number gets a local file named by the plain number, holding the
                ' login pair and a timestamp. It is uploaded under Count with 8-digit padding,
                ' while the grid shows 4 digits. For OrderCount 16 these are 16, Count/00000016
                ' and 0016.
                w6 = folderPath + "/" + OrderCount.ToString
                sw = New StreamWriter(w6, False, System.Text.Encoding.GetEncoding("Shift_JIS"))

                sw.Write(LoginID + "_" + LoginPW + "_" + Now.ToString("yyyy_MM_dd_HH_mm_ss"))
                sw.Close()
                ' The old order number is kept in a so that a failed reservation can put it back
                ' in column 3.
                a = DataGridView1(3, i).Value
                DataGridView1(3, i).Value = OrderCount.ToString("0000")
                With Form9.RichTextBox1
                    .AppendText(vbCrLf + "発注番号取得⇒アップロード開始：" + Now.ToString("HH/mm/ss"))

                End With
                Dim downloadcount As Integer = 0
                retry9:
                Try
                    My.Computer.Network.UploadFile(w6, serverftp2 + "Count/" + OrderCount.ToString("00000000"), "FTP_USER", "FTP_PASSWORD", False, 1000, CType(-1, FileIO.UICancelOption))
                    Form9.RichTextBox1.AppendText("　⇒　アップロード成功")
                    ' OrderCount advances only after a successful upload, so a failed row does not
                    ' use up a number.
                    OrderCount = OrderCount + 1
                Catch ex As Exception
                    downloadcount += 1
                    If downloadcount < 11 Then
                        GoTo retry9
                    End If

                    RichTextBox1.AppendText(vbCrLf + "予期せぬエラーが発生しました。：Button1_Click:511" + Now.ToString("MM/dd HH:mm:ss"))
                    RichTextBox1.ScrollToCaret()

                    With Form9.RichTextBox1
                        .AppendText(vbCrLf + "発注番号アップロード不良：" + Now.ToString("HH/mm/ss"))

                    End With
                    ' A row whose number could not be reserved is restored and unchecked. The
                    ' third loop tests the checkbox, so that row is then skipped.
                    DataGridView1(3, i).Value = a
                    DataGridView1(0, i).Value = False

                    Fwatashi = 11
                    ERshori()

                End Try

            End If

        Next

        w10 = ""
        w2 = ""
        w1 = ""
        Dim sr As StreamReader
        Dim tw As StreamWriter
        Dim fieldIndex As Integer

        'メールヘッダーフッター取得
        sr = New StreamReader("C:/Zalrivik_Album/files/mailheader", System.Text.Encoding.GetEncoding("Shift_JIS"))
        Mailheader1 = sr.ReadToEnd()
        sr.Close()
        sr = New StreamReader("C:/Zalrivik_Album/files/mailfooter", System.Text.Encoding.GetEncoding("Shift_JIS"))
        Mailfooter1 = sr.ReadToEnd()
        sr.Close()

        w11 = "ご注文確認メール"
        w12 = ""
        Dim w13 As String = ""

        ' From here each eligible row is sent as one order. Setting it to 送信中 first keeps it
        ' eligible on the next run if this run stops part-way, since 送信中 is one of the accepted
        ' statuses.
        For i = 0 To ii
            If DataGridView1(0, i).Value = True And (DataGridView1(1, i).Value = "発注待機" _
                Or DataGridView1(1, i).Value = "再注文" _
                Or DataGridView1(1, i).Value = "送信中") Then
                DataGridView1(1, i).Value = "送信中"
                DataGridView1(1, i).Style.BackColor = Color.YellowGreen
                ' w12 is the mail header with #### replaced by Username1, and w11 collects the
                ' order body. Both are combined only after the row is sent.
                w12 = Mailheader1.Replace("####", Username1)
                w11 = "注文番号：" + DataGridView1(3, i).Value + vbCrLf + vbCrLf _
                    + "お客様名：" + DataGridView1(5, i).Value + vbCrLf

                Form9.RichTextBox1.AppendText(vbCrLf + w11 + "　発注開始：" + Now.ToString("HH/mm/ss"))
                Application.DoEvents()
                RichTextBox1.AppendText(vbCrLf + "注文番号：" + DataGridView1(3, i).Value + " を送信開始" + Now.ToString("MM/dd HH:mm:ss"))
                RichTextBox1.ScrollToCaret()
                w6 = "C:/Zalrivik_Album/image_info.csv"
                ' image_info.csv is overwritten for each row, so the uploaded copy lists only that
                ' row's images.
                tw = New StreamWriter(w6, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                Dim slotLetters() As Object
                ' Slots A to D map aa 0 to 3 onto image-list columns 23 to 26 and onto detail
                ' columns 6+aa*4, 8+aa*4 and 9+aa*4. For slot B (aa=1) these are columns 24, 10,
                ' 12 and 13.
                slotLetters = New Object(3) {"A", "B", "C", "D"}
                For aa = 0 To UBound(slotLetters)
                    With Form9.RichTextBox1
                        .AppendText(vbCrLf + " 商品" + slotLetters(aa) + "　発注開始：" + Now.ToString("HH/mm/ss"))
                    End With
                    w1 = DataGridView1(23 + aa, i).Value

                    ' Empty slots and slots holding --- are skipped. Any other value is split on *
                    ' and read as triples (path, name, extra) starting at index 1, so index 0 is
                    ' never used.
                    If w1 <> "" And w1 <> "---" Then
                        infiles = w1.Split("*")
                        pcount = 0
                        ' Rows with OP1 in column 4 list their images without the album name,
                        ' colour and quantity lines.
                        If DataGridView1(4, i).Value <> "OP1" Then
                            w11 = w11 + vbCrLf + "アルバム名" + (aa + 1).ToString + "：" + DataGridView1(6 + aa * 4, i).Value
                            w11 = w11 + vbCrLf + "色" + (aa + 1).ToString + "：" + DataGridView1(8 + aa * 4, i).Value
                            w11 = w11 + vbCrLf + "数量" + (aa + 1).ToString + "：" + DataGridView1(9 + aa * 4, i).Value + "冊"
                            w11 = w11 + vbCrLf + "__________________________________________________________________"
                            w11 = w11 + vbCrLf + "画像ファイル" + (aa + 1).ToString
                        Else
                            w11 = w11 + vbCrLf + "__________________________________________________________________"
                            w11 = w11 + vbCrLf + "画像ファイル"
                        End If

                        ' fieldIndex never exceeds infiles.Length - 1, so using that as the
                        ' Maximum keeps each assigned Value in range.
                        ProgressBar1.Maximum = infiles.Length - 1
                        ProgressBar2.Maximum = infiles.Length - 1
                        For fieldIndex = 1 To infiles.Length - 1 Step 3

                            ProgressBar1.Value = fieldIndex
                            ProgressBar2.Value = fieldIndex
                            Application.DoEvents()
                            ' CancelBoo can only change while DoEvents lets other events run, so
                            ' cancelling takes effect between images. A cancel leaves through SK1:
                            ' later rows are not processed, and neither the final sort nor LogUP2
                            ' runs.
                            If CancelBoo = True Then

                                RichTextBox1.AppendText(vbCrLf + "操作を中止しました。" + Now.ToString("MM/dd HH:mm:ss"))
                                RichTextBox1.ScrollToCaret()
                                Form9.RichTextBox1.AppendText(vbCrLf + "リクエストにより操作を中止しました。：" + Now.ToString("HH/mm/ss"))
                                DataGridView1(0, i).Value = False
                                DataGridView1(1, i).Value = "中止"
                                MsgBox("操作を中止しました。プログラムの再起動が必要な場合があります。")

                                Try
                                    tw.Close()
                                Catch ex As Exception

                                End Try
                                GoTo SK1
                            End If

                            w2 = infiles(fieldIndex)
                            w11 = w11 + vbCrLf + "○" + infiles(fieldIndex + 1)
                            w10 = DataGridView1(2, i).Value
                            ' w10 is column 2 with slashes, colons and spaces removed. For example
                            ' a/b c:d becomes abcd. It prefixes every remote file name for the
                            ' row.
                            w10 = w10.Replace("/", "")
                            w10 = w10.Replace(":", "")
                            w10 = w10.Replace(" ", "")
                            ' The extension keeps its dot and is lowercased. For example .JPG
                            ' becomes .jpg.
                            w13 = New System.IO.FileInfo(w2).Extension.ToLower()

                            w8 = infiles(fieldIndex + 1)
                            ' The last triple may lack its third field. For x*p1*n1*e1*p2*n2,
                            ' fieldIndex is 1 and then 4, and at 4 index 6 is past UBound 5, so w9
                            ' is empty.
                            If UBound(infiles) >= fieldIndex + 2 Then
                                w9 = infiles(fieldIndex + 2)
                            Else
                                w9 = ""
                            End If
                            ' pcount numbers the images within a slot from 0. For the third image
                            ' of slot 2 as .jpg, the info line starts 2_2.jpg and the remote name
                            ' ends _2_2.jpg.
                            w1 = (aa + 1).ToString + "_" + pcount.ToString + w13 + "," + w8 + "," + w9
                            w5 = serverftp2 + "order/" + LoginID + "_" + LoginPW + "/" + w10 + "_" + DataGridView1(3, i).Value + "_" + (aa + 1).ToString + "_" + pcount.ToString + w13
                            RichTextBox1.AppendText(vbCrLf + "画像ファイル：" + w8 + " を送信開始")
                            RichTextBox1.ScrollToCaret()
                            With Form9.RichTextBox1
                                .AppendText(vbCrLf + "画像ファイル：" + w8 + " を送信開始：" + Now.ToString("HH/mm/ss"))
                            End With

                            'ファイルをアップロード
                            Fwatashi = 0

                            ' uploadMain reports failure through Fwatashi = 1, so Fwatashi is
                            ' cleared just before each call.
                            Call uploadMain(w2, w5)

                            If Fwatashi = 1 Then
                                RichTextBox1.AppendText(vbCrLf + "アップロードに失敗しました。" + w8 + "  " + Now.ToString("MM/dd HH:mm:ss"))
                                RichTextBox1.ScrollToCaret()
                                With Form9.RichTextBox1
                                    .AppendText(vbCrLf + "アップロード不良：" + Now.ToString("HH/mm/ss"))
                                    MsgBox("アップロードに失敗しました。作業を中断します。")
                                    ' Fwatashi = 12 survives Exit For, and the check after the
                                    ' image loop uses it to jump to FF1, leaving the slot loop as
                                    ' well.
                                    Fwatashi = 12
                                    Exit For
                                End With

                            Else
                                Form9.RichTextBox1.AppendText("　⇒　アップロード成功")
                            End If
                            'After Call uploadMain
                            Fwatashi = 0
                            With Form9.RichTextBox1
                                .AppendText(vbCrLf + "image_info.csvを書き込み：" + Now.ToString("HH/mm/ss"))
                            End With

                            tw.WriteLine(w1)

                            pcount += 1
                        Next

                        If Fwatashi = 12 Then
                            GoTo FF1
                        End If
                        ProgressBar1.Value = ProgressBar1.Maximum
                        ProgressBar2.Value = ProgressBar1.Maximum

                        w11 = w11 + vbCrLf + "__________________________________________________________________"
                    End If

                Next


FF1:

                ' A failed image upload marks only this row 発注エラー and unchecks it. The writer is
                ' closed and the loop moves on to the next row.
                If Fwatashi = 12 Then

                    DataGridView1(0, i).Value = False

                    DataGridView1(1, i).Value = "発注エラー"
                    Fwatashi = 0
                    Try
                        tw.Close()
                    Catch ex As Exception

                    End Try

                    GoTo nextData

                Else
                End If

                w11 = w11 + vbCrLf + "備考（連絡事項）" + vbCrLf + vbCrLf + DataGridView1(22, i).Value

                tw.Close()

                ' The info file's remote name uses the w10 last set in the image loop, next to the
                ' same order number.
                w5 = serverftp2 + "order/" + LoginID + "_" + LoginPW + "/" + w10 + "_" + DataGridView1(3, i).Value + "_image_info.csv"
                RichTextBox1.AppendText(vbCrLf + "画像ファイル情報を送信開始" + Now.ToString("MM/dd HH:mm:ss"))
                RichTextBox1.ScrollToCaret()
                With Form9.RichTextBox1
                    .AppendText(vbCrLf + "画像ファイル情報を送信開始：" + Now.ToString("HH/mm/ss"))
                    Fwatashi = 0

                    Call uploadMain(w6, w5)
                    If Fwatashi = 1 Then
                        RichTextBox1.AppendText(vbCrLf + "画像ファイル情報のアップロードに失敗しました。" + Now.ToString("MM/dd HH:mm:ss"))
                        RichTextBox1.ScrollToCaret()
                        MsgBox("アップロードに失敗しました。作業を中断します。")
                        .AppendText(vbCrLf + "アップロード不良：" + Now.ToString("HH/mm/ss"))
                        ' A failed info upload ends the whole send through SK1, and this row stays
                        ' at 送信中.
                        GoTo SK1
                    End If
                    Form9.RichTextBox1.AppendText("　⇒　アップロード成功")
                    Fwatashi = 0
                    RichTextBox1.AppendText(vbCrLf + "注文番号：" + DataGridView1(3, i).Value + " を送信完了" + Now.ToString("MM/dd HH:mm:ss"))
                    RichTextBox1.ScrollToCaret()

                    .AppendText(vbCrLf + w11 + "　送信完了：" + Now.ToString("HH/mm/ss"))


                End With
                DataGridView1(0, i).Value = False
                DataGridView1(1, i).Value = "発注済"
                DataGridView1(1, i).Style.BackColor = Color.Yellow


                Application.DoEvents()

                ' w15 keeps the body without header and footer. w11 becomes the full mail text of
                ' header, body and footer.
                w15 = w11

                w11 = w12 + vbCrLf + w11 + vbCrLf + Mailfooter1
                Mwatashi = 0
                With Form9.RichTextBox1
                    .AppendText(vbCrLf + "log.txtを書き込み：" + Now.ToString("HH/mm/ss"))

                End With
                Try
                    ' The log and information file names follow the patterns that deletefiles
                    ' matches when it prunes files: LoginID_LoginPW_number_log.txt and
                    ' Order_No.number_LoginID_LoginPW.txt. A write failure is only logged, and the
                    ' row stays 発注済.
                    w6 = "C:/Zalrivik_Album/log/" + LoginID + "_" + LoginPW + "_" + DataGridView1(3, i).Value + "_log.txt"
                    tw = New StreamWriter(w6, False, System.Text.Encoding.GetEncoding("Shift_JIS")) '書き込むファイルが既に存在している場合は、上書きする
                    tw.Write(w11)                                                                   'StreamWriterのWriteメソッドで書き込む
                Catch ex As Exception
                    With Form9.RichTextBox1
                        .AppendText(vbCrLf + "log.txtを書き込み失敗：" + Now.ToString("HH/mm/ss"))
                    End With
                End Try
                Try
                    tw.Close()
                Catch ex As Exception

                End Try

                With Form9.RichTextBox1
                    .AppendText(vbCrLf + "注文内容.txtを書き込み：" + Now.ToString("HH/mm/ss"))
                End With

                Try
                    w6 = "C:/Zalrivik_Album/infomation/Order_No." + DataGridView1(3, i).Value + "_" + LoginID + "_" + LoginPW + ".txt"
                    tw = New StreamWriter(w6, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                    tw.Write(w15)
                Catch ex As Exception
                    With Form9.RichTextBox1
                        .AppendText(vbCrLf + "注文内容.txtを書き込み失敗：" + Now.ToString("HH/mm/ss"))

                    End With
                End Try
                Try
                    tw.Close()
                Catch ex As Exception

                End Try

            End If

nextData:
        Next
        ' The sort comes after the row loop, because reordering rows during the index-based loop
        ' would shift the rows still to be visited.
        DataGridView1.Sort(Column2, System.ComponentModel.ListSortDirection.Descending)
        Call koshin()
        Form9.RichTextBox1.AppendText(vbCrLf + "発注情報を送信開始：" + Now.ToString("HH/mm/ss"))

        LogUP2()
        If Fwatashi = 1 Then
            MsgBox("発注情報のアップロードに失敗しました。" + vbCrLf)
        End If


' This is the normal ending. It replaces the whole Form9 log text and restarts the timer.
LL1:

        RichTextBox1.AppendText(vbCrLf + "終了。" + Now.ToString("MM/dd HH:mm:ss"))
        RichTextBox1.ScrollToCaret()

        Form9.RichTextBox1.Text = "注文データアップロード終了：" + Now.ToString("yyyy/MM/dd")
        ProgressBar1.Value = 0
        ProgressBar2.Value = 0
        Timer1.Enabled = True
        timer_enable()
        EnableChang()
        Upchu = False


        Exit Sub
' This is the abort ending. It restores the progress bars, timer and controls but leaves both logs
' and the grid as they are.
SK1:

        ProgressBar1.Value = 0
        ProgressBar2.Value = 0
        Timer1.Enabled = True
        timer_enable()
        EnableChang()
        Upchu = False

    End Sub

End Class
