Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PicturesFolder() As String
            Get
                Return CType(Me("PicturesFolder"), String)
            End Get
            Set(ByVal value As String)
                Me("PicturesFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastImageShown() As String
            Get
                Return CType(Me("LastImageShown"), String)
            End Get
            Set(ByVal value As String)
                Me("LastImageShown") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property SubFolders() As Boolean
            Get
                Return CType(Me("SubFolders"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SubFolders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Stretch")> _
        Public Property LargestImageBehavior() As String
            Get
                Return CType(Me("LargestImageBehavior"), String)
            End Get
            Set(ByVal value As String)
                Me("LargestImageBehavior") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Center")> _
        Public Property SmallImageBehavior() As String
            Get
                Return CType(Me("SmallImageBehavior"), String)
            End Get
            Set(ByVal value As String)
                Me("SmallImageBehavior") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Tile")> _
        Public Property SmallestImageBehavior() As String
            Get
                Return CType(Me("SmallestImageBehavior"), String)
            End Get
            Set(ByVal value As String)
                Me("SmallestImageBehavior") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("256")> _
        Public Property SmallestImageSize() As Integer
            Get
                Return CType(Me("SmallestImageSize"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SmallestImageSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property autotime() As Boolean
            Get
                Return CType(Me("autotime"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("autotime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Minutes")> _
        Public Property cytp() As String
            Get
                Return CType(Me("cytp"), String)
            End Get
            Set(ByVal value As String)
                Me("cytp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("30")> _
        Public Property ccnum() As Integer
            Get
                Return CType(Me("ccnum"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ccnum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property chkdown() As Boolean
            Get
                Return CType(Me("chkdown"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("chkdown") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AutoStart() As Boolean
            Get
                Return CType(Me("AutoStart"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoStart") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ElnoTix.My.MySettings
            Get
                Return Global.ElnoTix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
