' Client-side proxy operations for a SOAP document service. Each remote operation gets a blocking
' function and a pair of Async subs. The blocking function calls the base protocol's Invoke and
' casts the first result slot. For the async path, the Async overload first binds a per-operation
' callback field to a private On...OperationCompleted method if that field is still Nothing, and
' then calls InvokeAsync. When the response arrives, that method wraps the
' InvokeCompletedEventArgs in typed event args, but only if a handler is attached. The only
' per-instance state these calls share is those callback fields and the event handler lists;
' results come back as XmlNode, String or Byte(), and byte arrays travel as base64 inside the XML.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Declaring an event in Visual Basic also creates a hidden field named after it with an
        ''' Event suffix. The completion callbacks in this class test such fields (for example
        ''' GetDocumentByIdCompletedEvent) against Nothing to see whether any handler is attached.
        ''' </summary>
        Public Event GetParentFolderAccessCompleted As GetParentFolderAccessCompletedEventHandler
        
        Public Event ForceOCRCompleted As ForceOCRCompletedEventHandler
        
        Public Event ForceStopJointEditCompleted As ForceStopJointEditCompletedEventHandler
        
        Public Event GetOngoingWorkflowCountCompleted As GetOngoingWorkflowCountCompletedEventHandler
        
        ''' <summary>
        ''' The attribute gives the SOAPAction value and the request and response namespaces.
        ''' Literal use with Wrapped style serializes the parameters, without SOAP encoding, as
        ''' child elements of one element named after the operation. The parameter names are
        ''' therefore element names the server expects, so renaming dId changes the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetDocumentById", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentById(ByVal dId As Long) As System.Xml.XmlNode
            ' Invoke looks up this method's serialization metadata by the name string, so the
            ' string must stay identical to the function's name. The call blocks until the
            ' response arrives, and it throws on a SOAP fault or transport failure instead of
            ' returning.
            Dim results() As Object = Me.Invoke("GetDocumentById", New Object() {dId})
            ' Slot 0 of the results array holds the return value. CType still converts at run
            ' time, so a response of another type surfaces here as an InvalidCastException, while
            ' a Nothing result passes through as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' This convenience overload passes Nothing as userState, so handlers of
        ''' GetDocumentByIdCompleted get no state with which to tell concurrent calls apart.
        ''' </summary>
        Public Overloads Sub GetDocumentByIdAsync(ByVal dId As Long)
            Me.GetDocumentByIdAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is not sent to the server. It travels unchanged into the completion event args
        ''' and is how a handler matches a completion to the request that started it.
        ''' </summary>
        Public Overloads Sub GetDocumentByIdAsync(ByVal dId As Long, ByVal userState As Object)
            ' The callback is created once per proxy instance and reused by every later call of
            ' this operation, so each call does not allocate a new delegate.
            If (Me.GetDocumentByIdOperationCompleted Is Nothing) Then
                Me.GetDocumentByIdOperationCompleted = AddressOf Me.OnGetDocumentByIdOperationCompleted
            End If
            ' This returns at once. The argument array must list the values in the order
            ' GetDocumentById declares its parameters, because the serializer maps them to element
            ' names by position. Failures of the remote call reach the handler through the Error
            ' property of the event args rather than being thrown here.
            Me.InvokeAsync("GetDocumentById", New Object() {dId}, Me.GetDocumentByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this when the operation finishes, posting it to the synchronization
        ''' context that was current when the call started, such as a Windows Forms UI thread.
        ''' </summary>
        Private Sub OnGetDocumentByIdOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result, any error and the user state are dropped
            ' without notice.
            If (Not (Me.GetDocumentByIdCompletedEvent) Is Nothing) Then
                ' The base protocol passes InvokeCompletedEventArgs to callbacks registered
                ' through InvokeAsync, which is what makes this cast valid.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same object array a synchronous Invoke would return, with the
                ' XmlNode in slot 0. Error and Cancelled are forwarded so a handler can check them
                ' before touching the result.
                RaiseEvent GetDocumentByIdCompleted(Me, New GetDocumentByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has the same shape as GetDocumentById, a single Long element named dId. Only
        ''' the SOAPAction and the wrapper element name differ, and the server tells the two
        ''' operations apart by those.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetVersionByDocId", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionByDocId(ByVal dId As Long) As System.Xml.XmlNode
            ' For dId = 42 this sends a GetVersionByDocId element holding one dId child of 42,
            ' then blocks for the reply node.
            Dim results() As Object = Me.Invoke("GetVersionByDocId", New Object() {dId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetVersionByDocIdAsync(ByVal dId As Long)
            Me.GetVersionByDocIdAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation keeps its own callback field, so completions of GetVersionByDocId are
        ''' routed only to OnGetVersionByDocIdOperationCompleted and never to handlers of another
        ''' operation.
        ''' </summary>
        Public Overloads Sub GetVersionByDocIdAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.GetVersionByDocIdOperationCompleted Is Nothing) Then
                Me.GetVersionByDocIdOperationCompleted = AddressOf Me.OnGetVersionByDocIdOperationCompleted
            End If
            Me.InvokeAsync("GetVersionByDocId", New Object() {dId}, Me.GetVersionByDocIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This raises GetVersionByDocIdCompleted only when someone is subscribed; the XmlNode
        ''' result stays inside the Results array carried by the args.
        ''' </summary>
        Private Sub OnGetVersionByDocIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionByDocIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionByDocIdCompleted(Me, New GetVersionByDocIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute on the return value marks the byte array as xsd:base64Binary. The content
        ''' arrives as base64 text, and the serializer decodes the whole of it into one array in
        ''' memory.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetContentById", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContentById(ByVal dId As Long) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetContentById", New Object() {dId})
            ' A missing return value reaches the caller as Nothing, since CType of Nothing to an
            ' array type yields Nothing rather than throwing.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetContentByIdAsync(ByVal dId As Long)
            Me.GetContentByIdAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' This posts the same single dId value without blocking the caller, which matters when the
        ''' base64 body is large and decoding it takes time.
        ''' </summary>
        Public Overloads Sub GetContentByIdAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.GetContentByIdOperationCompleted Is Nothing) Then
                Me.GetContentByIdOperationCompleted = AddressOf Me.OnGetContentByIdOperationCompleted
            End If
            Me.InvokeAsync("GetContentById", New Object() {dId}, Me.GetContentByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetContentByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetContentByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetContentByIdCompleted(Me, New GetContentByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The result is a plain xsd:string. The proxy passes it back as received, without parsing
        ''' or checking it as a URL.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetImagePreviewUrlById", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetImagePreviewUrlById(ByVal dId As Long) As String
            Dim results() As Object = Me.Invoke("GetImagePreviewUrlById", New Object() {dId})
            ' CType of Nothing to String gives Nothing, so callers should expect Nothing as well
            ' as text.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetImagePreviewUrlByIdAsync(ByVal dId As Long)
            Me.GetImagePreviewUrlByIdAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' This follows the same lazy callback binding as the other operations. Only the request
        ''' name and the dId value differ.
        ''' </summary>
        Public Overloads Sub GetImagePreviewUrlByIdAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.GetImagePreviewUrlByIdOperationCompleted Is Nothing) Then
                Me.GetImagePreviewUrlByIdOperationCompleted = AddressOf Me.OnGetImagePreviewUrlByIdOperationCompleted
            End If
            Me.InvokeAsync("GetImagePreviewUrlById", New Object() {dId}, Me.GetImagePreviewUrlByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetImagePreviewUrlByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetImagePreviewUrlByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetImagePreviewUrlByIdCompleted(Me, New GetImagePreviewUrlByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes vId rather than dId, and the value is serialized under the element name vId.
        ''' Although it matches GetImagePreviewUrlById in type, the two operations are not
        ''' interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetVersionImagePreviewUrlById", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionImagePreviewUrlById(ByVal vId As Long) As String
            ' The single-element array holds vId. The operation name string must match this
            ' function's name for Invoke to find its metadata.
            Dim results() As Object = Me.Invoke("GetVersionImagePreviewUrlById", New Object() {vId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVersionImagePreviewUrlByIdAsync(ByVal vId As Long)
            Me.GetVersionImagePreviewUrlByIdAsync(vId, Nothing)
        End Sub
        
        Public Overloads Sub GetVersionImagePreviewUrlByIdAsync(ByVal vId As Long, ByVal userState As Object)
            If (Me.GetVersionImagePreviewUrlByIdOperationCompleted Is Nothing) Then
                Me.GetVersionImagePreviewUrlByIdOperationCompleted = AddressOf Me.OnGetVersionImagePreviewUrlByIdOperationCompleted
            End If
            Me.InvokeAsync("GetVersionImagePreviewUrlById", New Object() {vId}, Me.GetVersionImagePreviewUrlByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionImagePreviewUrlByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionImagePreviewUrlByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionImagePreviewUrlByIdCompleted(Me, New GetVersionImagePreviewUrlByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There are two request fields, dId as xsd:long and pageId as xsd:int, in that order
        ''' inside the GetRendition wrapper. The page data comes back as base64 and is decoded to
        ''' bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetRendition", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRendition(ByVal dId As Long, ByVal pageId As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' GetRendition(42, 3) sends the array {42L, 3}. Swapping the two entries would put the
            ' page number under the dId element and the document number under pageId.
            Dim results() As Object = Me.Invoke("GetRendition", New Object() {dId, pageId})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetRenditionAsync(ByVal dId As Long, ByVal pageId As Integer)
            Me.GetRenditionAsync(dId, pageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The two request values and userState flow through unchanged. Only dId and pageId are
        ''' sent, while userState comes back in GetRenditionCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub GetRenditionAsync(ByVal dId As Long, ByVal pageId As Integer, ByVal userState As Object)
            If (Me.GetRenditionOperationCompleted Is Nothing) Then
                Me.GetRenditionOperationCompleted = AddressOf Me.OnGetRenditionOperationCompleted
            End If
            Me.InvokeAsync("GetRendition", New Object() {dId, pageId}, Me.GetRenditionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRenditionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRenditionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRenditionCompleted(Me, New GetRenditionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' linkId is sent as a string element alongside dId. The proxy does no checking of it, so
        ''' any meaning it has is decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetVersionHistory", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionHistory(ByVal dId As Long, ByVal linkId As String) As System.Xml.XmlNode
            ' The order {dId, linkId} must follow the parameter order of GetVersionHistory for
            ' each value to land under its own element name.
            Dim results() As Object = Me.Invoke("GetVersionHistory", New Object() {dId, linkId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetVersionHistoryAsync(ByVal dId As Long, ByVal linkId As String)
            Me.GetVersionHistoryAsync(dId, linkId, Nothing)
        End Sub
        
        Public Overloads Sub GetVersionHistoryAsync(ByVal dId As Long, ByVal linkId As String, ByVal userState As Object)
            If (Me.GetVersionHistoryOperationCompleted Is Nothing) Then
                Me.GetVersionHistoryOperationCompleted = AddressOf Me.OnGetVersionHistoryOperationCompleted
            End If
            Me.InvokeAsync("GetVersionHistory", New Object() {dId, linkId}, Me.GetVersionHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionHistoryCompleted(Me, New GetVersionHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There are six request fields in declaration order. offset and count are Long and are
        ''' serialized as xsd:long, and sortAsc is serialized as xsd:boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetVersionHistoryList", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionHistoryList(ByVal dId As Long, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' With offset 20, count 10, sortField "name" and sortAsc True, the array becomes {dId,
            ' expStr, 20L, 10L, "name", True}. Reordering these entries without reordering the
            ' parameters would send values under the wrong element names.
            Dim results() As Object = Me.Invoke("GetVersionHistoryList", New Object() {dId, expStr, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetVersionHistoryListAsync(ByVal dId As Long, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetVersionHistoryListAsync(dId, expStr, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' The seven-argument overload carries the same six values to InvokeAsync. userState stays
        ''' local and is not part of the request.
        ''' </summary>
        Public Overloads Sub GetVersionHistoryListAsync(ByVal dId As Long, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetVersionHistoryListOperationCompleted Is Nothing) Then
                Me.GetVersionHistoryListOperationCompleted = AddressOf Me.OnGetVersionHistoryListOperationCompleted
            End If
            Me.InvokeAsync("GetVersionHistoryList", New Object() {dId, expStr, offset, count, sortField, sortAsc}, Me.GetVersionHistoryListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionHistoryListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionHistoryListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionHistoryListCompleted(Me, New GetVersionHistoryListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes a dId like GetVersionByDocId, but it is a separate remote operation with its
        ''' own SOAPAction and wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetVersion", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion(ByVal dId As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetVersion", New Object() {dId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetVersionAsync(ByVal dId As Long)
            Me.GetVersionAsync(dId, Nothing)
        End Sub
        
        Public Overloads Sub GetVersionAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.GetVersionOperationCompleted Is Nothing) Then
                Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
            End If
            Me.InvokeAsync("GetVersion", New Object() {dId}, Me.GetVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns version content as a base64-decoded byte array, keyed by vId and not dId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/GetVersionContentById", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionContentById(ByVal vId As Long) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The whole decoded content is held in results(0) before the cast hands it to the
            ' caller.
            Dim results() As Object = Me.Invoke("GetVersionContentById", New Object() {vId})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetVersionContentByIdAsync(ByVal vId As Long)
            Me.GetVersionContentByIdAsync(vId, Nothing)
        End Sub
        
        Public Overloads Sub GetVersionContentByIdAsync(ByVal vId As Long, ByVal userState As Object)
            If (Me.GetVersionContentByIdOperationCompleted Is Nothing) Then
                Me.GetVersionContentByIdOperationCompleted = AddressOf Me.OnGetVersionContentByIdOperationCompleted
            End If
            Me.InvokeAsync("GetVersionContentById", New Object() {vId}, Me.GetVersionContentByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVersionContentByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionContentByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVersionContentByIdCompleted(Me, New GetVersionContentByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There are five request fields, with parentFid as a Long followed by four strings. Each
        ''' string goes under its own parameter name, so passing them in a different order would
        ''' swap name, desc, propsText and identifier on the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/CreateDocumentScript", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDocumentScript(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal identifier As String) As System.Xml.XmlNode
            ' The result is the reply node, taken from slot 0. CreateDocumentScript has no ByRef
            ' parameters, so no other slot is read.
            Dim results() As Object = Me.Invoke("CreateDocumentScript", New Object() {parentFid, name, desc, propsText, identifier})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateDocumentScriptAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal identifier As String)
            Me.CreateDocumentScriptAsync(parentFid, name, desc, propsText, identifier, Nothing)
        End Sub
        
        Public Overloads Sub CreateDocumentScriptAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal identifier As String, ByVal userState As Object)
            If (Me.CreateDocumentScriptOperationCompleted Is Nothing) Then
                Me.CreateDocumentScriptOperationCompleted = AddressOf Me.OnCreateDocumentScriptOperationCompleted
            End If
            Me.InvokeAsync("CreateDocumentScript", New Object() {parentFid, name, desc, propsText, identifier}, Me.CreateDocumentScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDocumentScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDocumentScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDocumentScriptCompleted(Me, New CreateDocumentScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This differs from CreateDocumentScript by adding tempId after parentFid and sending
        ''' xmlString last instead of identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/CreateDocumentXml", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDocumentXml(ByVal parentFid As Long, ByVal tempId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal xmlString As String) As System.Xml.XmlNode
            ' For parentFid 7 and tempId 3, the array starts {7L, 3L, ...}, and the four strings
            ' follow in declaration order.
            Dim results() As Object = Me.Invoke("CreateDocumentXml", New Object() {parentFid, tempId, name, desc, propsText, xmlString})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateDocumentXmlAsync(ByVal parentFid As Long, ByVal tempId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal xmlString As String)
            Me.CreateDocumentXmlAsync(parentFid, tempId, name, desc, propsText, xmlString, Nothing)
        End Sub
        
        Public Overloads Sub CreateDocumentXmlAsync(ByVal parentFid As Long, ByVal tempId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal xmlString As String, ByVal userState As Object)
            If (Me.CreateDocumentXmlOperationCompleted Is Nothing) Then
                Me.CreateDocumentXmlOperationCompleted = AddressOf Me.OnCreateDocumentXmlOperationCompleted
            End If
            Me.InvokeAsync("CreateDocumentXml", New Object() {parentFid, tempId, name, desc, propsText, xmlString}, Me.CreateDocumentXmlOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDocumentXmlOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDocumentXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDocumentXmlCompleted(Me, New CreateDocumentXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' props and content are ByRef. Their current values are sent in the request, and the
        ''' response returns replacements that overwrite the caller's variables.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/CreateEmail", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateEmail(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailCode As String, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("CreateEmail", New Object() {parentFid, name, desc, mailCode, props, content})
            ' For ByRef parameters, Invoke places the returned values after the return value, in
            ' the order the parameters are declared. Slot 1 is props and slot 2 is content, so
            ' from here the caller's props refers to the node the server sent back.
            props = CType(results(1),System.Xml.XmlNode)
            ' The caller's content array is replaced by the decoded bytes from the response rather
            ' than filled in place.
            content = CType(results(2),Byte())
            ' This is read after both ByRef assignments. If either earlier cast throws, the
            ' caller's props may already have been replaced while content has not.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The asynchronous form takes props and content ByVal, so the caller's variables are never
        ''' updated. The returned props and content are available only through the Results of the
        ''' completion args.
        ''' </summary>
        Public Overloads Sub CreateEmailAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailCode As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte)
            Me.CreateEmailAsync(parentFid, name, desc, mailCode, props, content, Nothing)
        End Sub
        
        Public Overloads Sub CreateEmailAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailCode As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal userState As Object)
            If (Me.CreateEmailOperationCompleted Is Nothing) Then
                Me.CreateEmailOperationCompleted = AddressOf Me.OnCreateEmailOperationCompleted
            End If
            ' This sends the same six-element input array as the synchronous CreateEmail call.
            Me.InvokeAsync("CreateEmail", New Object() {parentFid, name, desc, mailCode, props, content}, Me.CreateEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Results here holds three slots, the return node followed by props and then content,
        ''' which is the same layout the synchronous call reads.
        ''' </summary>
        Private Sub OnCreateEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateEmailCompleted(Me, New CreateEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This differs from CreateEmail by sending mailProp, an XmlNode, in place of the mailCode
        ''' string. props and content are again sent and then overwritten from the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docsystem.example/3.0/CreateEmailDelegate", RequestNamespace:="http://www.docsystem.example/3.0", ResponseNamespace:="http://www.docsystem.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateEmailDelegate(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailProp As System.Xml.XmlNode, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte) As System.Xml.XmlNode
            ' The order {parentFid, name, desc, mailProp, props, content} fixes both which element
            ' each value is sent as and where the outputs land in results.
            Dim results() As Object = Me.Invoke("CreateEmailDelegate", New Object() {parentFid, name, desc, mailProp, props, content})
            props = CType(results(1),System.Xml.XmlNode)
            content = CType(results(2),Byte())
            ' The return node is in slot 0, ahead of the props and content outputs that have
            ' already been copied back to the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
