''' <summary>
''' Index field of an index card. Its values are read from and written to the node's attributes
''' through the Props property.
''' </summary>
<ComClass(RDIndexField.ClassId, RDIndexField.InterfaceId, RDIndexField.EventsId)> _
Public Class RDIndexField
    Inherits RDObject

#Region "COM GUIDs"
    Public Const ClassId As String = "E4DBFD9C-3BEC-458c-95BE-4B46DB8F2A6E"
    Public Const InterfaceId As String = "D35493FF-95DD-427a-BB66-C17AA4706CF4"
    Public Const EventsId As String = "E4258F79-2D73-4bb1-B5E9-6A3A13CBAA0A"
#End Region

    ''' <summary>
    ''' The setter stores the member's integer, and the getter converts the stored text back, so "3"
    ''' reads as Datetime.
    ''' </summary>
    Public Enum FieldType
        Numeric = 0
        Varchar = 1
        NVarchar = 2
        Datetime = 3
        Bool = 4
        [Integer] = 5
        Detail = 101
        Link = 102
    End Enum

    Private _srv As RDServer
    ''' <summary>
    ''' Set only by the constructor, so Lookup returns Nothing unless fieldLookup held a positive
    ''' number when the field was built.
    ''' </summary>
    Private _lookup As RDLookup
    ''' <remarks>如索引字段是下拉列表类型，则返回Lookup对象</remarks>
    Public ReadOnly Property Lookup() As RDLookup
        Get
            Return _lookup
        End Get
    End Property

    ''' <summary>
    ''' Reads "fiId" rather than the base class's "sId", so suId and ParentId lookups on other
    ''' objects are unaffected.
    ''' </summary>
    Public Overloads Overrides ReadOnly Property Id() As String
        Get
            Return Props("fiId")
        End Get
    End Property

    ''' <remarks>索引字段类型</remarks>
    Public Property IndexFieldType() As FieldType
        Get
            ' Props returns text, and CType turns numeric text into the enum; non-numeric text
            ' throws InvalidCastException.
            Return CType(Props("fieldType"), FieldType)
        End Get
        Set(ByVal Value As FieldType)
            Props("fieldType") = CInt(Value)
        End Set
    End Property

    ''' <remarks>字段长度</remarks>
    Public Property FieldLength() As Integer
        Get
            ' The attribute text must be numeric, or the conversion throws.
            Return CType(Props("fieldLength"), Integer)
        End Get
        Set(ByVal Value As Integer)
            Props("fieldLength") = Value
        End Set
    End Property

    ''' <remarks>默认值</remarks>
    Public Property FieldDefault() As String
        Get
            Return Props("fieldDefault")
        End Get
        Set(ByVal Value As String)
            Props("fieldDefault") = Value
        End Set
    End Property

    Public Property FieldPosition() As String
        Get
            Return Props("fieldPosition")
        End Get
        Set(ByVal Value As String)
            Props("fieldPosition") = Value
        End Set
    End Property

    Public Property FieldLookup() As String
        Get
            Return Props("fieldLookup")
        End Get
        Set(ByVal Value As String)
            Props("fieldLookup") = Value
        End Set
    End Property

    ''' <remarks>显示格式</remarks>
    Public Property FieldFormat() As String
        Get
            Return Props("fieldFormat")
        End Get
        Set(ByVal Value As String)
            Props("fieldFormat") = Value
        End Set
    End Property

    ''' <remarks>必填字段</remarks>
    Public Property FieldIsRequired() As Boolean
        Get
            ' Accepts "True"/"False" in any case, or numeric text where any non-zero value is
            ' True.
            Return CType(Props("fieldIsRequired"), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Props("fieldIsRequired") = Value
        End Set
    End Property

    ''' <remarks>是否为控件字段</remarks>
    Public ReadOnly Property IsControl() As Boolean
        Get
            ' Unlike FieldIsRequired, only the word true counts: " TRUE " is True, but "1" is
            ' False.
            Return (Props("isControl").ToString.ToLower.Trim = "true")
        End Get
    End Property


    ''' <remarks>多个取值</remarks>
    Public Property FieldIsMultiple() As Boolean
        Get
            Return CType(Props("fieldIsMultiple"), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Props("fieldIsMultiple") = Value
        End Set
    End Property

    ''' <remarks>对应卡片模板上的控件Id</remarks>
    Public ReadOnly Property RelateCardId() As Long
        Get
            Return CType(Props("relateCardId"), Long)
        End Get
    End Property

    ''' <remarks>是否是可编辑控件（只针对控件卡片有效）</remarks>
    Public ReadOnly Property IsEditable() As Boolean
        Get
            ' A missing or empty attribute counts as editable; only the exact text "0" gives
            ' False, so "false" still returns True.
            If String.IsNullOrEmpty(Props("isEditable")) Then Return True
            If Props("isEditable") = "0" Then Return False
            Return True
        End Get
    End Property

    Public ReadOnly Property LookupInputType() As Long
        Get
            ' CLng fails on empty or non-numeric text.
            Return CLng(Props("lookupInputType"))
        End Get
    End Property
    ''' <summary>
    ''' A field whose fieldLookup names a lookup gets that lookup from the server.
    ''' </summary>
    Friend Sub New(ByRef srv As RDServer, ByRef node As Xml.XmlNode, ByRef parent As RDIndexCard)
        ' The base constructor must run first, because FieldLookup below reads Props from the node
        ' it stores.
        MyBase.New(node, parent)
        _srv = srv
        ' AndAlso keeps CLng from running on non-numeric text. For example, "12" fetches lookup
        ' 12, while "0", "-1" or "abc" leave _lookup as Nothing.
        If IsNumeric(FieldLookup) AndAlso CLng(FieldLookup) > 0 Then
            _lookup = srv.GetLookupById(CLng(FieldLookup))
        End If
    End Sub
End Class
