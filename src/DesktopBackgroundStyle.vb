''
'' The ways Windows can lay a wallpaper image on the desktop.
''
Public Enum DesktopBackgroundStyle
    Tile
    Center
    Stretch
End Enum
