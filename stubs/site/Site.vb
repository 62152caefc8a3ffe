''
'' Stand-in for the web site elnotix.example, which can't be had here.
'' It serves a folder of wallpapers on a loopback port; ElnoTix reaches it
'' through http_proxy:
''   /wall/go-go-N.jpg  redirects to /wall/<the N-th newest file>, or 404
''   /wall/<name>       sends that file with its Content-Length, or with
''                      "chunked", in chunks without a length, as many servers do
''
'' Usage: mono Site.exe <folder> <port> [chunked]
''
Public Module Server

    Public Sub Main(ByVal args() As String)
        Dim folder As String = args(0)
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://*:" & args(1) & "/")
        listener.Start()
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Try
                Answer(folder, context, args.Length > 2 AndAlso args(2) = "chunked")
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Sub Answer(ByVal folder As String, ByVal context As Net.HttpListenerContext, ByVal chunked As Boolean)
        Dim path As String = Uri.UnescapeDataString(context.Request.Url.AbsolutePath)
        Dim response As Net.HttpListenerResponse = context.Response
        Dim files() As IO.FileInfo = New IO.DirectoryInfo(folder).GetFiles()
        Array.Sort(files, Function(a, b) b.LastWriteTimeUtc.CompareTo(a.LastWriteTimeUtc))

        Dim redirect As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(path, "^/wall/go-go-(\d+)\.jpg$")
        Dim name As String = IO.Path.GetFileName(path)
        If redirect.Success Then
            Dim n As Integer = Integer.Parse(redirect.Groups(1).Value)
            If n < files.Length Then
                response.Redirect("/wall/" & files(n).Name.Replace(" ", "%20"))
                Return
            End If
        ElseIf path.StartsWith("/wall/") AndAlso Array.Exists(files, Function(f) f.Name = name) Then
            Dim data() As Byte = IO.File.ReadAllBytes(IO.Path.Combine(folder, name))
            response.ContentType = "image/jpeg"
            If chunked Then response.SendChunked = True Else response.ContentLength64 = data.Length
            response.OutputStream.Write(data, 0, data.Length)
            Return
        End If
        response.StatusCode = 404
    End Sub
End Module
