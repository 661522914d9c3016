''' <summary>
''' Represents an index card: a COM-visible object whose properties come from the inherited Props
''' map and whose field list is built once from the card's XML node. The card keeps its own server
''' reference, passes it to each index field it creates, and exposes the fields in node order by
''' position.
''' </summary>
<ComClass(RDIndexCard.ClassId, RDIndexCard.InterfaceId, RDIndexCard.EventsId)> _
Public Class RDIndexCard
	Inherits RDObject

	Public Const ClassId As String = "8494EACF-D047-49dc-9490-AFFB23E8E451"
	Public Const InterfaceId As String = "EBD0761D-22D9-4986-A139-92298D6EA999"
	Public Const EventsId As String = "72ABEA18-8F28-404a-9497-1290A92A69FB"
	Private _srv As RDServer
	Private _indexFieldList As List(Of RDIndexField)
	Public ReadOnly Property CardLevel() As ECardLevel
		Get
			' The stored text is converted to ECardLevel, which expects one of the values 0 to 3.
			Return Props("cardLevel")
		End Get
	End Property

	Public ReadOnly Property IndexFields() As List(Of RDIndexField)
		Get
			Return _indexFieldList
		End Get
	End Property

	Public ReadOnly Property indexFieldsCount() As Integer
		Get
			Return _indexFieldList.Count
		End Get
	End Property

	Public Enum ECardLevel
		Any = 0
		Master = 1
		Detail = 2
		Lookup = 3
	End Enum
	Public Overrides ReadOnly Property Id() As String
		Get
			' The card's identifier is read from the iId key.
			Return Props("iId")
		End Get
	End Property
	Public ReadOnly Property indexField(ByVal index As Integer) As RDIndexField
		Get
			' Zero-based position into the field list, in the order the child nodes appeared.
			Return _indexFieldList.Item(index)
		End Get
	End Property

	''' <summary>
	''' The index fields are the child elements of the card's node.
	''' </summary>
	Friend Sub New(ByRef srv As RDServer, ByRef node As Xml.XmlNode)
		' The card is created with no parent object, and each field receives this card as its
		' parent.
		MyBase.New(node, Nothing)
		_srv = srv
		_indexFieldList = New List(Of RDIndexField)
		For Each f As Xml.XmlNode In node.ChildNodes
			_indexFieldList.Add(New RDIndexField(srv, f, Me))
		Next
	End Sub
End Class
