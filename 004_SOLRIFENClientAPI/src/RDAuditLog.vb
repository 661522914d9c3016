''' <summary>
''' Wraps one audit log entry received as XML and exposes it to .NET and COM callers as read-only
''' properties. Each getter reads a named value through the inherited Props and converts it to the
''' declared return type when the getter runs. LogType turns the stored number into an
''' EAuditLogEvent member. Instances are built only inside this assembly, from an XML node and its
''' parent object.
''' </summary>
<ComClass(RDAuditLog.ClassId, RDAuditLog.InterfaceId, RDAuditLog.EventsId)> _
Public Class RDAuditLog
    Inherits RDObject

    ''' <summary>
    ''' ComClass registers the class, its interface and its events under these three fixed GUIDs, so
    ''' changing any of them breaks COM clients built against the registered identifiers.
    ''' </summary>
    Public Const ClassId As String = "4F3B5D00-8676-49D1-A428-C98763E68543"
    Public Const InterfaceId As String = "32458ED6-F1C5-4B48-AC45-9721E8B3F9F8"
    Public Const EventsId As String = "CFB3C2DE-33F7-4BEF-AC89-41716DE68E22"

    Public ReadOnly Property LogIP() As String
        Get
            ' Props is keyed by the XML attribute name, so "logIp" must match the server's
            ' spelling exactly, including case.
            Return Props("logIp")
        End Get
    End Property

    Public ReadOnly Property LogType() As EAuditLogEvent
        Get
            ' The stored number maps to the enum by position: 0 reads as LoginFail, 8 as
            ' CreateFolder and 21 as OperationComplete.
            Return Props("logType")
        End Get
    End Property

    Public ReadOnly Property originalValue() As String
        Get
            Return Props("originalValue")
        End Get
    End Property

    Public ReadOnly Property newValue() As String
        Get
            Return Props("newValue")
        End Get
    End Property

    Public ReadOnly Property targetPath() As String
        Get
            Return Props("targetPath")
        End Get
    End Property

    ''' <summary>
    ''' Non-string values such as this one are converted when read, so a value that is not numeric
    ''' raises an exception here rather than when the object is built.
    ''' </summary>
    Public ReadOnly Property authorizedBy() As Long
        Get
            Return Props("authorizedBy")
        End Get
    End Property

    Public ReadOnly Property oFid() As Long
        Get
            Return Props("oFid")
        End Get
    End Property

    Public ReadOnly Property nFid() As Long
        Get
            Return Props("nFid")
        End Get
    End Property

    Public ReadOnly Property RootId() As Long
        Get
            Return Props("rootId")
        End Get
    End Property


    ''' <summary>
    ''' Members take implicit values from 0 upward in declaration order, so inserting or reordering
    ''' a member shifts every later number and misreads stored log types; new members belong at the
    ''' end.
    ''' </summary>
    Public Enum EAuditLogEvent
        LoginFail
        LoginSuccess
        CreateUser
        UpdateUser
        DeleteUser
        CreateGroup
        UpdateGroup
        DeleteGroup
        CreateFolder
        UpdateFolder
        MoveFolder
        DeleteFolder
        CreateDocument
        UpdateDocument
        MoveDocument
        DeleteDocument
        CheckOutDocument
        CheckInDocument
        PublishDocument
        UnlockDocument
        AccessDocumentContent
        OperationComplete
        CreateOrganization
        UpdateOrganization
        DeleteOrganization
        CreateLDAP
        UpdateLDAP
        DeleteLDAP
        CreateLookup
        UpdateLookup
        DeleteLookup
        CreateSearchKeyword
        UpdateSearchKeyword
        DeleteSearchKeyword
        CreateApeosDevice
        UpdateApeosDevice
        DeleteApeosDevice
        PurgeDocument
        PurgeFolder
        PurgeProcess
        PurgeQuery
        RestoreObject
        FailAccessDocumentContent
        Logoff
        AddACL
        UpdateACL
        DeleteACL
        CreateIndexcard
        UpdateIndexcard
        DeleteIndexcard
        CreateQuery
        UpdateQuery
        DeleteQuery
        CreateProcess
        UpdateProcess
        DeleteProcess
        CreatePrinter
        UpdatePrinter
        DeletePrinter
        PurgePrinter
        AssignUserToRole
        RemoveUserFromRole
        CreateShareObject
        UpdateShareObject
        DeleteShareObject
        RestoreVersion
        PurgeVersion
        UpdateThumbnail
        PurgeIndexcard
        RestoreIndexcard
        AddAnnotation
        UpdateAnnotation
        DeleteAnnotation
        PrintDocument
        ViewerContentAccess
        CreateCalendar
        UpdateCalendar
        DeleteCalendar
        PurgeCalendar
        CreateEvent
        UpdateEvent
        DeleteEvent
        TaskResponseBySystem
        PreviewDocument
        AssignRoleToRole
        RemoveRoleFromRole
        AddOrganizationChart
        UpdateOrganizationChart
        DeleteOrganizationChart
        AddComment
        DeleteComment
        CreateQuotaSchema
        UpdateQuotaSchema
        DeleteQuotaSchema
        CreateQuotaSchemaRule
        UpdateQuotaSchemaRule
        DeleteQuotaSchemaRule
        CreatePermissionLevel
        UpdatePermissionLevel
        DeletePermissionLevel
        CreateSequence
        UpdateSequence
        DeleteSequence
        CreateDefaultRule
        UpdateDefaultRule
        DeleteDefaultRule
        CreateDefaultRulePattern
        UpdateDefaultRulePattern
        DeleteDefaultRulePattern
        CreateLDAPRule
        UpdateLDAPRule
        DeleteLDAPRule
        CreateIndexField
        UpdateIndexField
        DeleteIndexField
        CreateLink
        UpdateLink
        DeleteLink
        MoveLink
        MoveQuery
        CreateMobileControl
        UpdateMobileControl
        DeleteMobileControl
    End Enum

    ''' <summary>
    ''' Friend keeps construction inside this assembly; callers only receive instances built from
    ''' server XML.
    ''' </summary>
    Friend Sub New(ByRef node As Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub
End Class
