' STAND-IN for the print lab's server, for MiroRel's demo and tests; it is not the real server.
' Written from the callers in src/ (My.Computer.Network.DownloadFile/UploadFile, WebClient.UploadValues):
'   GET  /a/b/c                           -> the file <dataFolder>/a/b/c, 404 when missing
'   POST multipart/form-data to /a/b/c    -> the file part is stored at <dataFolder>/a/b/c
'   POST form data to /x/<name>_deletelistout.cgi with pdir1
'                                         -> the names of the files in x/<pdir1>, one per line, Shift_JIS,
'                                            written to x/output.csv (galnetor_… or pdir1 "./") or x/output_<pdir1>.csv
' Credentials sent by the client are ignored. Usage: mono LabServer.exe <port> <dataFolder>
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Text
Imports System.Threading

Public Module Program

    Function Main(args As String()) As Integer
        If args.Length <> 2 Then
            Console.Error.WriteLine("usage: mono LabServer.exe <port> <dataFolder>")
            Return 2
        End If
        Dim listener = Start(Integer.Parse(args(0)), args(1))
        Console.WriteLine("LabServer listening on " & listener.Prefixes.First() & " serving " & Path.GetFullPath(args(1)))
        Console.Out.Flush()
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    ''' <summary>Serves dataFolder on http://127.0.0.1:port/ from a background thread (usable
    ''' in-process too, e.g. by tests); Stop() on the returned listener ends it.</summary>
    Public Function Start(port As Integer, dataFolder As String) As HttpListener
        Dim root = Path.GetFullPath(dataFolder).TrimEnd(Path.DirectorySeparatorChar)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port.ToString() & "/")
        listener.Start()
        Dim acceptLoop As New Thread(
            Sub()
                Do While listener.IsListening
                    Try
                        Dim ctx = listener.GetContext()
                        ThreadPool.QueueUserWorkItem(Sub(o) Serve(ctx, root))
                    Catch ex As Exception
                        ' stopped, or one connection failed before it became a request
                    End Try
                Loop
            End Sub)
        acceptLoop.IsBackground = True
        acceptLoop.Start()
        Return listener
    End Function

    ' One request; any failure (including a client that went away) stays inside this request.
    Private Sub Serve(ctx As HttpListenerContext, dataRoot As String)
        Try
            Dim content As Byte() = Nothing
            ctx.Response.StatusCode = Handle(ctx.Request, dataRoot, content)
            If content IsNot Nothing Then
                ctx.Response.ContentType = "application/octet-stream"
                ctx.Response.ContentLength64 = content.Length
                ctx.Response.OutputStream.Write(content, 0, content.Length)
            End If
        Catch ex As Exception
            Console.Error.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.RawUrl & ": " & ex.Message)
            Try
                ctx.Response.StatusCode = 500
            Catch
            End Try
        End Try
        Try
            ctx.Response.Close()
        Catch
        End Try
    End Sub

    ' Answers the status; a GET also sets content to the file's bytes.
    Private Function Handle(req As HttpListenerRequest, dataRoot As String, ByRef content As Byte()) As Integer
        Dim parts = UrlPathParts(req.RawUrl)
        If parts Is Nothing Then Return 400
        Dim local = Path.Combine(dataRoot, String.Join(Path.DirectorySeparatorChar.ToString(), parts))
        Dim contentType = If(req.ContentType, "").ToLowerInvariant()

        If req.HttpMethod = "GET" Then
            If parts.Length = 0 OrElse Not File.Exists(local) Then Return 404
            content = File.ReadAllBytes(local)
            Return 200
        End If

        If req.HttpMethod <> "POST" OrElse parts.Length = 0 Then Return 405
        Dim body = ReadAll(req.InputStream)

        If contentType.StartsWith("multipart/form-data") Then
            Dim upload = FilePart(body, req.ContentType)
            If upload Is Nothing Then Return 400
            Directory.CreateDirectory(Path.GetDirectoryName(local))
            File.WriteAllBytes(local, upload)
            Return 200
        End If

        Dim script = parts(parts.Length - 1)
        If contentType.StartsWith("application/x-www-form-urlencoded") AndAlso script.EndsWith("_deletelistout.cgi") Then
            Dim pdir1 = FormField(Encoding.ASCII.GetString(body), "pdir1")
            If pdir1 Is Nothing Then Return 400
            WriteListing(dataRoot, Path.GetDirectoryName(local), script, pdir1)
            Return 200
        End If
        Return 404
    End Function

    ' "/a/b%E3%81%82/c?x" -> {"a", "bあ", "c"}; Nothing for ".." (nothing outside the data folder is served).
    Private Function UrlPathParts(rawUrl As String) As String()
        Dim p = rawUrl
        Dim q = p.IndexOfAny({"?"c, "#"c})
        If q >= 0 Then p = p.Substring(0, q)
        p = Uri.UnescapeDataString(p).Replace("\"c, "/"c)
        Dim result As New List(Of String)
        For Each s In p.Split("/"c)
            If s = "" OrElse s = "." Then Continue For
            If s = ".." OrElse s.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Return Nothing
            result.Add(s)
        Next
        Return result.ToArray()
    End Function

    Private Sub WriteListing(dataRoot As String, scriptFolder As String, script As String, pdir1 As String)
        Dim sub1 = pdir1.Replace("\"c, "/"c).Trim("/"c)
        If sub1 = "." Then sub1 = ""
        Dim listed = Path.GetFullPath(Path.Combine(scriptFolder, sub1))
        If Not (listed & Path.DirectorySeparatorChar).StartsWith(dataRoot & Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
            Throw New ArgumentException("pdir1 outside the data folder: " & pdir1)
        End If
        Dim names As New List(Of String)
        If Directory.Exists(listed) Then
            For Each f In Directory.GetFiles(listed)
                names.Add(Path.GetFileName(f))
            Next
        End If
        names.Sort(StringComparer.Ordinal)
        Dim outName = If(script = "galnetor_deletelistout.cgi" OrElse sub1 = "", "output.csv", "output_" & sub1 & ".csv")
        Dim text = If(names.Count = 0, "", String.Join(vbCrLf, names) & vbCrLf)
        Directory.CreateDirectory(scriptFolder)
        File.WriteAllText(Path.Combine(scriptFolder, outName), text, Encoding.GetEncoding("Shift_JIS"))
    End Sub

    ' Value of one field of an application/x-www-form-urlencoded body (UTF-8 escapes, "+" = space).
    Private Function FormField(body As String, name As String) As String
        For Each pair In body.Split("&"c)
            Dim kv = pair.Split({"="c}, 2)
            If Uri.UnescapeDataString(kv(0).Replace("+", " ")) = name Then
                Return If(kv.Length = 2, Uri.UnescapeDataString(kv(1).Replace("+", " ")), "")
            End If
        Next
        Return Nothing
    End Function

    ' The bytes of the part that carries a filename (else the first part) of a multipart/form-data body.
    Private Function FilePart(body As Byte(), contentType As String) As Byte()
        Dim b = contentType.IndexOf("boundary=", StringComparison.OrdinalIgnoreCase)
        If b < 0 Then Return Nothing
        Dim boundary = contentType.Substring(b + 9).Split(";"c)(0).Trim().Trim(""""c)
        Dim delimiter = Encoding.ASCII.GetBytes("--" & boundary)
        Dim crlfDelimiter = Encoding.ASCII.GetBytes(vbCrLf & "--" & boundary)
        Dim headerEnd = Encoding.ASCII.GetBytes(vbCrLf & vbCrLf)
        Dim first As Byte() = Nothing
        Dim pos = IndexOf(body, delimiter, 0)
        Do While pos >= 0
            Dim partStart = pos + delimiter.Length
            If partStart + 1 < body.Length AndAlso body(partStart) = AscW("-"c) AndAlso body(partStart + 1) = AscW("-"c) Then Exit Do
            Dim headersEnd = IndexOf(body, headerEnd, partStart)
            If headersEnd < 0 Then Exit Do
            Dim headers = Encoding.UTF8.GetString(body, partStart, headersEnd - partStart)
            Dim dataStart = headersEnd + headerEnd.Length
            Dim nextPos = IndexOf(body, crlfDelimiter, dataStart)
            If nextPos < 0 Then Exit Do
            Dim data(nextPos - dataStart - 1) As Byte
            Array.Copy(body, dataStart, data, 0, data.Length)
            If headers.IndexOf("filename=", StringComparison.OrdinalIgnoreCase) >= 0 Then Return data
            If first Is Nothing Then first = data
            pos = nextPos + 2
        Loop
        Return first
    End Function

    Private Function IndexOf(haystack As Byte(), needle As Byte(), start As Integer) As Integer
        For i = start To haystack.Length - needle.Length
            Dim j = 0
            While j < needle.Length AndAlso haystack(i + j) = needle(j)
                j += 1
            End While
            If j = needle.Length Then Return i
        Next
        Return -1
    End Function

    Private Function ReadAll(s As Stream) As Byte()
        Using m As New MemoryStream()
            s.CopyTo(m)
            Return m.ToArray()
        End Using
    End Function

End Module
