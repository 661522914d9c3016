''' <summary>
''' One row of a lookup table, with values keyed "Field" plus field id. Update creates or changes
''' the row on the server and replaces Node with the server's reply. Delete removes the row, and
''' PreparePara builds the payload that Update sends.
''' </summary>
Public Class RDLookupItem
    Inherits RDXmlObject

    Private _srv As RDServer

    Public ReadOnly Property Id() As Long
        Get
            Return Props("id")
        End Get
    End Property

    Default Public ReadOnly Property GetValue(ByVal fieldId As Long) As String
        Get
            Return Props("Field" & fieldId)
        End Get
    End Property

    Public Sub SetValue(ByVal fieldId As Long, ByVal val As String)
        Props("Field" & fieldId) = val
    End Sub

    Public Sub Update()
        Dim parentLookup As RDLookup = _parent

        ' With no node the row is new and is added; otherwise it is updated by its id. PreparePara
        ' runs before Node is replaced, so it still sees the old node.
        If Node Is Nothing Then
            Node = _srv.HandleResult(_srv.IndexcardsObj.AddLookupItem(parentLookup.Id, PreparePara))
        Else
            Node = _srv.HandleResult(_srv.IndexcardsObj.UpdateLookupItem(parentLookup.Id, Id, PreparePara))
        End If
    End Sub

    Public Sub Delete()
        Dim parentLookup As RDLookup = _parent

        Dim v As String = _srv.IndexcardsObj.DeleteLookupItem(parentLookup.Id, Id)
        ' An empty reply means success; any other reply is taken as error text and thrown.
        If Not v = "" Then Throw New Exception(v)
    End Sub


    Friend Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef parent As RDLookup)
        MyBase.New(node, parent)
        _srv = srv
    End Sub

    ''' <summary>
    ''' The item's values as the Props element that AddLookupItem and UpdateLookupItem take, e.g.
    ''' "&lt;Props&gt;&lt;Field7&gt;abc&lt;/Field7&gt;&lt;/Props&gt;".
    ''' </summary>
    Private Function PreparePara() As String
        Dim doc As New XmlDocument
        Dim n As XmlNode = doc.CreateElement("Props")
        ' A new row sends every key held in _value. An existing row sends only node attributes
        ' whose names start with "Field", so attributes such as id stay out.
        If Node Is Nothing Then
            For Each k As String In _value.Keys
                n.AppendChild(doc.CreateElement(k)).InnerText = CStr(_value(k))
            Next
        Else
            For Each a As XmlAttribute In Node.Attributes
                If a.Name.StartsWith("Field") Then n.AppendChild(doc.CreateElement(a.Name)).InnerText = a.Value
            Next
        End If
        Return n.OuterXml
    End Function
End Class
