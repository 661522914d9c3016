' Wraps a folder in the document store as a COM-visible object whose settings are read from and
' written to the inherited Props map, and whose server operations all go through the shared _srv
' connection. Child lookups build an XML filter expression, send it with the folder's Id and
' IndexCardId to the query service, pass the reply through HandleResult, and wrap each returned
' XML node in the matching client class with this folder as parent. Move, copy and ACL calls
' replace the inherited Node with the server's reply.
Imports System.Xml

<ComClass(RDFolder.ClassId, RDFolder.InterfaceId, RDFolder.EventsId)> _
Partial Public Class RDFolder
	Inherits RDProperties

	''' <summary>
	''' These three GUIDs feed the ComClass attribute as the class, interface and events
	''' identifiers; changing any of them changes the COM identity that registered clients bind to.
	''' </summary>
	Public Const ClassId As String = "E1F468DE-B129-4891-998A-B839BB897BC5"
	Public Const InterfaceId As String = "62BF94B7-C691-475b-B458-56583B458875"
	Public Const EventsId As String = "00A65233-8976-4612-A755-37B5D45AB12C"

	''' <summary>
	''' Returns this same instance typed as the base class, so callers can reach base-class members
	''' through a reference of that type.
	''' </summary>
	Public Overloads ReadOnly Property BaseRDObject() As RDObject
		Get
			Return Me
		End Get
	End Property

	Public Overloads ReadOnly Property BaseSecuObject() As RDSecuObjects
		Get
			Return Me
		End Get
	End Property
	Public Overloads ReadOnly Property BaseProperties() As RDProperties
		Get
			Return Me
		End Get
	End Property
	Public ReadOnly Property IndexCardId() As String
		Get
			Return Props("indexCardId")
		End Get
	End Property
	Public Property SortField() As String
		Get
			Return Props("sortField")
		End Get
		Set(ByVal Value As String)
			Props("sortField") = Value
		End Set
	End Property
	Public Property SortMethod() As String
		Get
			Return Props("sortMethod")
		End Get
		Set(ByVal Value As String)
			Props("sortMethod") = Value
		End Set
	End Property
	Public Property FilterByOwner() As String
		Get
			Return Props("filterByOwner")
		End Get
		Set(ByVal Value As String)
			Props("filterByOwner") = Value
		End Set
	End Property
	Public Property EnableMinorVersion() As String
		Get
			Return Props("enableMinorVersion")
		End Get
		Set(ByVal Value As String)
			Props("enableMinorVersion") = Value
		End Set
	End Property
	Public Property ShowPageCount() As String
		Get
			Return Props("showPageCount")
		End Get
		Set(ByVal Value As String)
			Props("showPageCount") = Value
		End Set
	End Property
	Public Property IsPropagateIndex() As String
		Get
			Return Props("isPropagateIndex")
		End Get
		Set(ByVal Value As String)
			Props("isPropagateIndex") = Value
		End Set
	End Property

	Public Property MaxMajorVersion() As String
		Get
			Return Props("maxMajorVersion")
		End Get
		Set(ByVal Value As String)
			Props("maxMajorVersion") = Value
		End Set
	End Property
	Public Property MaxMinorVersion() As String
		Get
			Return Props("maxMinorVersion")
		End Get
		Set(ByVal Value As String)
			Props("maxMinorVersion") = Value
		End Set
	End Property

	''' <summary>
	''' Non-numeric or empty stored text reads as 0, e.g. "12" gives 12 and "" gives 0, so 0 also
	''' stands for no value set.
	''' </summary>
	Public Property QuotaSchemaId() As Long
		Get
			Dim str As String = Props("quotaSchemaId")
			If IsNumeric(str) Then
				Return CLng(str)
			Else
				Return 0
			End If
		End Get

		Set(ByVal Value As Long)
			Props("quotaSchemaId") = Value
		End Set
	End Property

	''' <summary>
	''' Read-only here; the same numeric parsing rule applies, with anything non-numeric giving 0.
	''' </summary>
	Public ReadOnly Property QuotaSize() As Long
		Get
			Dim str As String = Props("quotaSize")
			If IsNumeric(str) Then
				Return CLng(str)
			Else
				Return 0
			End If
		End Get
	End Property

	Public Property RuleId() As Long
		Get
			Dim str As String = Props("ruleId")
			If IsNumeric(str) Then
				Return CLng(str)
			Else
				Return 0
			End If
		End Get
		Set(ByVal Value As Long)
			Props("ruleId") = Value
		End Set
	End Property

	''' <summary>
	''' CBool is applied to the raw text with no empty check, so the stored value must be one CBool
	''' accepts, such as "True", "False" or a number.
	''' </summary>
	Public ReadOnly Property MarkDelete() As Boolean
		Get
			Return CBool(Props("markDelete"))
		End Get
	End Property
	Public ReadOnly Property OwnerName() As String
		Get
			' The stored value is split on commas and only the second part is used, e.g. "5,Owner"
			' gives "Owner"; a value with no comma or with more than one comma gives "".
			Dim ownerObjName = Props("ownerObjName").Split(Chr(Asc(",")))
			If ownerObjName.Length = 2 Then
				Return ownerObjName(1)
			Else
				Return ""
			End If
		End Get
	End Property
	Public ReadOnly Property IsPasswordProtected() As Boolean
		Get
			' An empty value counts as not protected, so CBool is only reached for non-empty text.
			If Props("isPasswordProtected") = "" Then
				Return False
			Else
				Return CBool(Props("isPasswordProtected"))

			End If
		End Get
	End Property

	Public Function GetChildFolderByName(ByVal name As String, Optional ByVal includeSubFolder As Boolean = False) As RDFolder
		' The filter matches objName equal to the given name (criteria type 2) and the type field
		' equal to 0, the value that GetChildObjects maps to folders.
		Dim str As String = "<Expression><Criteria><Name>S.objName</Name>" _
			 & "<Type>2</Type><Operator>=</Operator><Value>" & FormatXmlString(name) & "</Value></Criteria>" _
			 & "<Condition>And</Condition>" _
			 & "<Criteria><Name>S.type</Name><Type>0</Type>" _
			 & "<Operator>=</Operator><Value>0</Value></Criteria></Expression>"
		Dim xdoc As New XmlDocument
		xdoc.LoadXml(str)
		Dim node As XmlNode, node2 As XmlNode
		' Start 0 and count 1 ask for one row, so when several children share the name only the
		' first returned node is wrapped; includeSubFolder is passed through to widen the search
		' below direct children.
		node = _srv.HandleResult(_srv.QuerysObj.GetQueryObject(Id, IndexCardId, 0, 1, 0, includeSubFolder, "", True, xdoc.FirstChild))
		If node.ChildNodes.Count > 0 Then
			node2 = node.ChildNodes(0)
			Return New RDFolder(_srv, node2, Me)
		Else
			Return Nothing
		End If
	End Function
	Public Function GetChildDocumentByName(ByVal name As String, Optional ByVal includeSubFolder As Boolean = False) As RDDocument
		' Same filter as GetChildFolderByName except the type value is 1, the value
		' GetChildObjects maps to documents.
		Dim str As String = "<Expression><Criteria><Name>S.objName</Name>" _
			 & "<Type>2</Type><Operator>=</Operator><Value>" & FormatXmlString(name) & "</Value></Criteria>" _
			 & "<Condition>And</Condition>" _
			 & "<Criteria><Name>S.type</Name><Type>0</Type>" _
			 & "<Operator>=</Operator><Value>1</Value></Criteria></Expression>"
		Dim xdoc As New XmlDocument
		xdoc.LoadXml(str)
		Dim node As XmlNode, node2 As XmlNode
		node = _srv.HandleResult(_srv.QuerysObj.GetQueryObject(Id, IndexCardId, 0, 1, 0, includeSubFolder, "", True, xdoc.FirstChild))
		If node.ChildNodes.Count > 0 Then
			node2 = node.ChildNodes(0)
			Return New RDDocument(_srv, node2, Me)
		Else
			Return Nothing
		End If
	End Function

	Public Function GetChildObjects() As ArrayList
		Dim node As XmlNode, node2 As XmlNode
		' No filter expression is passed, so every child kind comes back; start and count are 0,
		' the same values GetChildFolders() uses for its full list.
		node = _srv.HandleResult(_srv.QuerysObj.GetQueryObject(Id, IndexCardId, 0, 0, 0, False, "", True, Nothing))
		Dim al As New ArrayList
		For Each node2 In node.ChildNodes
			' Each child node must carry a type attribute; 1, 0, 8 and 4 pick the wrapper class,
			' and a node with any other type is left out of the list.
			If node2.Attributes("type").Value = "1" Then
				al.Add(New RDDocument(_srv, node2, Me))
			ElseIf node2.Attributes("type").Value = "0" Then
				al.Add(New RDFolder(_srv, node2, Me))
			ElseIf node2.Attributes("type").Value = "8" Then
				al.Add(New RDPMProject(_srv, node2, Me))
			ElseIf node2.Attributes("type").Value = "4" Then
				al.Add(New RDWorkflowInstance(_srv, node2, Me))
			End If
		Next
		Return al
	End Function

	Public Function GetChildDocuments() As ArrayList
		Dim str As String = "<Expression>" _
			 & "<Criteria><Name>S.type</Name><Type>0</Type>" _
			 & "<Operator>=</Operator><Value>1</Value></Criteria>" _
			 & "</Expression>"
		Dim xdoc As New XmlDocument
		xdoc.LoadXml(str)

		Dim node As XmlNode, node2 As XmlNode
		node = _srv.HandleResult(_srv.QuerysObj.GetQueryObject(Id, IndexCardId, 0, 0, 0, False, "", True, xdoc.FirstChild))
		Dim al As New ArrayList
		For Each node2 In node.ChildNodes
			al.Add(New RDDocument(_srv, node2, Me))
		Next
		Return al
	End Function

	Public Function GetChildDocuments(ByVal start As Integer, ByVal count As Integer) As ArrayList
		Dim str As String = "<Expression>" _
			 & "<Criteria><Name>S.type</Name><Type>0</Type>" _
			 & "<Operator>=</Operator><Value>1</Value></Criteria>" _
			 & "</Expression>"
		Dim xdoc As New XmlDocument
		xdoc.LoadXml(str)

		Dim node As XmlNode, node2 As XmlNode
		' start and count go straight into the query's paging arguments, while the type = 1 filter
		' keeps the result to documents.
		node = _srv.HandleResult(_srv.QuerysObj.GetQueryObject(Id, IndexCardId, start, count, 0, False, "", True, xdoc.FirstChild))
		Dim al As New ArrayList
		For Each node2 In node.ChildNodes
			al.Add(New RDDocument(_srv, node2, Me))
		Next
		Return al
	End Function

	Public Function GetChildDocumentsList(ByVal criteria As String) As ArrayList
		' criteria is inserted as raw XML after an "and" condition, so it must be one or more
		' well-formed Criteria elements; otherwise LoadXml throws before any server call.
		Dim str As String = "<Expression>" _
			& "<Criteria><Name>S.type</Name><Type>0</Type><Operator>=</Operator><Value>1</Value></Criteria>" _
			& "<Condition>and</Condition>" _
			& criteria _
			& "</Expression>"
		Dim xdoc As New XmlDocument
		xdoc.LoadXml(str)

		Dim node As XmlNode, node2 As XmlNode
		node = _srv.HandleResult(_srv.QuerysObj.GetQueryObject(Id, IndexCardId, 0, 0, 0, False, "", True, xdoc.FirstChild))
		Dim al As New ArrayList
		For Each node2 In node.ChildNodes
			al.Add(New RDDocument(_srv, node2, Me))
		Next
		Return al
	End Function

	Public Function GetChildFolders() As ArrayList
		Return GetChildFolders(0, 0)
	End Function
	Public Function GetChildFolders(ByVal start As Integer, ByVal count As Integer) As ArrayList
		Dim node As XmlNode, node2 As XmlNode
		' Folders come from the folder service, not the query service, and each child is wrapped
		' by its element name, so RDFolder and RDPMProject nodes are kept and other elements are
		' dropped.
		node = _srv.HandleResult(_srv.FoldersObj.GetFolders(Id, start, count))
		Dim al As New ArrayList
		For Each node2 In node.ChildNodes

			If node2.Name = "RDFolder" Then
				al.Add(New RDFolder(_srv, node2, Me))
			ElseIf node2.Name = "RDPMProject" Then
				al.Add(New RDPMProject(_srv, node2, Me))
			End If
		Next
		Return al
	End Function

	Public Function AddNewDocument(ByVal name As String) As RDDocument
		' The document is built with no XML node and only its name set; nothing is sent to the
		' server here.
		Dim doc As New RDDocument(_srv, Nothing, Me)
		doc.Name = name
		Return doc
	End Function

	Public Function GetFoldeById(ByVal fId As String) As RDFolder
		Dim node As XmlNode, node2 As XmlNode
		node = _srv.HandleResult(_srv.FoldersObj.GetFolderById((fId)))
		If node.ChildNodes.Count > 0 Then
			node2 = node.ChildNodes(0)
			' The returned folder gets this folder as parent whatever its real position in the
			' tree.
			Return New RDFolder(_srv, node2, Me)
		Else
			Return Nothing
		End If
	End Function

	Public Function GetFolderFullPath() As ArrayList
		Dim node As XmlNode, node2 As XmlNode
		node = _srv.HandleResult(_srv.FoldersObj.GetFolderFullPath(Id))
		Dim al As New ArrayList
		For Each node2 In node.ChildNodes
			' Each path entry is built with no parent object.
			al.Add(New RDFolder(_srv, node2, Nothing))
		Next
		Return al
	End Function

	Public Overloads Sub moveFolder(ByVal pid As String)
		' The move uses the AlignToDestination option, and the reply replaces this object's Node
		' so later property reads see the server's state.
		Node = _srv.HandleResult(_srv.FoldersObj.MoveFolder(Id, pid, WSFolders.RDSecuMoveOption.AlignToDestination))
	End Sub
	Public Overloads Sub CopyFolder(ByVal pid As String)
		Node = _srv.HandleResult(_srv.FoldersObj.CopyFolder(Id, pid))
	End Sub
	Public Overloads Sub CopyACL()
		Node = _srv.HandleResult(_srv.SecuObjectsObj.CopyACL(Id))
	End Sub
	Public Function SetFolderPassword(ByVal oldPassword As String, ByVal newPassword As String) As String
		' The new password is passed twice, filling both the new and the confirmation arguments.
		Return _srv.FoldersObj.SetFolderPassword(Id, oldPassword, newPassword, newPassword)
	End Function
	Public Function VerifyFolderPassword(ByVal password As String) As String
		Return _srv.FoldersObj.VerifyFolderPassword(Id, password)
	End Function
	Public Function IsProtectedFolderUnlock() As Boolean
		' Unprotected folders return True at once without a server round trip.
		If Not IsPasswordProtected Then
			Return True
		End If
		Return _srv.FoldersObj.IsProtectedFolderUnlock(Id)
	End Function
	Public Function GetShareList() As ArrayList
		Dim folder As XmlNode
		' Unlike the other calls here, this reply is not passed through HandleResult before its
		' child nodes are read; only RDShareObject elements become list items.
		folder = _srv.SecuObjectsObj.GetShareObjects(Id)
		Dim al As New ArrayList
		For Each node As XmlNode In folder.ChildNodes
			If node.Name = "RDShareObject" Then
				al.Add(New RDShareObject(_srv, node, Me))
			End If

		Next
		Return al
	End Function

	Public Function CreateShare(ByVal userEmailList As String, ByVal linkLimit As Boolean, ByVal fromDate As String, ByVal toDate As String, ByVal allowRead As Boolean, ByVal allowEdit As Boolean, ByVal allowExport As Boolean, ByVal subject As String, ByVal message As String) As String
		Return _srv.CloudsObj.CreateFolderShare(Id, userEmailList, linkLimit, fromDate, toDate, allowRead, allowEdit, allowExport, subject, message)
	End Function
	Public Function BlockSender(ByVal uid As Long) As ArrayList
		Dim folder As XmlNode
		' Blocks the user with the given id and wraps the RDShareObject elements in the reply.
		folder = _srv.HandleResult(_srv.UserRolesObj.BlockUser(uid))
		Dim al As New ArrayList
		For Each node As XmlNode In folder.ChildNodes
			If node.Name = "RDShareObject" Then
				al.Add(New RDShareObject(_srv, node, Me))
			End If
		Next
		Return al
	End Function
	''' <summary>
	''' Block a share.
	''' </summary>
	Public Function BlockShare(ByVal shid As Long) As String
		Return _srv.UserRolesObj.BlockShare(shid)

	End Function
	Public Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef parent As RDObject)
		MyBase.New(srv, node, parent)
	End Sub
End Class
