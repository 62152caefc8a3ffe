''
'' Calls into Windows for the desktop wallpaper and for the programs
'' that start with Windows.
''
Public Class WindowsAPI
    Private Const SPI_SETDESKWALLPAPER As Integer = 20
    Private Const SPIF_UPDATEINIFILE As Integer = &H1
    Private Const SPIF_SENDWININICHANGE As Integer = &H2
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    Private Declare Auto Function SystemParametersInfo Lib "user32" ( _
        ByVal uAction As Integer, _
        ByVal uParam As Integer, _
        ByVal lpvParam As String, _
        ByVal fuWinIni As Integer _
    ) As Integer

    ''
    '' Saves the image as a BMP in the pictures folder and makes it the
    '' desktop wallpaper, laid out in the given style.
    ''
    Public Shared Sub SetDesktopBackground( _
        ByVal img As Bitmap, _
        ByVal style As DesktopBackgroundStyle _
    )
        Dim strPath As String = IO.Path.Combine(My.Settings.PicturesFolder, "www_elnotix_com.bmp")
        img.Save(strPath, Imaging.ImageFormat.Bmp)

        Dim objKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Control Panel\Desktop")
        Select Case style
            Case DesktopBackgroundStyle.Tile
                objKey.SetValue("WallpaperStyle", "0")
                objKey.SetValue("TileWallpaper", "1")
            Case DesktopBackgroundStyle.Center
                objKey.SetValue("WallpaperStyle", "0")
                objKey.SetValue("TileWallpaper", "0")
            Case DesktopBackgroundStyle.Stretch
                objKey.SetValue("WallpaperStyle", "2")
                objKey.SetValue("TileWallpaper", "0")
        End Select
        objKey.Close()

        SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, strPath, SPIF_UPDATEINIFILE Or SPIF_SENDWININICHANGE)
    End Sub

    ''
    '' Adds a program to those that start with Windows.
    ''
    Public Shared Sub AddStartupItem(ByVal name As String, ByVal path As String)
        Dim objKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(RunKey)
        objKey.SetValue(name, path)
        objKey.Close()
    End Sub

    ''
    '' Removes a program from those that start with Windows.
    ''
    Public Shared Sub RemoveStartupItem(ByVal name As String)
        Dim objKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(RunKey, True)
        If objKey Is Nothing Then Return
        objKey.DeleteValue(name, False)
        objKey.Close()
    End Sub
End Class
