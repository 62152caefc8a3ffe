''' <summary>
''' Form class that the update tests read through My.Forms; it adds no members.
''' </summary>
Public Class frmupdate

End Class
