' Prints the text of RichTextBox1 after the user confirms a PrintDialog, wrapping lines by
' measuring the text one character at a time. Button1 stores the text, resets the position and
' font, and starts printing; pd_PrintPage then draws one page per call, carrying progress across
' pages in printingPosition. Button2 clears the text and closes the form.
Option Compare Text
Option Explicit On


Public Class Form7

    Private printingText As String
    Private printingPosition As Integer
    Private printFont As Font

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '印刷対象の文字列を取得
        printingText = Me.RichTextBox1.Text
        '表示開始行番号を初期化
        printingPosition = 0
        '印刷フォントを作成
        If printFont IsNot Nothing Then printFont.Dispose()
        printFont = New Font("ＭＳ Ｐゴシック", 10)

        '印刷ページ設定のイベントに、印刷処理を追加
        Dim pd As New System.Drawing.Printing.PrintDocument()
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        'PrintDialogクラスの作成
        Dim pdlg As New System.Windows.Forms.PrintDialog()
        'PrintDocumentを指定
        pdlg.Document = pd
        'ダイアログを表示する
        If pdlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'OKボタンがクリックされたとき、印字する
            pd.Print()
        End If
        pdlg.Dispose()
        ' Each click builds a new document, so the handler is attached only once per document
        ' before it is disposed.
        pd.Dispose()

    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Line endings are folded to LF once, on the first page, so the layout loop only needs to
        ' look for LF.
        If printingPosition = 0 Then
            'テキストの改行コードの調整
            printingText = printingText.Replace(vbCrLf, vbLf)
            printingText = printingText.Replace(vbCr, vbLf)
        End If
        Dim lineLeft As Integer = e.MarginBounds.Left
        Dim lineTop As Integer = e.MarginBounds.Top
        ' Example: with margin top 100, bottom 1000 and font height 13, lines are drawn while
        ' lineTop + 13 stays below 1000.
        While e.MarginBounds.Bottom > lineTop + printFont.Height AndAlso printingPosition < printingText.Length
            '印刷時の文字幅を取得
            Dim drawText As String = ""
            '一文字ずつ文字を拡張していって、印刷する文字幅を超えるか調べる
            While True
                'すでに文末に着ていたらループを抜ける
                If printingPosition >= printingText.Length OrElse printingText(printingPosition) = vbLf Then
                    ' Stepping past the LF starts the next line after it; at the end this leaves
                    ' printingPosition beyond the length.
                    printingPosition += 1
                    Exit While
                End If
                'テスト用の文字列を、文字分長くする
                drawText &= printingText(printingPosition)
                '印刷する文字幅を超えるか調べる
                If e.Graphics.MeasureString(drawText, printFont).Width > e.MarginBounds.Width Then
                    '超えたら、一文字削ってループを抜ける
                    drawText = drawText.Substring(0, drawText.Length - 1)
                    ' printingPosition is not advanced here, so the character that overflowed
                    ' begins the next line.
                    Exit While
                End If
                '次の文字に進める
                printingPosition += 1
            End While
            '表示する文字列を描画する
            e.Graphics.DrawString(drawText, printFont, Brushes.Black, lineLeft, lineTop)
            lineTop = lineTop + printFont.GetHeight(e.Graphics)

        End While

        '印刷するページが残っているか調べる
        If printingPosition >= printingText.Length Then
            ' 印刷するページが残っていない時
            e.HasMorePages = False
            printingPosition = 0
        Else
            ' 印刷するページが残っている時
            e.HasMorePages = True
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RichTextBox1.Text = ""
        Me.Close()
    End Sub
End Class
