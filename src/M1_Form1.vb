Option Compare Text
Public Class M1_Form1
    ''' <summary>
    ''' starttime and endtime bracket the current five-minute refresh window; Timer1_Tick checks
    ''' endtime once a second and moves both forward by five minutes each time it triggers a
    ''' refresh.
    ''' </summary>
    Dim starttime As DateTime
    Dim endtime As DateTime
    ''' <summary>
    ''' Hei1 records whether the form height has already been enlarged to fit the rows, so that the
    ''' growth in listup and listoutdata happens once until Label1_Click or Button1_Click clears it.
    ''' </summary>
    Dim Hei1 As Boolean


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first automatic refresh is due five minutes after the form loads; the load itself
        ' does an immediate refresh further down.
        starttime = DateTime.Now
        endtime = starttime.AddMinutes(5)
        '終了時刻
        '5分後にタイマー停止する
        Timer1.Interval = 1000
        '1秒毎に更新(1000msec)

        TextBox1.Text = LoginID
        TextBox2.Text = LoginPW

        ' With either credential empty, the form stays wide at 650, the timer stays off and no
        ' list is loaded, because every server path below is built from LoginID and LoginPW.
        If LoginID = "" Or LoginPW = "" Then
            Me.Width = 650
            Timer1.Enabled = False
            Exit Sub
        End If
        Me.Width = 500
        Timer1.Enabled = True
        Label1.Text = Now.ToString("MM/dd HH:mm")

        Hei1 = False
        ' listup first shows the locally saved list with no network access, then listoutdata
        ' replaces it with fresh server data; listoutdata starts by calling listsave, which writes
        ' the grid just filled by listup back to disk.
        listup()
        listoutdata()

        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the local cache outfilelist2.csv, colours each row by its read state,
    ''' updates the counters, sorts the rows and grows the form height once.
    ''' </summary>
    Private Sub listup()
        'outfilelist2を表示に反映
        Dim path1 As String = "C:/Zalrivik_Album/infomation"

        'フォルダがない場合は作成 
        If System.IO.Directory.Exists(path1) = False Then
            System.IO.Directory.CreateDirectory(path1)
        End If
        Dim path1a As String = path1 & "/outfilelist2.csv"
        ' A missing cache file leaves the grid and counters exactly as the designer created them.
        If IO.File.Exists(path1a) = False Then
            Exit Sub
        End If

        With DataGridView1
            Dim count1, count2, i As Integer
            Dim line2() As String
            count1 = 0
            count2 = 0


            Dim objReader2 As New Microsoft.VisualBasic.FileIO.TextFieldParser(path1a, System.Text.Encoding.GetEncoding("Shift_JIS"))
            objReader2.TextFieldType = FileIO.FieldType.Delimited
            objReader2.SetDelimiters(",")
            .Rows.Clear()
            Do While Not objReader2.EndOfData
                line2 = objReader2.ReadFields()

                ' Each cached line must have at least three fields (state, name, timestamp); a
                ' shorter line makes the indexing throw.
                .Rows.Add(line2(0), line2(1), line2(2))
            Loop
            objReader2.Dispose()


            Dim j As Integer
            j = .Rows.Count - 1
            count1 = 0
            count2 = 0
            For i = 0 To j
                ' With Option Compare Text these state comparisons are text comparisons; 新規 rows
                ' are pink and counted in count2, 未読 rows are yellow and counted in count1, and
                ' any other state is white.
                If .Item(0, i).Value = "新規" Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    count2 = count2 + 1
                ElseIf .Item(0, i).Value = "未読" Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                    count1 = count1 + 1
                Else
                    .Rows(i).DefaultCellStyle.BackColor = Color.White
                End If
            Next


            Label4.Text = "新規：" + count2.ToString + " 件"
            Label5.Text = "未読：" + count1.ToString + " 件"
            ' Column3 holds timestamps in a year-first, zero-padded form, so a descending string
            ' sort puts the newest notices first.
            .Sort(Column3, System.ComponentModel.ListSortDirection.Descending)
            Button2.Anchor = AnchorStyles.None

            ' j is the last row index, so growth starts at three rows; for example five rows give
            ' j = 4 and add 21 * 3 = 63 pixels, while j of 11 or more is capped at 210.
            If j > 1 And Hei1 = False Then
                Hei1 = True
                If j < 11 Then
                    Me.Height = Me.Height + 21 * (j - 1)
                Else
                    Me.Height = Me.Height + 210
                End If
            End If
        End With


    End Sub


    ''' <summary>
    ''' Saves the current grid, asks the server CGI to regenerate the notice list, downloads that
    ''' list, and rebuilds the grid while keeping the read state remembered for each notice; the
    ''' result is then written back to the cache.
    ''' </summary>
    Private Sub listoutdata()
        '最新情報データを確認する

        listsave()

        LoginID = TextBox1.Text
        LoginPW = TextBox2.Text

        With DataGridView1
            Dim j As Integer
            j = .Rows.Count - 1
            Dim i As Integer
            Dim count1, count2 As Integer
            count1 = 0
            count2 = 0
            Dim str1 As String
            Dim path1 As String = "C:/Zalrivik_Album/infomation"
            'フォルダがない場合は作成 
            If System.IO.Directory.Exists(path1) = False Then
                System.IO.Directory.CreateDirectory(path1)
            End If

            Dim path1a As String
            Dim str2, readState As String
            Dim sw1 As IO.StreamWriter


            'Web
            'Web
            'Web
            'Web
            'Web
            Dim strPUpload As String = serverftp & "info/" & LoginID & "_" & LoginPW & "/" & "fotoever_deletelistout.cgi"

            Dim postData As System.Collections.Specialized.NameValueCollection
            postData = New System.Collections.Specialized.NameValueCollection()
            Dim wClient As New System.Net.WebClient()


            path1a = path1 & "/outfilelist2.csv"

            ' The dictionary maps "name_timestamp" to the stored state, built in the same order
            ' used in the lookup further down; if a key is duplicated in the cache, the first
            ' line's state is kept.
            Dim savedReadStates As New Dictionary(Of String, String)

            If IO.File.Exists(path1a) = True Then
                Dim objReader1 As New Microsoft.VisualBasic.FileIO.TextFieldParser(path1a, System.Text.Encoding.GetEncoding("Shift_JIS"))
                objReader1.TextFieldType = FileIO.FieldType.Delimited
                objReader1.SetDelimiters(",")

                Do While Not objReader1.EndOfData
                    Dim fields = objReader1.ReadFields
                    ' 2・3カラム目をキーにして、1カラム目を値としてディクショナリに登録
                    str2 = fields(1) & "_" & fields(2)
                    If Not savedReadStates.ContainsKey(str2) Then
                        savedReadStates.Add(str2, fields(0))
                    End If
                Loop
                objReader1.Dispose()
            End If


            ' The downloaded server list goes to outfilelist.csv, separate from the
            ' outfilelist2.csv cache that holds the read states.
            path1a = path1 & "/outfilelist.csv"

            str2 = "./"
            postData.Add("pdir1", str2)

            Try
                ' The POST only triggers the server script; its response is ignored, and any
                ' failure closes the form without downloading anything.
                wClient.UploadValues(strPUpload, postData)
            Catch ex As Exception
                wClient.Dispose()
                MsgBox("予期せぬエラーが発生しました。")
                Me.Close()
                Exit Sub
            End Try
            wClient.Dispose()

            Dim count3 As Integer
            count3 = 0
