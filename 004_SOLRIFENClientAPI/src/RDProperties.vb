' Holds one object's index values as a list of property nodes, each wrapped in an RDXmlObject,
' where the value for field id N lives in attribute FieldN. Reads by id scan the list in order,
' and writes by id update every node and also record the change in _modified. Writes by name go
' only to _modified. UpdateProps turns _modified into a Props element, sends it through
' PropertyObjectsObj.UpdateProps, replaces the list with the single reply and clears the pending
' changes. reload rebuilds the list from a node's children and discards pending changes.
Imports System.Xml

<ComClass(RDProperties.ClassId, RDProperties.InterfaceId, RDProperties.EventsId)> _
Partial Public Class RDProperties
    Inherits RDSecuObjects

#Region "COM GUIDs"
    Public Const ClassId As String = "C557C703-9D60-434d-8850-6E71890B524D"
    Public Const InterfaceId As String = "A050B04A-D8FB-4db1-BB47-77B8F2A5E829"
    Public Const EventsId As String = "6FE4F35F-2F96-43b1-B654-FFA01983691E"
#End Region

    ''' <summary>
    ''' Set by the Node setter from the first RDProperties child, after merging the Field attributes
    ''' of later RDProperties siblings into it.
    ''' </summary>
    Private _sysProps As RDXmlObject    '第一个Props节点将被作为系统Props返回，其他具有相同结构的节点以union方式提供只读支持
    Private _sysPropsList As List(Of RDXmlObject)
    ''' <summary>
    ''' Keys are Long for changes made by id and String for changes made by name; the Hashtable
    ''' keeps 5L and "5" apart.
    ''' </summary>
    Public _modified As New Hashtable    '如果是一个已更改过但尚未提交的属性，则以fieldId为key添加到这个列表中

    ''' <remarks>添加对节点重复使用时，系统Props的合并支持</remarks>
    Public Overrides Property Node() As XmlNode
        Get
            Return MyBase.Node
        End Get
        Set(ByVal Value As XmlNode)
            MyBase.Node = Value
            ' The first RDProperties child becomes the target node. Because Append replaces an
            ' attribute of the same name, a later sibling wins: Field3="a" followed by Field3="b"
            ' leaves "b". With no RDProperties child, newNode stays Nothing.
            If Not Value Is Nothing AndAlso Value.ChildNodes.Count > 0 Then
                Dim newNode As XmlNode = Nothing
                For Each n As XmlNode In Value.ChildNodes
                    If n.Name = "RDProperties" Then
                        If Not newNode Is Nothing Then
                            For Each a As XmlAttribute In n.Attributes
                                If a.Name.StartsWith("Field") Then
                                    newNode.Attributes.Append(newNode.OwnerDocument.CreateAttribute(a.Name)).Value = a.Value
                                End If
                            Next
                        Else
                            newNode = n
                        End If
                    End If
                Next
                _sysProps = New RDXmlObject(newNode, Me)
            End If
        End Set
    End Property

    Public Property Properties(ByVal fId As Long) As String
        Get
            For Each s As RDXmlObject In _sysPropsList
                ' The first non-empty value wins, so nodes [Field7="", Field7="x"] return "x"; if
                ' no node has a value, the result is "".
                If Not String.IsNullOrEmpty(s.Props("Field" & fId)) Then
                    Return s.Props("Field" & fId)
                End If
            Next
            Return ""
        End Get
        Set(ByVal Value As String)
            '更新系统属性（union可能带来）
            For Each s As RDXmlObject In _sysPropsList
                s.Props("Field" & fId) = Value
            Next
            ' Stored under a Long key, so toUpdateNode later emits a FieldN element.
            If _modified.ContainsKey(fId) Then
                _modified(fId) = Value
            Else
                _modified.Add(fId, Value)
            End If
        End Set
    End Property
    Public Property Properties(ByVal fieldName As String) As String
        Get
            ' Only changes made by name are checked here. Otherwise the name is turned into an id
            ' and the nodes are read, so an unknown name reads Field0.
            If _modified.ContainsKey(fieldName) Then
                Return CStr(_modified(fieldName))
            Else
                Return Properties(getFieldIdByName(fieldName))
            End If
        End Get
        Set(ByVal Value As String)
            ' Changes made by name do not touch the nodes, so Properties(id) does not show them
            ' until an update or reload.
            If _modified.ContainsKey(fieldName) Then
                _modified(fieldName) = Value
            Else
                _modified.Add(fieldName, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The id of the index field of that name on this object's index card, or 0 when there is none.
    ''' </summary>
    Private Function getFieldIdByName(ByVal fieldName As String) As Long
        ' Compares each index field's objName exactly, case included, and returns its fiId as a
        ' number.
        For Each f As RDIndexField In ObjIndexCard.IndexFields
            If f.Name = fieldName Then
                Return CLng(f.Id)
            End If
        Next
        Return 0
    End Function

    Public Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef parent As RDObject)
        MyBase.New(srv, node, parent)
        ' Must exist before reload, which clears it.
        _modified = New Hashtable
        reload(node)
    End Sub

    Public Function IsModified() As Boolean
        Return _modified.Count > 0
    End Function

    ''' <summary>
    ''' Long keys become FieldN elements, and String keys become element names through
    ''' XmlConvert.EncodeName, so "Due Date" becomes Due_x0020_Date.
    ''' </summary>
    Protected Function toUpdateNode() As XmlNode
        Dim doc As New XmlDocument
        Dim n As XmlNode = doc.CreateElement("Props")
        For Each i As Object In _modified.Keys
            If TypeOf i Is Long Then
                n.AppendChild(doc.CreateElement("Field" & i)).InnerText = CStr(_modified(i))
            Else
                n.AppendChild(doc.CreateElement(System.Xml.XmlConvert.EncodeName(CStr(i)))).InnerText = CStr(_modified(i))
            End If
        Next
        Return n
    End Function

    ''' <summary>
    ''' Sends the index values changed through Properties to the server.
    ''' </summary>
    Public Sub UpdateProps()
        updateProperty(_srv)
    End Sub

    Protected Sub updateProperty(ByRef srv As RDServer)
        ' No server call is made when nothing has changed.
        If _modified.Count > 0 Then
            ' The reply becomes the only entry in the list, replacing any other property nodes
            ' read before.
            Dim sResult As New RDXmlObject(srv.PropertyObjectsObj.UpdateProps(Id, "", "", toUpdateNode), Me)
            _sysPropsList = New List(Of RDXmlObject)
            _sysPropsList.Add(sResult)
            _modified.Clear()
        End If
    End Sub

    Friend Overridable Sub reload(ByRef n As XmlNode)
        If Not n Is Nothing Then
            ' Each child becomes one entry. With no children or no node, a single entry with no
            ' node is added, so the loops in Properties always have at least one entry to visit.
            If n.ChildNodes.Count > 0 Then
                _sysPropsList = New List(Of RDXmlObject)
                For Each i As XmlNode In n.ChildNodes
                    Dim po As New RDXmlObject(i, Me)
                    _sysPropsList.Add(po)
                Next
            Else
                _sysPropsList = New List(Of RDXmlObject)
                Dim po As New RDXmlObject(Nothing, Me)
                _sysPropsList.Add(po)
            End If
        Else
            _sysPropsList = New List(Of RDXmlObject)
            Dim po As New RDXmlObject(Nothing, Me)
            _sysPropsList.Add(po)
        End If

        ' Any pending changes are dropped, because the list now reflects only the new node.
        _modified.Clear()
    End Sub
End Class
