Option Strict On
Option Explicit On


Namespace My

    ''' <summary>
    ''' The web-service addresses that the proxies start from (ServiceInstance replaces the base).
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/Wic.Services/ParticipantServices.asmx")>  _
        Public ReadOnly Property Wic_LocalCache_ParticipantServices_ParticipantServices() As String
            Get
                Return CType(Me("Wic_LocalCache_ParticipantServices_ParticipantServices"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/Wic.Services/DataSyncServicesMIMETO.asmx")>  _
        Public ReadOnly Property Ralrivel_LocalCache_DataSyncServicesMIMETO_DataSyncServicesMIMETO() As String
            Get
                Return CType(Me("Ralrivel_LocalCache_DataSyncServicesMIMETO_DataSyncServicesMIMETO"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/Wic.Services/VendorAlertService.asmx")>  _
        Public ReadOnly Property Ralrivel_LocalCache_VendorAlertService_VendorAlertService() As String
            Get
                Return CType(Me("Ralrivel_LocalCache_VendorAlertService_VendorAlertService"),String)
            End Get
        End Property
    End Class
End Namespace