100:
            Try
                ' Each failure increments count3 and jumps back here, so the download is attempted
                ' at most 11 times with a one-second timeout each before the form gives up and
                ' closes.
                My.Computer.Network.DownloadFile(serverftp2 & "info/" & LoginID & "_" & LoginPW & "/output.csv", path1a, "YOUR_FTP_USER", "YOUR_FTP_PASSWORD", False, 1000, True)
            Catch ex As Exception
                count3 = count3 + 1
                If count3 < 11 Then
                    GoTo 100
                End If

                MsgBox("予期せぬエラーが発生しました。")
                Me.Close()
                Exit Sub
            End Try

            'Web
            'Web
            'Web
            'Web
            'Web


            Dim strInput As String

            Dim sr As New System.IO.StreamReader(path1a, System.Text.Encoding.GetEncoding("Shift_JIS"))
            strInput = sr.ReadToEnd
            sr.Close()

            ' 変更がなければ次へ
            If str2 = strInput And str2 <> "" Then
                Exit Sub
            End If

            readState = ""

            ' From this point the grid is rebuilt only from the server list, so cached notices no
            ' longer on the server drop out of the grid and the cache.
            .Rows.Clear()
            Dim objReader2 As New Microsoft.VisualBasic.FileIO.TextFieldParser(path1a, System.Text.Encoding.GetEncoding("Shift_JIS"))
            objReader2.TextFieldType = FileIO.FieldType.Delimited
            objReader2.SetDelimiters(",")

            Do While Not objReader2.EndOfData
                Dim fields = objReader2.ReadFields
                str1 = fields(0).Replace(".cgi", "")
                str1 = str1.Replace(".csv", "")
                str1 = str1.Replace("lib", "")
                ' An entry is kept only when none of ".cgi", ".csv" or "lib" occurs anywhere in
                ' its name, so the script and list files in the same server folder are skipped.
                If str1 = fields(0) Then

                    ' The entry name is split on underscores: the first piece is the timestamp and
                    ' the second is the notice name; any text after a further underscore is
                    ' dropped.
                    Dim strings As String() = str1.Split("_"c)
                    ' A timestamp piece of the form yyyyMMddHHmmss becomes "yyyy/MM/dd HH:mm:ss";
                    ' Mid returns shorter or empty parts when the piece has fewer than 14
                    ' characters.
                    str2 = Mid(strings(0), 1, 4) & "/" & Mid(strings(0), 5, 2) & "/" & Mid(strings(0), 7, 2) & " " & Mid(strings(0), 9, 2) & ":" & Mid(strings(0), 11, 2) & ":" & Mid(strings(0), 13, 2)

                    If savedReadStates.ContainsKey(strings(1) & "_" & str2) Then
                        readState = savedReadStates.Item(strings(1) & "_" & str2)
                    Else
                        ' A notice with no state in the cache is shown as new.
                        readState = "新規"
                    End If
                    .Rows.Add(readState, strings(1), str2)
                End If
            Loop
            objReader2.Dispose()



            j = .Rows.Count - 1
            count1 = 0
            count2 = 0

            path1a = path1 & "/outfilelist2.csv"

            ' The cache is overwritten on every refresh, which is how states survive across
            ' refreshes and across runs.
            sw1 = New IO.StreamWriter(path1a, False, System.Text.Encoding.GetEncoding("Shift_JIS"))


            For i = 0 To j
                If .Item(0, i).Value = "新規" Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    count2 = count2 + 1
                ElseIf .Item(0, i).Value = "未読" Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                    count1 = count1 + 1
                Else
                    .Rows(i).DefaultCellStyle.BackColor = Color.White
                End If

                sw1.WriteLine(.Item(0, i).Value + "," + .Item(1, i).Value + "," + .Item(2, i).Value)

            Next

            sw1.Close()


            Label4.Text = "新規：" + count2.ToString + " 件"
            Label5.Text = "未読：" + count1.ToString + " 件"
            .Sort(Column3, System.ComponentModel.ListSortDirection.Descending)

            Label1.Text = Now.ToString("MM/dd HH:mm")
            ' This growth only happens while Hei1 is False, so later automatic refreshes do not
            ' keep enlarging the form.
            If j > 1 And Hei1 = False Then
                Hei1 = True
                If j < 11 Then
                    Me.Height = Me.Height + 21 * (j - 1)
                Else
                    Me.Height = Me.Height + 210
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' The timer fires every second, but the server refresh runs only once endtime has passed,
    ''' which is about every five minutes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        '画面を更新
        Application.DoEvents()

        If endtime < DateTime.Now Then
            starttime = DateTime.Now
            endtime = starttime.AddMinutes(5)
            ' The timer is paused during the blocking refresh so no tick can start a second
            ' refresh at the same time; it is turned back on below in both branches.
            Timer1.Enabled = False

            Label1.Text = Now.ToString("MM/dd HH:mm")

            '更新処理を呼出
            listoutdata()
        End If
        Timer1.Enabled = True    '1秒毎に更新(1000msec)
    End Sub

    ''' <summary>
    ''' A click on the time or either counter label shrinks the form to its base height, allows one
    ''' new height adjustment and refreshes at once.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click, Label4.Click, Label5.Click
        Label1.Text = Now.ToString("MM/dd HH:mm")
        Hei1 = False
        Me.Height = 118
        listoutdata()
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes every grid row to outfilelist2.csv as "state,name,timestamp" in display order,
    ''' recolouring rows and recounting new and unread notices along the way.
    ''' </summary>
    Private Sub listsave()

        LoginID = TextBox1.Text
        LoginPW = TextBox2.Text

        With DataGridView1
            Dim path1 As String = "C:/Zalrivik_Album/infomation"
            Dim j As Integer
            j = .Rows.Count - 1
            Dim i As Integer

            Dim count1, count2 As Integer
            count1 = 0
            count2 = 0
            count1 = 0
            count2 = 0

            Dim sw2 As IO.StreamWriter
            Dim path2a As String = path1 & "/outfilelist2.csv"

            'フォルダがない場合は作成 
            If System.IO.Directory.Exists(path1) = False Then
                System.IO.Directory.CreateDirectory(path1)
            End If

            ' The file is opened with append set to False, so the cache always holds exactly the
            ' current grid rows.
            sw2 = New IO.StreamWriter(path2a, False, System.Text.Encoding.GetEncoding("Shift_JIS"))

            For i = 0 To j
                If .Item(0, i).Value = "新規" Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    count2 = count2 + 1
                ElseIf .Item(0, i).Value = "未読" Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                    count1 = count1 + 1
                Else
                    .Rows(i).DefaultCellStyle.BackColor = Color.White
                End If
                sw2.WriteLine(.Item(0, i).Value + "," + .Item(1, i).Value + "," + .Item(2, i).Value)

            Next
            sw2.Close()
            Label4.Text = "新規：" + count2.ToString + " 件"
            Label5.Text = "未読：" + count1.ToString + " 件"
        End With
    End Sub

    ''' <summary>
    ''' A click on a name cell downloads that notice's text, shows it in M1_Dialog1 and marks the
    ''' row as read; every cell click, in any column, then saves the grid through Button1.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        '行列の位置が0始まり
        Dim intRow As Integer

        If e.ColumnIndex = 1 And e.RowIndex > -1 Then
            intRow = e.RowIndex
            Dim count1 As Integer
            Dim noticeName, localFile As String
            Dim sr As IO.StreamReader
            count1 = 0
            LoginID = TextBox1.Text
            LoginPW = TextBox2.Text

            With DataGridView1
                noticeName = .Item(2, intRow).Value
                ' The displayed timestamp loses its slashes, colons and space to get back the
                ' compact server form, and the name is appended, giving "yyyyMMddHHmmss_name" as
                ' both the remote and local file name.
                noticeName = noticeName.Replace("/", "")
                noticeName = noticeName.Replace(":", "")
                noticeName = noticeName.Replace(" ", "")
                noticeName = noticeName + "_" + .Item(1, intRow).Value

                M1_Dialog1.Text = .Item(1, intRow).Value
                M1_Dialog1.RichTextBox1.Text = ""
                localFile = "C:/Zalrivik_Album/infomation/" & noticeName

                Dim noticeUrl As String

                noticeUrl = serverftp2 & "info/" & LoginID & "_" & LoginPW & "/" & noticeName

                ' A row value that normalises outside the information folder, for example one
                ' containing "..", stops the download before anything is written.
                If Not IsInsideFolder("C:/Zalrivik_Album/infomation", localFile) Then
                    MsgBox("予期せぬエラーが発生しました。")

                    Exit Sub
                End If

200:
                Try
                    ' As in listoutdata, up to 11 attempts are made, but here a final failure only
                    ' shows a message and keeps the form open.
                    My.Computer.Network.DownloadFile(noticeUrl, localFile, "YOUR_FTP_USER", "YOUR_FTP_PASSWORD", False, 1000, True)
                Catch ex As Exception
                    count1 = count1 + 1
                    If count1 < 11 Then
                        GoTo 200
                    End If

                    MsgBox("予期せぬエラーが発生しました。")

                    Exit Sub
                End Try

                sr = New IO.StreamReader(localFile, System.Text.Encoding.GetEncoding("Shift_JIS"))
                M1_Dialog1.RichTextBox1.Text = sr.ReadToEnd()
                sr.Close()

                M1_Dialog1.ShowDialog()

                ' The row is set to 既読 only after the dialog closes; the PerformClick below writes
                ' this state to the cache.
                .Item(0, intRow).Value = "既読"
            End With

        End If

        Button1.PerformClick()

    End Sub

    ''' <summary>
    ''' Saving on close keeps read states set since the last refresh.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        listsave()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Hei1 = False
        listsave()
    End Sub

    ''' <summary>
    ''' Collapses the form to its base height; Hei1 is not cleared, so the next refresh does not
    ''' enlarge it again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Height = 118
    End Sub

    Private Shared Function IsInsideFolder(ByVal baseDir As String, ByVal filePath As String) As Boolean
        Try
            ' Trimming and then appending one separator makes the prefix end at a folder boundary,
            ' so a sibling folder whose name merely starts with the same text does not match.
            Dim root As String = IO.Path.GetFullPath(baseDir).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            Dim full As String = IO.Path.GetFullPath(filePath)
            Return full.StartsWith(root, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Any path that GetFullPath cannot resolve counts as outside the folder.
            Return False
        End Try
    End Function

End Class
