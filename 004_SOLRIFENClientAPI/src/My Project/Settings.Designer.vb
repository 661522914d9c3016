Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The service addresses the proxies start with. RDServer sets the real address on every proxy
    ''' before its first call.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0")>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/querys.asmx")>  _
        Public ReadOnly Property Nordatra_ClientAPI_WSQuerys_Querys() As String
            Get
                Return CType(Me("Nordatra_ClientAPI_WSQuerys_Querys"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/auth.asmx")>  _
        Public ReadOnly Property Nordatra_ClientAPI_Auth_Auth() As String
            Get
                Return CType(Me("Nordatra_ClientAPI_Auth_Auth"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/auditLogs.asmx")>  _
        Public ReadOnly Property SOLRIFEN_ClientAPI_WSAuditLogs_AuditLogs() As String
            Get
                Return CType(Me("SOLRIFEN_ClientAPI_WSAuditLogs_AuditLogs"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/documents.asmx")>  _
        Public ReadOnly Property Nordatra_ClientAPI_Documents_Documents() As String
            Get
                Return CType(Me("Nordatra_ClientAPI_Documents_Documents"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/web.asmx")>  _
        Public ReadOnly Property SOLRIFEN_ClientAPI_WSWeb_Web() As String
            Get
                Return CType(Me("SOLRIFEN_ClientAPI_WSWeb_Web"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/workflows.asmx")>  _
        Public ReadOnly Property Nordatra_ClientAPI_WSWorkflows_Workflows() As String
            Get
                Return CType(Me("Nordatra_ClientAPI_WSWorkflows_Workflows"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/indexcards.asmx")>  _
        Public ReadOnly Property Nordatra_ClientAPI_WSIndexCards_IndexCards() As String
            Get
                Return CType(Me("Nordatra_ClientAPI_WSIndexCards_IndexCards"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/userroles.asmx")>  _
        Public ReadOnly Property Nordatra_ClientAPI_WSUserRoles_UserRoles() As String
            Get
                Return CType(Me("Nordatra_ClientAPI_WSUserRoles_UserRoles"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/propertyobjects.asmx")>  _
        Public ReadOnly Property Nordatra_ClientAPI_WSPropertyObjects_PropertyObjects() As String
            Get
                Return CType(Me("Nordatra_ClientAPI_WSPropertyObjects_PropertyObjects"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/services.asmx")>  _
        Public ReadOnly Property SOLRIFEN_ClientAPI_ServiceWS_Services() As String
            Get
                Return CType(Me("SOLRIFEN_ClientAPI_ServiceWS_Services"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/mfuhandler.asmx")>  _
        Public ReadOnly Property SOLRIFEN_ClientAPI_mfu_MFUHandler() As String
            Get
                Return CType(Me("SOLRIFEN_ClientAPI_mfu_MFUHandler"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/folders.asmx")>  _
        Public ReadOnly Property Nordatra_ClientAPI_WSFolders_Folders() As String
            Get
                Return CType(Me("Nordatra_ClientAPI_WSFolders_Folders"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/services/quota.asmx")>  _
        Public ReadOnly Property SOLRIFEN_ClientAPI_WSQuota_Quota() As String
            Get
                Return CType(Me("SOLRIFEN_ClientAPI_WSQuota_Quota"), String)
            End Get
        End Property
    End Class
End Namespace
