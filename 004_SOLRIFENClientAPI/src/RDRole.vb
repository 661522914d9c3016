''' <summary>
''' Presents a role record as an `RDObject` whose values sit in the inherited `Props` store, built
''' from the XML node given to the constructor. The id comes from the `rId` key and the organization
''' from `oid`, the only settable value; each access flag is read from the key of the same name and
''' converted with `CType` at every read.
''' </summary>
<ComClass(RDRole.ClassId, RDRole.InterfaceId, RDRole.EventsId)>
Public Class RDRole
    Inherits RDObject
    Public Const ClassId As String = "D65776FA-333B-4446-BBBF-D8F2F665B944"
    Public Const InterfaceId As String = "12B89F38-A3AB-4678-A410-D7D119CAF97A"
    Public Const EventsId As String = "8E8B57BD-A473-441E-A9BA-3255D610FEB7"

    Private _srv As RDServer
    ''' <summary>
    ''' Reads the `rId` key rather than a generic id key.
    ''' </summary>
    Public Overrides ReadOnly Property Id As String
        Get
            Return Props("rId")
        End Get
    End Property

    Protected Overrides ReadOnly Property ObjectType As SOLRIFEN.ClientAPI.RDObject.RDObjectType
        Get
            Return RDObjectType.RDRole
        End Get
    End Property

    ''' <summary>
    ''' The setter stores the `Long` in `Props` under `oid`, and the getter converts whatever is
    ''' stored back with `CType`.
    ''' </summary>
    Public Property OrgnaizationId As Long
        Get
            Return CType(Props("oid"), Long)
        End Get
        Set(value As Long)
            Props("oid") = value
        End Set
    End Property

    ''' <summary>
    ''' Each flag is converted on every read, so a stored "True" string reads as `True` and later
    ''' changes to `Props` show through immediately.
    ''' </summary>
    Public ReadOnly Property AdminAccess As Boolean
        Get
            Return CType(Props("AdminAccess"), Boolean)
        End Get
    End Property
    Public ReadOnly Property AuditLogAccess As Boolean
        Get
            Return CType(Props("AuditLogAccess"), Boolean)
        End Get
    End Property
    Public ReadOnly Property RootFolderAccess As Boolean
        Get
            Return CType(Props("RootFolderAccess"), Boolean)
        End Get
    End Property
    Public ReadOnly Property UserRoleAccess As Boolean
        Get
            Return CType(Props("UserRoleAccess"), Boolean)
        End Get
    End Property
    Public ReadOnly Property TrashCanAccess As Boolean
        Get
            Return CType(Props("TrashCanAccess"), Boolean)
        End Get
    End Property

    Public ReadOnly Property IndexCardAccess As Boolean
        Get
            Return CType(Props("IndexCardAccess"), Boolean)
        End Get
    End Property

    Public ReadOnly Property FolderAccess As Boolean
        Get
            Return CType(Props("FolderAccess"), Boolean)
        End Get
    End Property

    ''' <summary>
    ''' Creatable only within this assembly; passes `Nothing` as the base class's second argument,
    ''' as the generic listings do.
    ''' </summary>
    Friend Sub New(ByRef srv As RDServer, ByRef node As Xml.XmlNode)
        MyBase.New(node, Nothing)
        _srv = srv
    End Sub
End Class
