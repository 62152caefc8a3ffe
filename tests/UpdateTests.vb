''' <summary>
''' Tests the wallpaper update against a local HTTP server run from the Site module and reached
''' through the default web proxy. ServeSite has to run before each update so that its requests
''' reach that server. The server ranks its files newest first.
''' </summary>
Public Class UpdateTests
    Inherits Program

    '' Starts the site's stand-in on a free loopback port and points the web proxy at it.
    Private Sub ServeSite(ByVal site As String, Optional ByVal mode As String = "")
        ' Port 0 lets the system pick a free port; the probe stops so the server can bind it.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As String = CType(probe.LocalEndpoint, Net.IPEndPoint).Port.ToString()
        probe.Stop()
        Dim server As New Threading.Thread(Sub() Global.Site.Server.Main({site, port, mode}))
        server.IsBackground = True
        server.Start()
        ' Waits up to 50 tries of 100 ms until the server accepts a connection.
        For tries As Integer = 1 To 50
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' Requests that use the default proxy now go to the local server whatever host they name.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & port & "/")
    End Sub

    <Fact>
    Public Sub UpdateSavesNewWallpapersUnderTheirRedirectedNamesAndSetsTheLast()
        ' Wall i is 10+i pixels wide and i minutes old, so go-go-0 redirects to wall 0 and wall 9
        ' is the oldest.
        For i As Integer = 0 To 9
            IO.File.SetLastWriteTimeUtc(Image("site/wall " & i & ".jpg", 10 + i, 10), Date.UtcNow.AddMinutes(-i))
        Next
        ServeSite(IO.Path.Combine(Folder, "site"))
        StartOnTwoImages()
        Form.Visible = True
        Part("TabControl2").SelectedTab = Part("TabPage4")

        ' Each redirected file is saved with its space turned into an underscore, ten in all; the
        ' last one applied is wall 9, 19 wide, and the progress bar ends at 10.
        Part("cmdup").PerformClick()
        For i As Integer = 0 To 9
            Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "wall_" & i & ".jpg")))
        Next
        Assert.Equal(New Size(19, 10), Wallpaper())
        Assert.Equal(10, Global.ElnoTix.My.MyProject.Forms.frmupdate.pb.Value)
        Assert.False(Global.ElnoTix.My.MyProject.Forms.frmupdate.Visible)

        ' Nothing new among the two newest: the update stops before the third
        IO.File.SetLastWriteTimeUtc(Image("site/late.jpg", 5, 5), Date.UtcNow.AddMinutes(-1.5))
        ' Late.jpg, 1.5 minutes old, ranks third behind wall 0 and wall 1, both already saved.
        Part("cmdup").PerformClick()
        Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "late.jpg")))

        ' A site that sends the new wallpaper in chunks, with no length
        IO.File.SetLastWriteTimeUtc(Image("site/chunked.jpg", 7, 7), Date.UtcNow)
        ' A second server on a new port takes over the proxy; chunked.jpg, now the newest, comes
        ' without a length and must still decode at full size.
        ServeSite(IO.Path.Combine(Folder, "site"), "chunked")
        Part("cmdup").PerformClick()
        Assert.Equal(New Size(7, 7), New Bitmap(IO.Path.Combine(Folder, "chunked.jpg")).Size)
    End Sub
End Class
