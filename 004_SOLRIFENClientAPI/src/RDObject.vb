' A base wrapper for server objects held as XML nodes: most properties read or write named
' attributes through the inherited Props, while Tag keeps caller data only in memory. suId joins
' the numeric ObjectType with Id into one key, and subclasses change that key by overriding
' ObjectType or Id, as RDIndexField does for Id.
Option Strict On

<ComClass(RDObject.ClassId, RDObject.InterfaceId, RDObject.EventsId)> _
Public Class RDObject
    Inherits RDXmlObject

#Region "COM GUIDs"
    Public Const ClassId As String = "538E0BA5-878C-418d-9E69-DAA46D9175E1"
    Public Const InterfaceId As String = "36999FCF-F08E-4246-B157-7F9AB1F85390"
    Public Const EventsId As String = "D550DBBD-BC2D-4e01-B906-8C69407EC8E9"
#End Region

    Public Enum RDObjectType
        RDAny = 0
        RDUser = 1
        RDRole = 2
        RDSecuObject = 3
        RDIndexCard = 4
        RDIndexField = 5
        RDAttachment = 6
        RDAuditLog = 7
        RDPMEvent = 8
        RDPMLog = 9
        RDVersion = 10
        RDLDAPUser = 11
        RDOrganizationChart = 12
        ''' <remarks>权限级别</remarks>
        RDPermissionLevel = 13
        RDLookup = 14
        RDRoleFunctionalLevel = 15
    End Enum

    Protected Overridable ReadOnly Property ObjectType() As RDObjectType
        Get
            ' The default for classes that do not override it.
            Return RDObjectType.RDUser
        End Get
    End Property

    Public ReadOnly Property suId() As String
        Get
            ' For example, RDUser with Id "25" gives "1#25".
            Return CInt(ObjectType) & "#" & Id
        End Get
    End Property

 
    ''' <summary>
    ''' Overridable so that subclasses can read their id from another attribute.
    ''' </summary>
    Public Overridable ReadOnly Property Id() As String
        Get
            Return Props("sId")
        End Get
    End Property

    ''' <summary>
    ''' Not written to the node, so it is lost when the wrapper is rebuilt.
    ''' </summary>
    Private _Tag As Object
    Public Property Tag() As Object
        Get
            Return _Tag
        End Get
        Set(ByVal Value As Object)
            _Tag = Value
        End Set
    End Property

    ''' <remarks>文件夹类型的父级ID</remarks>
    Public ReadOnly Property ParentId() As String
        Get
            ' A parent's sId takes priority over this node's parentId attribute. It is read
            ' directly from the parent's Props, not through an overridden Id. With no parent and
            ' no node, the result is "0".
            If Not _parent Is Nothing Then
                Return _parent.Props("sId")
            ElseIf Node Is Nothing Then
                Return CStr(0)
            Else
                Return Props("parentId")
            End If
        End Get
    End Property

    ''' <remarks>所有者Id</remarks>
    Public ReadOnly Property OwnerId() As String
        Get
            Return Props("ownerId")
        End Get
    End Property

    ''' <remarks>名称</remarks>
    Public Property Name() As String
        Get
            Return Props("objName")
        End Get
        Set(ByVal Value As String)
            Props("objName") = Value
        End Set
    End Property

    ''' <remarks>描述</remarks>
    Public Property Desc() As String
        Get
            Return Props("objDesc")
        End Get
        Set(ByVal Value As String)
            Props("objDesc") = Value
        End Set
    End Property

    ''' <remarks>创建时间</remarks>
    Public ReadOnly Property CreateDate() As String
        Get
            Return Props("createDate")
        End Get
    End Property

    ''' <remarks>修改时间</remarks>
    Public ReadOnly Property ModifyDate() As String
        Get
            Return Props("modifyDate")
        End Get
    End Property

    Public Enum SecuType
        RDFolder = 0
        RDDocument = 1
        ''' <remarks>流程实例</remarks>
        RDWFInstance = 4
        ''' <remarks>查询</remarks>
        RDQuerys = 5
        RDPMProject = 8
        RDLink = 9
    End Enum
    Public ReadOnly Property Type() As SecuType
        Get
            ' A number that has no named member still converts without error, but non-numeric text
            ' throws.
            Return CType(Props("type"), SecuType)
        End Get
    End Property
    Friend Sub New(ByRef node As System.Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub
End Class
