Namespace My
    'The user settings Form1 reads and writes.
    Friend NotInheritable Class MySettings
        Inherits ApplicationSettingsBase

        Public Shared ReadOnly [Default] As MySettings = CType(Synchronized(New MySettings), MySettings)

        'Mono writes a setting that still holds its default as empty, so each gets its value again first.
        Public Overrides Sub Save()
            For Each setting As SettingsProperty In Properties
                Me(setting.Name) = Me(setting.Name)
            Next
            MyBase.Save()
        End Sub

        <UserScopedSetting(), DefaultSettingValue("True")> _
        Public Property cacheCheck() As Boolean
            Get
                Return CType(Me("cacheCheck"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("cacheCheck") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("Normal")> _
        Public Property formState() As FormWindowState
            Get
                Return CType(Me("formState"), FormWindowState)
            End Get
            Set(ByVal value As FormWindowState)
                Me("formState") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("0, 0")> _
        Public Property formLocation() As Point
            Get
                Return CType(Me("formLocation"), Point)
            End Get
            Set(ByVal value As Point)
                Me("formLocation") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("0, 0")> _
        Public Property formSize() As Size
            Get
                Return CType(Me("formSize"), Size)
            End Get
            Set(ByVal value As Size)
                Me("formSize") = value
            End Set
        End Property

        <UserScopedSetting(), DefaultSettingValue("http://localhost:8000/")> _
        Public Property imageSite() As String
            Get
                Return CType(Me("imageSite"), String)
            End Get
            Set(ByVal value As String)
                Me("imageSite") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
