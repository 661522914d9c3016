' Builds a lookup from a server XML node: the texts of the node's child elements become a fixed
' Options list, while item queries go to the server on every call. Each item method sends this
' lookup's Id through _srv.IndexcardsObj, passes the reply through _srv.HandleResult, and wraps
' each child node of the result in an RDLookupItem tied to this lookup. For Table and TableAccess
' lookups, GetIndexCard resolves the index card named by indexCardId and caches it.
Imports System.Xml

<ComClass(RDLookup.ClassId, RDLookup.InterfaceId, RDLookup.EventsId)> _
Public Class RDLookup
    Inherits RDXmlObject

#Region "COM GUIDs"
    Public Const ClassId As String = "DA55A21C-4704-4146-9B4A-3271FF3B3BF7"
    Public Const InterfaceId As String = "7D8CA19C-628E-43c3-9F55-548615E737B0"
    Public Const EventsId As String = "0A8E51D6-B366-49e1-A8FB-2F34A3D7E0FB"
#End Region
    Private _srv As RDServer

    ''' <summary>
    ''' Filled once from the construction node and not refreshed afterwards.
    ''' </summary>
    Private _options As ArrayList
    ''' <summary>
    ''' Caches the index card found by GetIndexCard.
    ''' </summary>
    Private _ic As RDIndexCard

#Region "Public Properties"
    Public ReadOnly Property Id() As String
        Get
            Return Props("lId")
        End Get
    End Property

    Public Property Name() As String
        Get
            Return Props("name")
        End Get
        Set(ByVal Value As String)
            Props("name") = Value
        End Set
    End Property

    Public Enum ELookupType
        Simple = 0
        Table = 1
        TableAccess = 2
    End Enum

    Public Property LookupType() As ELookupType
        Get
            Return CType(Props("lookupType"), ELookupType)
        End Get
        Set(ByVal Value As ELookupType)
            Props("lookupType") = CInt(Value)
        End Set
    End Property

    Public ReadOnly Property Options() As ArrayList
        Get
            Return _options
        End Get
    End Property

    Public ReadOnly Property OptionsCount() As Integer
        Get
            Return _options.Count
        End Get
    End Property

    ''' <summary>
    ''' Indexes straight into the list; an index outside 0 to OptionsCount-1 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public ReadOnly Property Options(ByVal index As Integer) As String
        Get
            Return CStr(_options(index))
        End Get
    End Property

    Public Function GetIndexCard() As RDIndexCard
        ' Simple lookups always return Nothing. If indexCardId is not numeric, _ic stays Nothing
        ' and each later call tries again.
        If _ic Is Nothing And (LookupType = ELookupType.Table Or LookupType = ELookupType.TableAccess) Then
            Dim icId As String = Props("indexCardId")
            If IsNumeric(icId) Then
                _ic = _srv.GetIndexcardById(CLng(icId))
            End If
        End If
        Return _ic
    End Function

    Public Function GetLookupItemsWithFilter(ByVal filterFieldName As String, ByVal filterText As String) As List(Of RDLookupItem)
        Dim n As XmlNode = _srv.HandleResult(_srv.IndexcardsObj.GetLookupItemsWithFilter(Id, filterFieldName, filterText))
        Dim r As New List(Of RDLookupItem)
        For Each a As XmlNode In n.ChildNodes
            r.Add(New RDLookupItem(_srv, a, Me))
        Next
        Return r
    End Function


    ''' <summary>
    ''' The expression, paging values and sort settings are passed unchanged to the server call.
    ''' </summary>
    Public Function GetLookupItemsWithExpression(ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As List(Of RDLookupItem)
        Dim n As XmlNode = _srv.HandleResult(_srv.IndexcardsObj.GetLookupItems(Id, expStr, offset, count, sortField, sortAsc))
        Dim r As New List(Of RDLookupItem)
        For Each a As XmlNode In n.ChildNodes
            r.Add(New RDLookupItem(_srv, a, Me))
        Next
        Return r
    End Function


    Public Function GetLookupItems(ByVal offset As Long, ByVal count As Long) As List(Of RDLookupItem)
        ' An empty expression and an empty sort field ask for items with no filter, from offset
        ' for up to count items.
        Dim n As XmlNode = _srv.HandleResult(_srv.IndexcardsObj.GetLookupItems(Id, "", offset, count, "", False))
        Dim r As New List(Of RDLookupItem)
        For Each a As XmlNode In n.ChildNodes
            r.Add(New RDLookupItem(_srv, a, Me))
        Next
        Return r

    End Function


    Public Function GetLookupItemById(ByVal itemId As Long) As RDLookupItem
        ' Builds a single criterion matching id to itemId; for 42 the value element holds 42. It
        ' then asks for at most one item at offset 0.
        Dim exp As String = String.Format("<Expression><Criteria><Name>id</Name><Type>0</Type><Operator>=</Operator><Value>{0}</Value></Criteria></Expression>", itemId)
        Dim n As XmlNode = _srv.HandleResult(_srv.IndexcardsObj.GetLookupItems(Id, exp, 0, 1, "", False))
        ' An empty result returns Nothing instead of throwing.
        If n.ChildNodes.Count > 0 Then
            Return New RDLookupItem(_srv, n.ChildNodes(0), Me)
        End If
        Return Nothing
    End Function
    Public Function CreateNewItem() As RDLookupItem
        ' A Nothing node gives an item with no server data, tied to this lookup.
        Return New RDLookupItem(_srv, Nothing, Me)
    End Function

    Public Function IsLookupModifiedAfter(ByVal d As Date) As Boolean
        ' The result is returned directly, without passing through HandleResult.
        Return _srv.IndexcardsObj.CheckLookupModifiedAfter(Id, d)
    End Function

#End Region

    ''' <summary>
    ''' The options are the texts of the node's child elements.
    ''' </summary>
    Friend Sub New(ByRef srv As RDServer, ByRef node As XmlNode)
        ' A lookup has no parent object, and its options come from the same node whose attributes
        ' Props reads.
        MyBase.New(node, Nothing)
        _srv = srv
        _options = New ArrayList
        For Each o As XmlNode In node.ChildNodes
            _options.Add(o.InnerText)
        Next
    End Sub
End Class
