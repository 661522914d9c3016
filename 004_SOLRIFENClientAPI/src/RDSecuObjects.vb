Imports System.Runtime.InteropServices
Imports System.Xml

''' <summary>
''' COM-visible secured object that reads its own XML properties and makes server calls through
''' _srv.SecuObjectsObj for relations, comments and ACLs. It caches its index card, its access
''' rights and its ACL list.
''' </summary>
<ComClass(RDSecuObjects.ClassId, RDSecuObjects.InterfaceId, RDSecuObjects.EventsId)> _
Public Class RDSecuObjects
    Inherits RDObject

#Region "COM GUIDs"
    Public Const ClassId As String = "D86EC791-BDBA-43D8-90BE-23AE13EDE025"
    Public Const InterfaceId As String = "9E21F2AC-23D7-4C7C-8A60-699C4B331CAC"
    Public Const EventsId As String = "243A3310-B5AF-49BB-909B-CA1DE648E27B"
#End Region

    ''' <summary>
    ''' Both are built on the first property read and kept for this object's lifetime, so later
    ''' server-side changes are not reflected.
    ''' </summary>
    Private _access As RDAccess
    Private _objIndexCard As RDIndexCard

    Public ReadOnly Property ObjIndexCardId As String
        Get
            Dim result As String = Props("objIndexCardId")
            Return result
        End Get
    End Property

    Public ReadOnly Property ObjIndexCard As RDIndexCard
        Get
            If _objIndexCard Is Nothing Then
                ' The id text is converted to Long with CType, and the card fetched from the
                ' server is reused on later reads.
                _objIndexCard = _srv.GetIndexcardById(CType(ObjIndexCardId, Long))
            End If
            Return _objIndexCard
        End Get
    End Property


    Public ReadOnly Property RootId As Long
        Get
            Dim result As Long = Props("rootId")
            Return result
        End Get
    End Property

    Public ReadOnly Property ActiveAccess As RDAccess
        Get
            If _access Is Nothing Then
                ' ActiveAccessCode is converted to ULong and wrapped; IsAccess changes on the
                ' returned RDAccess alter only this cached copy, not the server.
                _access = New RDAccess(CType(Props("ActiveAccessCode"), ULong))
            End If
            Return _access
        End Get
    End Property

    Public ReadOnly Property isInherit As Boolean
        Get
            Dim result As Boolean = Props("isInherit")
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Assigned in the constructor; every server call made by this class goes through it.
    ''' </summary>
    Protected _srv As RDServer
    ''' <summary>
    ''' Nothing, or an empty list, means the next GetAllACL call fetches from the server.
    ''' </summary>
    Private _aclList As List(Of RDACL)

    ''' <summary>
    ''' The server signals success with an empty string; any other text becomes the message of the
    ''' thrown exception.
    ''' </summary>
    Public Sub Restore()
        Dim rs As String = _srv.SecuObjectsObj.Restore(Me.Id)
        If rs <> "" Then
            Throw New Exception(rs)
        End If

    End Sub

    Public Function AddRelation(ids As String) As String
        Dim result As String = _srv.SecuObjectsObj.AddRelation(Me.Id, ids)
        If result <> "" Then
            Throw New Exception(result)
        End If
        ' Reached only when result is empty, so a successful call returns "".
        Return result
    End Function

    Public Function GetRelations() As List(Of RDDocument)
        Dim objs As New List(Of RDDocument)
        ' HandleResult turns the server reply into a node; each of its children becomes an
        ' RDDocument built with no parent.
        Dim node As XmlNode = _srv.HandleResult(_srv.SecuObjectsObj.GetRelations(Id))
        For Each n As XmlNode In node.ChildNodes
            Dim obj As New RDDocument(_srv, n, Nothing)
            objs.Add(obj)
        Next
        Return objs
    End Function
    Public Function GetComments() As List(Of RDComment)
        Dim objs As New List(Of RDComment)
        Dim node As XmlNode = _srv.HandleResult(_srv.SecuObjectsObj.GetComments(Me.Id))
        For Each n As XmlNode In node.ChildNodes
            ' Each comment is created with this object as its parent.
            Dim obj As New RDComment(n, Me)
            objs.Add(obj)
        Next
        Return objs
    End Function
    Public Function GetDeltaComments(comId As Long) As List(Of RDComment)
        Dim objs As New List(Of RDComment)
        Dim node As XmlNode = _srv.HandleResult(_srv.SecuObjectsObj.GetDeltaComments(Me.Id, comId))
        For Each n As XmlNode In node.ChildNodes
            Dim obj As New RDComment(n, Me)
            objs.Add(obj)
        Next
        Return objs
    End Function

    Public Function AddComment(relateId As Long, comment As String) As RDComment
        ' The server replies with the single new comment node, which is wrapped directly instead
        ' of being read as a list.
        Dim node As XmlNode = _srv.HandleResult(_srv.SecuObjectsObj.AddComment(Me.Id, relateId, comment))
        Dim obj As New RDComment(node, Me)
        Return obj
    End Function
    Friend Sub DeleteComment(comId As Long)
        Dim result As String = _srv.SecuObjectsObj.DeleteComment(Me.Id, comId)
        If result <> "" Then
            Throw New Exception(result)
        End If
    End Sub

    Public Function AddACLV2(suId As String, rflId As Long, plId As Long) As RDACL
        Dim node As XmlNode = _srv.HandleResult(_srv.SecuObjectsObj.AddACLV2(Id, suId, rflId, plId))
        Dim acl As New RDACL(_srv, node)
        ' Dropping the cache makes the next GetAllACL call refetch the list, including the new
        ' entry.
        _aclList = Nothing
        Return acl
    End Function

    Public Function GetAllACL() As List(Of RDACL)
        ' An empty cached list counts as not cached, so an object with no ACLs queries the server
        ' on every call.
        If _aclList IsNot Nothing AndAlso _aclList.Count > 0 Then
            Return _aclList
        End If

        Dim node As XmlNode = _srv.HandleResult(_srv.SecuObjectsObj.GetAllACL(Id))
        Dim aclList As New List(Of RDACL)
        For n As Integer = 0 To node.ChildNodes.Count - 1
            Dim acl As New RDACL(_srv, node.ChildNodes(n))
            aclList.Add(acl)
        Next
        _aclList = aclList
        Return _aclList
    End Function

    ''' <summary>
    ''' Remove Access Control List
    ''' </summary>
    Public Sub RemoveACL(acl As RDACL)
        ' The server removes the entry by its aid and replies with the remaining ACLs; the cache
        ' is replaced with that reply, so no extra fetch is needed.
        Dim node As XmlNode = _srv.HandleResult(_srv.SecuObjectsObj.RemoveACL(Id, acl.aid))
        Dim aclList As New List(Of RDACL)
        For n As Integer = 0 To node.ChildNodes.Count - 1
            Dim a As New RDACL(_srv, node.ChildNodes(n))
            aclList.Add(a)
        Next
        _aclList = aclList
    End Sub

    ''' <summary>
    ''' One ACL entry as returned in the server's XML, exposed as read-only properties over that
    ''' node.
    ''' </summary>
    Public Class RDACL
        Inherits RDObject
        Private _srv As RDServer
        Public Overrides ReadOnly Property Id As String
            Get
                ' Overrides the base Id so that it is read from "sId".
                Dim result As String = Props("sId")
                Return result
            End Get
        End Property

        Public ReadOnly Property uId As Long
            Get
                Dim result As Long = Props("uId")
                Return result
            End Get
        End Property

        Public ReadOnly Property plId As Long
            Get
                Dim result As Long = Props("plId")
                Return result
            End Get
        End Property

        Public ReadOnly Property rflId As Long
            Get
                Dim result As Long = Props("rflId")
                Return result
            End Get
        End Property
        Public ReadOnly Property accessCode As String
            Get
                Dim result As String = Props("accessCode")
                Return result
            End Get
        End Property
        Public ReadOnly Property denyCode As String
            Get
                Dim result As String = Props("denyCode")
                Return result
            End Get
        End Property

        Public ReadOnly Property rId As Long
            Get
                Dim result As Long = Props("rId")
                Return result
            End Get
        End Property

        Public ReadOnly Property Type As Integer
            Get
                Dim result As Integer = Props("type")
                Return result
            End Get
        End Property
        Public ReadOnly Property ReadAccess As Boolean
            Get
                ' Each access flag is True only when its value equals 1; any other value reads as
                ' False.
                Return Props("ReadAccess") = 1
            End Get
        End Property

        Public ReadOnly Property WriteAccess As Boolean
            Get
                Return Props("WriteAccess") = 1
            End Get
        End Property

        Public ReadOnly Property DeleteAccess As Boolean
            Get
                Return Props("DeleteAccess") = 1
            End Get
        End Property

        Public ReadOnly Property PrintAccess As Boolean
            Get
                Return Props("PrintAccess") = 1
            End Get
        End Property

        Public ReadOnly Property ExportAccess As Boolean
            Get
                Return Props("ExportAccess") = 1
            End Get
        End Property

        Public ReadOnly Property ManageAccess As Boolean
            Get
                Return Props("ManageAccess") = 1
            End Get
        End Property

        Public ReadOnly Property FolderWriteAccess As Boolean
            Get
                Return Props("FolderWriteAccess") = 1
            End Get
        End Property

        Public ReadOnly Property FolderDeleteAccess As Boolean
            Get
                Return Props("FolderDeleteAccess") = 1
            End Get
        End Property

        Public ReadOnly Property IndexAccess As Boolean
            Get
                Return Props("IndexAccess") = 1
            End Get
        End Property

        Public ReadOnly Property CreateDocumentAccess As Boolean
            Get
                Return Props("CreateDocumentAccess") = 1
            End Get
        End Property

        Public ReadOnly Property uIdName As String
            Get
                Dim result As String = Props("uIdName")
                Return result
            End Get
        End Property

        Public ReadOnly Property aid As String
            Get
                Dim result As String = Props("aid")
                Return result
            End Get
        End Property

        ''' <summary>
        ''' The role name is read from the "name" key.
        ''' </summary>
        Public ReadOnly Property RoleName As String
            Get
                Dim result As String = Props("name")
                Return result
            End Get
        End Property

        Public ReadOnly Property index As Integer
            Get
                Dim result As Integer = Props("index")
                Return result
            End Get
        End Property


        ''' <summary>
        ''' Built with no parent; the entry keeps its own server reference.
        ''' </summary>
        Public Sub New(ByRef srv As RDServer, ByRef node As XmlNode)
            MyBase.New(node, Nothing)
            _srv = srv
        End Sub
    End Class

    ''' <summary>
    ''' srv is stored for every server call that this object's methods make.
    ''' </summary>
    Public Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef parent As RDObject)
        MyBase.New(node, parent)
        _srv = srv
    End Sub
End Class
