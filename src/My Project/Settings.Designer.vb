Option Strict On
Option Explicit On

Namespace My

    '''<summary>
    '''  The program's settings; the application-scoped values are read from applicationSettings in
    '''  MESSeries.exe.config.
    '''</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        '''<summary>The address of the update service (wsUpdateResource).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8090/wsUpdateResource/wsUpdateResource.asmx")>
        Public ReadOnly Property MESSeries_wsUpdateResource_wsUpdateResource() As String
            Get
                Return CType(Me("MESSeries_wsUpdateResource_wsUpdateResource"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.MESSeries.My.MySettings
            Get
                Return Global.MESSeries.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
