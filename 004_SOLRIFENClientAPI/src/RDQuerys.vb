' Wraps the server's query object for COM callers: each listing or query method sends one request
' through `_srv.QuerysObj`, passes the reply through `_srv.HandleResult`, and turns the child
' nodes of the returned XML element into client objects. The typed listings (folders, documents,
' mixed objects) first empty a per-instance folder cache, then resolve each item's `parentId`
' through it, so items sharing a parent get one `RDFolder` fetched once per call. The query
' methods take a filter expression as XML and return the items together with the server-reported
' total in a `QueryResult`. The two count methods return the server's number directly, without
' `HandleResult`.
Imports System.Xml

<ComClass(RDQuerys.ClassId, RDQuerys.InterfaceId, RDQuerys.EventsId)>
Public Class RDQuerys
    Public Const ClassId As String = "BFBD3F2D-27BF-4B75-A285-F87A534E8EB4"
    Public Const InterfaceId As String = "62ABA1BB-F988-4B63-A21E-E8B53B516ECE"
    Public Const EventsId As String = "07915DDA-1F42-4636-B6C1-267178919DB1"

    ''' <summary>
    ''' One page of query items plus the total read from the reply's `TotalResult` attribute;
    ''' `ResultTotal` stays 0 when that attribute is absent or not numeric.
    ''' </summary>
    Public Class QueryResult
        Private _result As ArrayList
        Public Property Result As ArrayList
            Get
                Return _result
            End Get
            Set(value As ArrayList)
                _result = value
            End Set
        End Property

        Private _resultTotal As Long
        Public Property ResultTotal As Long
            Get
                Return _resultTotal
            End Get
            Set(value As Long)
                _resultTotal = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' 文件夹（RDFolder）、文档（RDDocument）集合
    ''' </summary>
    Public Function GetChildObject(ByVal Id As String) As ArrayList
        ' Sends zero for start and count, no thumbnail and an empty sort key, the same request the
        ' unpaged folder and document listings send; every child node becomes a plain `RDObject`
        ' with no parent, whatever its element name.
        Dim cir As XmlNode = _srv.HandleResult(_srv.QuerysObj.GetChildObject(Id, 0, 0, False, "", False))
        Dim ret As New ArrayList
        Dim i As XmlNode
        For Each i In cir.ChildNodes
            Dim p As New RDObject(i, Nothing)
            ret.Add(p)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' 文件夹（RDFolder）、文档（RDDocument）集合
    ''' </summary>
    Public Function GetChildObject(ByVal fId As String, ByVal start As Integer, ByVal count As Integer, thumbnail As Boolean, sortBy As String, sortAsc As Boolean) As ArrayList
        ' Forwards the paging and sort arguments unchanged; as in the unpaged overload, parents
        ' are not resolved and no node is filtered out.
        Dim cir As XmlNode = _srv.HandleResult(_srv.QuerysObj.GetChildObject(fId, start, count, thumbnail, sortBy, sortAsc))
        Dim ret As New ArrayList
        Dim i As XmlNode
        For Each i In cir.ChildNodes
            Dim p As New RDObject(i, Nothing)
            ret.Add(p)
        Next
        Return ret
    End Function

    Public Function GetChildObjectCount(ByVal fId As String) As Integer
        Return _srv.QuerysObj.GetChildObjectCount(fId)
    End Function

    ''' <summary>
    ''' Called at the start of each typed listing, so a cached folder only lives for the current
    ''' call and a later call fetches parents from the server again.
    ''' </summary>
    Private Sub InitFolderCache()
        _folderCache.Clear()
    End Sub

    ''' <summary>
    ''' Memoizes `_srv.GetFolderById` by id: in a listing of 20 documents in one folder, only the
    ''' first asks the server and all 20 share the same `RDFolder`. Callers pass the `parentId`
    ''' attribute text, converted implicitly to `Long`, so non-numeric text fails the conversion.
    ''' </summary>
    Private Function GetFolderById(ByVal id As Long) As RDFolder
        If Not _folderCache.ContainsKey(id) Then
            _folderCache.Add(id, _srv.GetFolderById(id))
        End If
        Return _folderCache(id)
    End Function

    Private _srv As RDServer
    Private _folderCache As New Dictionary(Of Long, RDFolder)
    Public Sub New(ByRef srv As RDServer)
        _srv = srv
    End Sub
    ''' <summary>
    ''' Keeps only `RDFolder` and `RDPMProject` nodes; each must carry a `parentId` attribute, or
    ''' reading `.Value` on the missing attribute throws.
    ''' </summary>
    Public Function GetChildFolders(ByVal Id As String) As ArrayList
        Dim cir As XmlNode = _srv.HandleResult(_srv.QuerysObj.GetChildObject(Id, 0, 0, False, "", False))
        InitFolderCache()
        Dim ret As New ArrayList
        Dim i As XmlNode
        For Each i In cir.ChildNodes
            Dim p As RDFolder
            If i.Name = "RDFolder" Then
                p = New RDFolder(_srv, i, GetFolderById(i.Attributes("parentId").Value))
                ret.Add(p)
            ElseIf i.Name = "RDPMProject" Then
                Dim prj As New RDPMProject(_srv, i, GetFolderById(i.Attributes("parentId").Value))
                ret.Add(prj)
            End If
        Next
        Return ret
    End Function
    ''' <summary>
    ''' Keeps only `RDDocument` nodes, each with its parent folder resolved through the cache.
    ''' </summary>
    Public Function GetChildDocuments(ByVal Id As String) As ArrayList
        Dim cir As XmlNode = _srv.HandleResult(_srv.QuerysObj.GetChildObject(Id, 0, 0, False, "", False))
        InitFolderCache()
        Dim ret As New ArrayList
        Dim i As XmlNode
        For Each i In cir.ChildNodes
            Dim p As RDDocument
            If i.Name = "RDDocument" Then
                p = New RDDocument(_srv, i, GetFolderById(i.Attributes("parentId").Value))
                ret.Add(p)
            End If
        Next
        Return ret
    End Function

    Public Function GetChildDocuments(ByVal Id As String, ByVal start As Integer, ByVal count As Integer) As ArrayList
        ' Unlike the unpaged overload, this passes `True` as the final sort flag while still
        ' sending an empty sort key.
        Dim cir As XmlNode = _srv.HandleResult(_srv.QuerysObj.GetChildObject(Id, start, count, False, "", True))
        InitFolderCache()
        Dim ret As New ArrayList
        Dim i As XmlNode
        For Each i In cir.ChildNodes
            Dim p As RDDocument
            If i.Name = "RDDocument" Then
                p = New RDDocument(_srv, i, GetFolderById(i.Attributes("parentId").Value))
                ret.Add(p)
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Mixed listing: documents, folders and projects are kept in server order with parents
    ''' resolved; any other element name is dropped.
    ''' </summary>
    Public Function GetChildObjects(ByVal Id As String, ByVal start As Integer, ByVal count As Integer) As ArrayList
        Dim cir As XmlNode = _srv.HandleResult(_srv.QuerysObj.GetChildObject(Id, start, count, False, "", False))
        InitFolderCache()
        Dim ret As New ArrayList
        Dim i As XmlNode
        For Each i In cir.ChildNodes
            If i.Name = "RDDocument" Then
                Dim p As New RDDocument(_srv, i, GetFolderById(i.Attributes("parentId").Value))
                ret.Add(p)
            Else
                If i.Name = "RDFolder" Then
                    Dim p As New RDFolder(_srv, i, GetFolderById(i.Attributes("parentId").Value))
                    ret.Add(p)
                ElseIf i.Name = "RDPMProject" Then
                    Dim prj As New RDPMProject(_srv, i, GetFolderById(i.Attributes("parentId").Value))
                    ret.Add(prj)
                End If
            End If

        Next
        Return ret
    End Function

    Public Function GetChildDocumentsList(ByVal Id As String, ByVal iId As String, ByVal criteria As String) As ArrayList
        ' ANDs a fixed criterion (`S.type` = 1) with the caller's text, spliced in raw, so
        ' criteria must be well-formed XML elements such as `<Criteria>…</Criteria>`; malformed
        ' text makes `LoadXml` throw before any request is sent.
        Dim xml As String = "<Expression><Criteria><Name>S.type</Name><Type>0</Type><Operator>=</Operator><Value>1</Value></Criteria><Condition>and</Condition>" + criteria + "</Expression>"
        Dim xmlDoc As XmlDocument = New XmlDocument
        xmlDoc.LoadXml(xml)
        ' The built string has no XML declaration, so `FirstChild` is the `Expression` element;
        ' subfolders are included and start and count are zero.
        Dim cir As XmlNode = _srv.HandleResult(_srv.QuerysObj.GetQueryObject(Id, iId, 0, 0, False, True, "", False, xmlDoc.FirstChild))
        InitFolderCache()
        Dim ret As New ArrayList
        Dim i As XmlNode
        For Each i In cir.ChildNodes
            Dim p As RDDocument
            If i.Name = "RDDocument" Then
                p = New RDDocument(_srv, i, GetFolderById(i.Attributes("parentId").Value))
                ret.Add(p)
            End If
        Next
        Return ret
    End Function
    Public Function GetQueryObject(ByVal fId As String, ByVal iId As String, ByVal start As Integer, _
                             ByVal count As Integer, thumbnail As Boolean, includeSubFolder As Boolean, _
                             sortBy As String, sortAsc As Boolean, expression As XmlNode) As QueryResult
        ' Query items get no parent folder, and `RDWFInstance` nodes become `RDWorkflowInstance`
        ' objects; any other element name is dropped.
        Dim cir As XmlNode = _srv.HandleResult(_srv.QuerysObj.GetQueryObject(fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, expression))
        Dim qr As New QueryResult
        Dim ret As New ArrayList
        Dim i As XmlNode
        For Each i In cir.ChildNodes
            If i.Name = "RDDocument" Then
                Dim p As New RDDocument(_srv, i, Nothing)
                ret.Add(p)
            Else
                If i.Name = "RDFolder" Then
                    Dim p As New RDFolder(_srv, i, Nothing)
                    ret.Add(p)
                ElseIf i.Name = "RDWFInstance" Then
                    Dim p As New RDWorkflowInstance(_srv, i, Nothing)
                    ret.Add(p)
                ElseIf i.Name = "RDPMProject" Then
                    Dim prj As New RDPMProject(_srv, i, Nothing)
                    ret.Add(prj)
                End If
            End If
        Next
        qr.Result = ret
        ' Copies the total only when present and `IsNumeric`: "125" gives 125, while a missing or
        ' empty attribute leaves 0.
        If Not cir.Attributes("TotalResult") Is Nothing AndAlso IsNumeric(cir.Attributes("TotalResult").Value) Then
            qr.ResultTotal = CType(cir.Attributes("TotalResult").Value, Long)
        End If
        Return qr
    End Function

    Public Function GetQueryObject(ByVal fId As String, ByVal iId As String, ByVal start As Integer, _
                           ByVal count As Integer, thumbnail As Boolean, includeSubFolder As Boolean, _
                           sortBy As String, sortAsc As Boolean, expression As String) As QueryResult
        Dim xmlDoc As XmlDocument = New XmlDocument
        ' `FirstChild` is used as the expression, so text that begins with an XML declaration
        ' would pass the declaration node instead of the root element.
        xmlDoc.LoadXml(expression)
        Return GetQueryObject(fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, xmlDoc.FirstChild)
    End Function

    Public Function GetQueryObjectCount(ByVal fId As String, ByVal iId As String,
                             includeSubFolder As Boolean, expression As String) As Integer
        Dim xmlDoc As XmlDocument = New XmlDocument
        xmlDoc.LoadXml(expression)
        ' The count is returned as the query object gives it, without `HandleResult`.
        Return _srv.QuerysObj.GetQueryObjectCount(fId, iId, includeSubFolder, xmlDoc.FirstChild)
    End Function
End Class
