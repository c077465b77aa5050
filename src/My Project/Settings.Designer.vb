Namespace My

    ''' <summary>
    ''' The program's settings; app.config overrides their defaults without a rebuild.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' The URL of the ChubCay web service (by default the stand-in service on this machine).
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8087/ChubCay.asmx")> _
        Public ReadOnly Property Freeport2_ChubCay_ChubCay() As String
            Get
                Return CType(Me("Freeport2_ChubCay_ChubCay"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Freeport2.My.MySettings
            Get
                Return Global.Freeport2.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
