''' <summary>
''' Represents a workflow instance whose values are read by key through the inherited Props lookup
''' and whose changes are sent back through the server object held in _srv. Status and CompleteDate
''' are returned as String here, unlike the typed task properties. AddNewAttachment builds an
''' RDDocument tied to this instance. Update submits the instance's Id, Name, Desc and toUpdateNode
''' to the server in a single call and passes the reply to HandleResult.
''' </summary>
<Microsoft.VisualBasic.ComClass("B86FC5C9-80CB-4820-95DF-7BCAE7C5B365", "376AA2EE-7550-4F2F-90D0-038161170208", "9CBC958D-6A89-4897-9925-9529B4C1425D")> _
Public Class RDWorkflowInstance
    Inherits RDProperties

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "B86FC5C9-80CB-4820-95DF-7BCAE7C5B365"
    Public Const InterfaceId As String = "376AA2EE-7550-4F2F-90D0-038161170208"
    Public Const EventsId As String = "9CBC958D-6A89-4897-9925-9529B4C1425D"
#End Region

    Public ReadOnly Property Comments() As String
        Get
            Return Props("comments")
        End Get
    End Property

    Public ReadOnly Property Status() As String
        Get
            Return Props("status")
        End Get
    End Property

    Public ReadOnly Property StatusMsg() As String
        Get
            Return Props("statusMsg")
        End Get
    End Property

    Public ReadOnly Property CompleteDate() As String
        Get
            Return Props("completeDate")
        End Get
    End Property

    Public ReadOnly Property TemplateId() As String
        Get
            Return Props("templateId")
        End Get
    End Property

    Public ReadOnly Property Result() As String
        Get
            Return Props("result")
        End Get
    End Property

    Public ReadOnly Property Priority() As Integer
        Get
            Return Props("priority")
        End Get
    End Property

    ''' <summary>
    ''' Builds the document with no XML node and this instance as its parent, then assigns the name
    ''' through the object initializer.
    ''' </summary>
    Public Function AddNewAttachment(ByVal name As String) As RDDocument
        Return New RDDocument(_srv, Nothing, Me) With {.Name = name}
    End Function

    ''' <summary>
    ''' The server reply is handed to HandleResult and not returned, so callers get no result value
    ''' from this method.
    ''' </summary>
    Public Sub Update()
        _srv.HandleResult(_srv.PropertyObjectsObj.UpdateProps(Id, Name, Desc, toUpdateNode))
    End Sub
    ''' <summary>
    ''' Public, unlike the Friend task constructors, so a caller outside the assembly can supply the
    ''' server, node and parent.
    ''' </summary>
    Public Sub New(ByRef srv As RDServer, ByRef node As Xml.XmlNode, ByRef parent As RDObject)
        MyBase.New(srv, node, parent)
    End Sub
End Class
