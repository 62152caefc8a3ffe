Namespace My.Resources

    ''
    '' The program's resources: the tray icon.
    ''
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ElnoTix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Cycle() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Cycle"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
