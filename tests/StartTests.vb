''' <summary>
''' Tests what starting the application does and how the settings window, its autostart box and
''' saved settings behave. All tests but the last start on two images in a fresh folder through
''' Program. The last works on MySettings directly after deleting every user.config under local
''' application data, so untouched settings show their defaults.
''' </summary>
Public Class StartTests
    Inherits Program

    <Fact>
    Public Sub StartChangesTheBackgroundListsTheFolderAndHides()
        StartOnTwoImages()

        ' Start has already written the wallpaper BMP into the pictures folder.
        Assert.IsType(Of Global.ElnoTix.CycleSettingsForm)(Form)
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "www_elnotix_com.bmp")))
        ' The last image shown is left out of the list
        Dim shown As String = IO.Path.GetFileName(Settings.LastImageShown)
        Assert.Equal(If(shown = "a.bmp", "b.bmp", "a.bmp"), Part("listb").Items(0))
        Assert.Equal(1, Part("listb").Items.Count)
        Assert.False(Form.Visible)
    End Sub

    <Fact>
    Public Sub ShowSettingsShowsTheWindowAndCloseHidesItAndSaves()
        StartOnTwoImages()

        Part("showSettingsToolStripMenuItem").PerformClick()
        Assert.True(Form.Visible)
        Part("subfoldersCheckbox").Checked = False
        ' A new MySettings instance reads what was stored, so SubFolders being false shows Button1
        ' saved as well as hid the window.
        Part("Button1").PerformClick()
        Assert.False(Form.Visible)
        Assert.False(New Global.ElnoTix.My.MySettings().SubFolders)
    End Sub

    <Fact>
    Public Sub AutostartCheckboxAddsAndRemovesTheRunValue()
        StartOnTwoImages()
        Dim run As String = "Software\Microsoft\Windows\CurrentVersion\Run"

        ' Unchecking deletes the Run value; checking writes the entry assembly's path under the
        ' name the test reads.
        Part("autostartCheckbox").Checked = False
        Assert.Null(Registry.CurrentUser.OpenSubKey(run).GetValue("ElnoTix"))
        Part("autostartCheckbox").Checked = True
        Assert.Equal(Reflection.Assembly.GetEntryAssembly().Location, Registry.CurrentUser.OpenSubKey(run).GetValue("ElnoTix"))
    End Sub

    <Fact>
    Public Sub SavedSettingsAreReadBackAndUntouchedOnesKeepTheirDefaults()
        Dim data As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        If IO.Directory.Exists(data) Then
            For Each config As String In IO.Directory.GetFiles(data, "user.config", IO.SearchOption.AllDirectories)
                IO.File.Delete(config)
            Next
        End If

        ' Only SmallestImageSize is changed before saving; the fresh instance reads the file back,
        ' and the untouched settings must still come back as their defaults.
        Dim first As New Global.ElnoTix.My.MySettings()
        first.SmallestImageSize = 128
        first.Save()
        Dim fresh As New Global.ElnoTix.My.MySettings()
        Assert.Equal(128, fresh.SmallestImageSize)
        Assert.Equal(30, fresh.ccnum)
        Assert.Equal("Minutes", fresh.cytp)
        Assert.True(fresh.SubFolders)
    End Sub
End Class
