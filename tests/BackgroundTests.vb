''' <summary>
''' Tests how the settings form chooses, lays out and previews wallpapers, driving its private
''' controls and components through Program's Part and Raise helpers on a fresh pictures folder.
''' Each test writes its images before Start, because starting already sets a wallpaper and lists
''' the folder. Results are read from Settings.LastImageShown, from the size of the saved wallpaper
''' BMP, and from the Control Panel\Desktop registry values.
''' </summary>
Public Class BackgroundTests
    Inherits Program

    <Fact>
    Public Sub ChangeBackgroundSkipsTheSavedWallpaperAndTheLastShownAndHonoursSubfolders()
        ' All three files hold BMP data whatever their extension, and c sits in a subfolder, so
        ' only the subfolder setting can make it a candidate.
        Dim a As String = Image("a.bmp", 40, 30)
        Dim b As String = Image("b.jpg", 50, 40)
        Dim c As String = Image("sub/c.gif", 60, 50)
        Start()
        Form.Visible = True

        Part("subfoldersCheckbox").Checked = False
        ' With subfolders off only a and b qualify, and each click must leave the last image
        ' shown, so over six clicks the choice has to alternate between them.
        For i As Integer = 1 To 6
            Dim last As String = Settings.LastImageShown
            Part("cycleButton").PerformClick()
            Assert.NotEqual(last, Settings.LastImageShown)
            Assert.Contains(Settings.LastImageShown, {a, b})
        Next

        Part("subfoldersCheckbox").Checked = True
        ' Deleting a and marking b as last shown leaves c as the only candidate, and the 60x50
        ' wallpaper shows it was really applied.
        IO.File.Delete(a)
        Settings.LastImageShown = b
        Part("cycleButton").PerformClick()
        Assert.Equal(c, Settings.LastImageShown)
        Assert.Equal(New Size(60, 50), Wallpaper())

        ' Extensions in upper case count too
        IO.File.Move(c, IO.Path.Combine(Folder, "sub/C.GIF"))
        Settings.LastImageShown = b
        Part("cycleButton").PerformClick()
        ' The stored path keeps the file's own upper-case name.
        Assert.Equal(IO.Path.Combine(Folder, "sub/C.GIF"), Settings.LastImageShown)
    End Sub

    <Fact>
    Public Sub StyleComesFromTheImageSizeAgainstTheScreenAndTheSizeBox()
        ' Larger is one pixel wider than the primary screen, small is 257 wide, one over the 256
        ' size box, and smallest is exactly 256, so 256 counts as smallest and 257 does not.
        Dim larger As String = Image("larger.bmp", Screen.PrimaryScreen.Bounds.Width + 1, 10)
        Dim small As String = Image("small.bmp", 257, 10)
        Dim smallest As String = Image("smallest.bmp", 256, 256)
        Start()
        Part("largerImagesComboBox").Text = "Center"
        Part("smallImagesComboBox").Text = "Tile"
        Part("smallestImagesComboBox").Text = "Stretch"
        Part("smallestImagesSize").Text = "256"

        ' Each row pairs an image with the registry values SetDesktopBackground writes for its
        ' style: Center gives 0 and 0, Tile 0 and 1, Stretch 2 and 0.
        For Each expected As String() In {({larger, "0", "0"}), ({small, "0", "1"}), ({smallest, "2", "0"})}
            ' NewDesktop is private, so it is called by reflection with the image path as its one
            ' argument.
            Form.GetType().GetMethod("NewDesktop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {expected(0)})
            Dim desktop As RegistryKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop")
            Assert.Equal(expected(1), desktop.GetValue("WallpaperStyle"))
            Assert.Equal(expected(2), desktop.GetValue("TileWallpaper"))
        Next
    End Sub

    <Fact>
    Public Sub OnFolderPreviewsTheSelectedAndTheTwoAfterItAndAClickedPreviewBecomesTheWallpaper()
        Image("a.bmp", 10, 10)
        Image("b.bmp", 20, 20)
        Image("c.bmp", 30, 30)
        Start()
        Form.Visible = True
        Part("TabControl1").SelectedTab = Part("TabPage2")
        ' Clearing the last image shown keeps all three files in the list, since the last one
        ' shown is left out.
        Settings.LastImageShown = ""
        Part("Button2").PerformClick()

        Dim list As ListBox = Part("listb")
        Assert.Equal({"a.bmp", "b.bmp", "c.bmp"}, list.Items.Cast(Of String).OrderBy(Function(name) name))
        Dim sizeOf As Func(Of Integer, Size) = Function(index) New Bitmap(IO.Path.Combine(Folder, list.Items(index))).Size
        ' Selecting index 2 previews it in pbox1 and the two after it, wrapping round to indexes 0
        ' and 1, in pbox2 and pbox3; every image has its own size, so sizes identify them.
        list.SelectedIndex = 2
        Assert.Equal(sizeOf(2), Part("pbox1").Image.Size)
        Assert.Equal(sizeOf(0), Part("pbox2").Image.Size)
        Assert.Equal(sizeOf(1), Part("pbox3").Image.Size)

        ' Clicking pbox2 makes index 0 the wallpaper; selecting index 1 afterwards puts index 0 in
        ' pbox3.
        Raise(Part("pbox2"), "OnClick")
        Assert.Equal(sizeOf(0), Wallpaper())
        list.SelectedIndex = 1
        Assert.Equal(sizeOf(0), Part("pbox3").Image.Size)

        ' A file added after listing shows up only once Button2 lists again, and its upper-case
        ' extension still counts.
        Image("D.JPG", 40, 40)
        Part("Button2").PerformClick()
        Assert.Contains("D.JPG", list.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub AutoChangeChangesTheBackgroundOnceTheMinutesOrHoursHavePassed()
        StartOnTwoImages()
        ' Each raised Tick counts as one minute: with 3 minutes, two ticks change nothing and the
        ' third does.
        Part("chkauto").Checked = True
        Assert.True(Part("tmr").Enabled)
        Part("tpcyc").Text = "Minutes"
        Part("numcyc").Value = 3

        ' Raises the given number of Tick events and reports whether the last image shown changed
        ' across them.
        Dim ticks As Func(Of Integer, Boolean) = _
            Function(count)
                Dim last As String = Settings.LastImageShown
                For i As Integer = 1 To count
                    Raise(Part("tmr"), "OnTick")
                Next
                Return last <> Settings.LastImageShown
            End Function
        Assert.False(ticks(2))
        Assert.True(ticks(1))
        Part("tpcyc").Text = "Hours"
        Part("numcyc").Value = 1
        ' One hour is sixty ticks, so 59 change nothing and the sixtieth does.
        Assert.False(ticks(59))
        Assert.True(ticks(1))
    End Sub
End Class
