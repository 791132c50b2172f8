Namespace My

    ' DateMAJ holds the day of the next update check as yyyymmdd text. "0" offers the check at the
    ' first start.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property DateMAJ() As String
            Get
                Return CType(Me("DateMAJ"), String)
            End Get
            Set(value As String)
                Me("DateMAJ") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.ZENRAZO.My.MySettings
            Get
                Return Global.ZENRAZO.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
