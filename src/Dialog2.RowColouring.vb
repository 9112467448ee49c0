' Colours and relabels each row of the order grid on this dialog, and switches its controls
' between usable and locked. irotuke walks every row and reads the status in column 1. If that
' status is not one of the order-pending values, it refreshes it from Chumonjoukyo using the
' number in column 3. It then writes a checkbox value to column 0, plus a background colour, text
' colour and display label to column 1. Row header clicks record the row in Rindex, and
' EnableChang flips the buttons and menu. Option Compare Text makes every status string comparison
' below a text comparison rather than a binary one.
Option Compare Text
Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip

    ''' <summary>
    ''' Set by DataGridView1_RowHeaderMouseClick to the index of the row whose header was clicked.
    ''' </summary>
    Dim Rindex As Integer

    ''' <summary>
    ''' Fixes every row height at 32 and ticks column 0 only for rows still awaiting an order or a
    ''' reorder. The text colour comes from IROZOUYO2 indexed by edx: 0 gives black text and 1 gives
    ''' white text, which is used on red, gray, black and dark blue backgrounds.
    ''' </summary>
    Private Sub irotuke()

        Dim b As Boolean
        Dim IROZOUYO2 As Color()
        Dim dt2 As DataGridView
        IROZOUYO2 = {Color.Black, Color.White}
        dt2 = Me.DataGridView1

        With dt2
            Dim AllCnt As Integer
            Dim edx As Integer
            AllCnt = .Rows.Count
            Dim bangou As Integer = 0
            edx = 0
            Dim status As String = ""
            Dim IRO As Color = Color.Yellow
            b = False
            ' b, IRO and edx are reset for each row, so a row whose status matches no case ends
            ' yellow and unticked, with black text.
            For i As Integer = 0 To AllCnt - 1
                b = False
                IRO = Color.Yellow
                .Rows(i).Height = 32
                edx = 0
                ' A row already marked 納品済 skips the lookup entirely and falls to the dark blue
                ' branch at the end.
                If dt2(1, i).Value <> "納品済" Then
                    If dt2(1, i).Value = "発注待機" Or dt2(1, i).Value = "再注文" Then
                        status = dt2(1, i).Value
                        If dt2(1, i).Value = "発注待機" Then
                            IRO = Color.LightPink
                            b = True
                        ElseIf dt2(1, i).Value = "再注文" Then
                            IRO = Color.LightPink
                            b = True
                        ElseIf dt2(1, i).Value = "再注文済" Then
                            b = False
                            IRO = Color.Gray
                        ElseIf dt2(1, i).Value = "発注済" Then
                            b = False
                            IRO = Color.Cyan
                        End If

                    Else

                        ' Val turns the column 3 text into a number and gives 0 for non-numeric
                        ' text. When Chumonjoukyo has that key, its status overwrites the cell's
                        ' own. For example, if 120 maps to 処理済, the row ends as 受付完了 on cyan with
                        ' black text.
                        bangou = Val(dt2(3, i).Value)
                        If Chumonjoukyo.ContainsKey(bangou) Then
                            status = Chumonjoukyo(bangou)
                            dt2(1, i).Value = status

                        Else
                            status = dt2(1, i).Value
                        End If


                        ' The five-character prefix is tested before the three-character one, so a
                        ' confirmed error shows red instead of falling into the general error
                        ' case. The rewritten labels match none of the checks below, so they reach
                        ' the cell unchanged.
                        If Mid(status, 1, 5) = "エラー確定" Then
                            status = "エラー"
                            IRO = Color.Red
                            edx = 1
                            b = False
                        ElseIf Mid(status, 1, 3) = "エラー" Then
                            status = "受付待機"
                            IRO = Color.YellowGreen
                            b = False

                        End If
                        If status = "発注待機" Or status = "再注文" Then
                            IRO = Color.LightPink
                            b = True
                        End If
                        If status = "再注文済" Then
                            b = False
                            IRO = Color.Gray
                            edx = 1
                        End If
                        ' Several internal statuses are collapsed to the same cyan 受付完了 label
                        ' shown to the user.
                        If status = "転送保留" Then
                            IRO = Color.Cyan
                            b = False
                            status = "受付完了"
                        End If
                        If status = "処理済" Then
                            IRO = Color.Cyan
                            b = False
                            status = "受付完了"
                        End If
                        If status = "受注" Then
                            IRO = Color.Cyan
                            b = False
                            status = "受付完了"
                        End If
                        If status = "製本中" Then
                            b = False
                            IRO = Color.Cyan
                        End If
                        If status = "プリント中" Then
                            b = False
                            IRO = Color.Cyan
                        End If
                        If status = "発送完了" Then
                            b = False
                            IRO = Color.Cyan
                        End If
                        If status = "納品済" Then
                            b = False
                            IRO = Color.Black
                            edx = 1
                        End If

                        ' Both deletion statuses display as 受付終了 on a white background, with black
                        ' text since edx stays 0.
                        If status = "削除" Or status = "削除待" Then
                            status = "受付終了"
                            b = False
                            IRO = Color.White
                        End If
                        If status = "未処理" Then
                            status = "発注済"
                            b = False
                            IRO = Color.Cyan
                        End If


                    End If
                Else
                    status = "納品済"
                    b = False
                    IRO = Color.DarkBlue
                    edx = 1

                End If

                ' Values are written only after every check has run, so the last matching rule
                ' decides how the row looks.
                dt2(0, i).Value = b
                dt2(1, i).Style.BackColor = IRO
                dt2(1, i).Style.ForeColor = IROZOUYO2(edx)
                dt2(1, i).Value = status



            Next

        End With

    End Sub
    Private Sub DataGridView1_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseClick
        Rindex = e.RowIndex
    End Sub

    ''' <summary>
    ''' Each call inverts the enabled state of Button3, Button4 and MenuStrip1, so two calls in a
    ''' row restore them. Button7 ends visible after every call.
    ''' </summary>
    Private Sub EnableChang()

        Button3.Enabled = Not Button3.Enabled
        Button4.Enabled = Not Button4.Enabled
        MenuStrip1.Enabled = Not MenuStrip1.Enabled
        Button7.Visible = Not Button7.Visible
        Button7.Visible = True

    End Sub


End Class
