' Wraps a set of remote SOAP operations as methods on a SoapHttpClientProtocol proxy: creating
' e-mails, documents and task attachments, starting OCR, checking documents out, and updating
' documents. Each synchronous method packs its arguments into an object array in declared order
' and passes it to Invoke under the operation name. It then unpacks the returned array, where
' index 0 is the return value and later indices refill the ByRef arguments in order. Each
' asynchronous pair funnels into one overload that lazily caches a per-operation callback delegate
' and calls InvokeAsync. On completion, that callback turns the base class's
' InvokeCompletedEventArgs into an operation-specific args object and raises the matching
' Completed event, which is the only way async results reach the caller.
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
        ''' Convenience overload that forwards with a Nothing userState, so the pending call has no
        ''' state object to tell it apart and its completion args report Nothing as UserState.
        ''' </summary>
        Public Overloads Sub CreateEmailDelegateAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailProp As System.Xml.XmlNode, ByVal props As System.Xml.XmlNode, ByVal content() As Byte)
            Me.CreateEmailDelegateAsync(parentFid, name, desc, mailProp, props, content, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the operation without blocking. props and content are ByVal here, so any values
        ''' the service returns for them never reach the caller's variables and appear only in the
        ''' completion event's results.
        ''' </summary>
        Public Overloads Sub CreateEmailDelegateAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailProp As System.Xml.XmlNode, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal userState As Object)
            ' The callback delegate is built on first use and cached in a field, so every later
            ' call reuses one delegate instead of allocating a new one.
            If (Me.CreateEmailDelegateOperationCompleted Is Nothing) Then
                Me.CreateEmailDelegateOperationCompleted = AddressOf Me.OnCreateEmailDelegateOperationCompleted
            End If
            ' The operation name must match the proxy method whose SOAP attributes describe this
            ' call. The base class maps the array onto that method's parameters by position, so
            ' reordering the array would send values under the wrong element names.
            Me.InvokeAsync("CreateEmailDelegate", New Object() {parentFid, name, desc, mailProp, props, content}, Me.CreateEmailDelegateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback that InvokeAsync posts back through the synchronization context it
        ''' captured when the call started, with the InvokeCompletedEventArgs boxed as Object.
        ''' </summary>
        Private Sub OnCreateEmailDelegateOperationCompleted(ByVal arg As Object)
            ' CreateEmailDelegateCompletedEvent is the backing delegate that VB generates for the
            ' event. With no handler attached, the outcome, including any Error, is dropped here.
            If (Not (Me.CreateEmailDelegateCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync handing its callback an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler
                ' should look at Error and Cancelled before it uses any result.
                RaiseEvent CreateEmailDelegateCompleted(Me, New CreateEmailDelegateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the parameters become child elements of a single
        ''' wrapper element named after the operation in the request namespace, and the response
        ''' wrapper is unpacked the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateEmailV2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateEmailV2(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailProp As System.Xml.XmlNode, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte) As System.Xml.XmlNode
            ' Invoke blocks until the reply arrives. A SOAP fault surfaces as a SoapException
            ' rather than as partial results, so no ByRef argument is changed in that case.
            Dim results() As Object = Me.Invoke("CreateEmailV2", New Object() {parentFid, name, desc, mailProp, props, content})
            ' results(1) and results(2) are the returned props and content, in the order those
            ' ByRef parameters are declared. They overwrite the caller's variables, so the bytes
            ' passed in are replaced by whatever the response holds.
            props = CType(results(1),System.Xml.XmlNode)
            content = CType(results(2),Byte())
            ' The return value occupies index 0, ahead of every ByRef output.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Same as the fuller overload below, with no userState.
        ''' </summary>
        Public Overloads Sub CreateEmailV2Async(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailProp As System.Xml.XmlNode, ByVal props As System.Xml.XmlNode, ByVal content() As Byte)
            Me.CreateEmailV2Async(parentFid, name, desc, mailProp, props, content, Nothing)
        End Sub
        
        ''' <summary>
        ''' mailProp is sent as the XmlNode given, with no check here, alongside the same props and
        ''' content as the synchronous call.
        ''' </summary>
        Public Overloads Sub CreateEmailV2Async(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailProp As System.Xml.XmlNode, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal userState As Object)
            If (Me.CreateEmailV2OperationCompleted Is Nothing) Then
                Me.CreateEmailV2OperationCompleted = AddressOf Me.OnCreateEmailV2OperationCompleted
            End If
            ' Argument order mirrors CreateEmailV2, whose attributes define the request shape for
            ' this asynchronous call too.
            Me.InvokeAsync("CreateEmailV2", New Object() {parentFid, name, desc, mailProp, props, content}, Me.CreateEmailV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreateEmailV2Completed with the operation-specific args, but only when someone
        ''' has subscribed.
        ''' </summary>
        Private Sub OnCreateEmailV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateEmailV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateEmailV2Completed(Me, New CreateEmailV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Differs from CreateEmailV2 by sending mailCode and conversationId strings where that
        ''' call sends the mailProp node. The ByRef outputs and their result indices are the same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateEmailWithConversationId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateEmailWithConversationId(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailCode As String, ByVal conversationId As String, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte) As System.Xml.XmlNode
            ' Seven arguments go out, with props and content at array positions 5 and 6. In the
            ' results they sit at 1 and 2, because the results array holds only the return value
            ' followed by the ByRef outputs.
            Dim results() As Object = Me.Invoke("CreateEmailWithConversationId", New Object() {parentFid, name, desc, mailCode, conversationId, props, content})
            ' Both ByRef variables are refreshed from the reply before the return node is handed
            ' back.
            props = CType(results(1),System.Xml.XmlNode)
            content = CType(results(2),Byte())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CreateEmailWithConversationIdAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailCode As String, ByVal conversationId As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte)
            Me.CreateEmailWithConversationIdAsync(parentFid, name, desc, mailCode, conversationId, props, content, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-null userState is what the base class uses to track this pending call, and it is
        ''' what CancelAsync takes to cancel it, so it should differ between calls that overlap.
        ''' </summary>
        Public Overloads Sub CreateEmailWithConversationIdAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal mailCode As String, ByVal conversationId As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal userState As Object)
            If (Me.CreateEmailWithConversationIdOperationCompleted Is Nothing) Then
                Me.CreateEmailWithConversationIdOperationCompleted = AddressOf Me.OnCreateEmailWithConversationIdOperationCompleted
            End If
            ' The object array keeps the synchronous method's parameter order, including
            ' conversationId ahead of props.
            Me.InvokeAsync("CreateEmailWithConversationId", New Object() {parentFid, name, desc, mailCode, conversationId, props, content}, Me.CreateEmailWithConversationIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion args into
        ''' CreateEmailWithConversationIdCompletedEventArgs and raises the event if any handler is
        ''' attached.
        ''' </summary>
        Private Sub OnCreateEmailWithConversationIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateEmailWithConversationIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateEmailWithConversationIdCompleted(Me, New CreateEmailWithConversationIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Creates an item under parentFid from a name, a description, a properties node and
        ''' base64-encoded content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateDocument", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDocument(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte) As System.Xml.XmlNode
            ' With five arguments and two ByRef ones, the results come back as {return node,
            ' props, content}.
            Dim results() As Object = Me.Invoke("CreateDocument", New Object() {parentFid, name, desc, props, content})
            props = CType(results(1),System.Xml.XmlNode)
            ' content is replaced by the service's copy. A caller holding the original array keeps
            ' its old bytes only through another reference.
            content = CType(results(2),Byte())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CreateDocumentAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte)
            Me.CreateDocumentAsync(parentFid, name, desc, props, content, Nothing)
        End Sub
        
        ''' <summary>
        ''' props and content are sent but not updated in place, unlike in the synchronous
        ''' CreateDocument.
        ''' </summary>
        Public Overloads Sub CreateDocumentAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal userState As Object)
            If (Me.CreateDocumentOperationCompleted Is Nothing) Then
                Me.CreateDocumentOperationCompleted = AddressOf Me.OnCreateDocumentOperationCompleted
            End If
            ' The same five-element argument array as the synchronous call.
            Me.InvokeAsync("CreateDocument", New Object() {parentFid, name, desc, props, content}, Me.CreateDocumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion events fire only when a handler is subscribed, so fire-and-forget calls
        ''' silently lose their result and any error.
        ''' </summary>
        Private Sub OnCreateDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDocumentCompleted(Me, New CreateDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters and results layout as CreateDocument. Only the operation name and SOAP
        ''' action differ, so the difference in behaviour lies with the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateDocumentWithOutLink", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDocumentWithOutLink(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte) As System.Xml.XmlNode
            ' The argument array is identical to CreateDocument's, so the two calls can be swapped
            ' without touching how results are unpacked.
            Dim results() As Object = Me.Invoke("CreateDocumentWithOutLink", New Object() {parentFid, name, desc, props, content})
            ' The index mapping matches CreateDocument: 1 holds props, 2 holds content, 0 holds
            ' the return node.
            props = CType(results(1),System.Xml.XmlNode)
            content = CType(results(2),Byte())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CreateDocumentWithOutLinkAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte)
            Me.CreateDocumentWithOutLinkAsync(parentFid, name, desc, props, content, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the callback, then starts CreateDocumentWithOutLink asynchronously.
        ''' </summary>
        Public Overloads Sub CreateDocumentWithOutLinkAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal userState As Object)
            If (Me.CreateDocumentWithOutLinkOperationCompleted Is Nothing) Then
                Me.CreateDocumentWithOutLinkOperationCompleted = AddressOf Me.OnCreateDocumentWithOutLinkOperationCompleted
            End If
            Me.InvokeAsync("CreateDocumentWithOutLink", New Object() {parentFid, name, desc, props, content}, Me.CreateDocumentWithOutLinkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion into CreateDocumentWithOutLinkCompletedEventArgs when a handler
        ''' exists.
        ''' </summary>
        Private Sub OnCreateDocumentWithOutLinkOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDocumentWithOutLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDocumentWithOutLinkCompleted(Me, New CreateDocumentWithOutLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds a second base64 byte array, previewContent, after content. Both arrays are ByRef
        ''' and are refreshed from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateDocumentWithPreview", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDocumentWithPreview(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef previewContent() As Byte) As System.Xml.XmlNode
            ' Six arguments, with previewContent last, matching the declared parameter order.
            Dim results() As Object = Me.Invoke("CreateDocumentWithPreview", New Object() {parentFid, name, desc, props, content, previewContent})
            ' Three ByRef outputs give a four-element results array: {return node, props, content,
            ' previewContent}. A ByRef parameter inserted before previewContent would shift its
            ' index from 3 to 4.
            props = CType(results(1),System.Xml.XmlNode)
            content = CType(results(2),Byte())
            ' previewContent is read from index 3 because it is the third ByRef parameter.
            previewContent = CType(results(3),Byte())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CreateDocumentWithPreviewAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal previewContent() As Byte)
            Me.CreateDocumentWithPreviewAsync(parentFid, name, desc, props, content, previewContent, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both byte arrays are ByVal here. Returned copies are reachable only through the
        ''' completion event.
        ''' </summary>
        Public Overloads Sub CreateDocumentWithPreviewAsync(ByVal parentFid As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal previewContent() As Byte, ByVal userState As Object)
            If (Me.CreateDocumentWithPreviewOperationCompleted Is Nothing) Then
                Me.CreateDocumentWithPreviewOperationCompleted = AddressOf Me.OnCreateDocumentWithPreviewOperationCompleted
            End If
            ' The six-element array mirrors the synchronous CreateDocumentWithPreview.
            Me.InvokeAsync("CreateDocumentWithPreview", New Object() {parentFid, name, desc, props, content, previewContent}, Me.CreateDocumentWithPreviewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreateDocumentWithPreviewCompleted with all four base-class fields when a handler
        ''' is attached.
        ''' </summary>
        Private Sub OnCreateDocumentWithPreviewOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDocumentWithPreviewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDocumentWithPreviewCompleted(Me, New CreateDocumentWithPreviewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keyed by wfiId and wftrId rather than a parent id. wftrId goes fourth, between desc and
        ''' props, while the ByRef layout matches CreateDocument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateTaskAttachment", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateTaskAttachment(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte) As System.Xml.XmlNode
            ' The request order is wfiId, name, desc, wftrId, props, content, and swapping the two
            ' Long ids would go unnoticed at compile time. The results are {return node, props,
            ' content}.
            Dim results() As Object = Me.Invoke("CreateTaskAttachment", New Object() {wfiId, name, desc, wftrId, props, content})
            props = CType(results(1),System.Xml.XmlNode)
            ' content comes from index 2 even though it was sixth in the request.
            content = CType(results(2),Byte())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CreateTaskAttachmentAsync(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByVal props As System.Xml.XmlNode, ByVal content() As Byte)
            Me.CreateTaskAttachmentAsync(wfiId, name, desc, wftrId, props, content, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CreateTaskAttachment asynchronously, reusing the cached callback after the first
        ''' call.
        ''' </summary>
        Public Overloads Sub CreateTaskAttachmentAsync(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal userState As Object)
            If (Me.CreateTaskAttachmentOperationCompleted Is Nothing) Then
                Me.CreateTaskAttachmentOperationCompleted = AddressOf Me.OnCreateTaskAttachmentOperationCompleted
            End If
            ' The two Long ids keep their positions, first and fourth, as in the synchronous call.
            Me.InvokeAsync("CreateTaskAttachment", New Object() {wfiId, name, desc, wftrId, props, content}, Me.CreateTaskAttachmentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreateTaskAttachmentCompleted only when subscribed.
        ''' </summary>
        Private Sub OnCreateTaskAttachmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateTaskAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTaskAttachmentCompleted(Me, New CreateTaskAttachmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Task-attachment variant that also carries previewContent. It has three ByRef outputs,
        ''' like CreateDocumentWithPreview.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateTaskAttachmentWithPreview", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateTaskAttachmentWithPreview(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByRef props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef content() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef previewContent() As Byte) As System.Xml.XmlNode
            ' Seven arguments go out, and four values come back: the return node plus props,
            ' content and previewContent.
            Dim results() As Object = Me.Invoke("CreateTaskAttachmentWithPreview", New Object() {wfiId, name, desc, wftrId, props, content, previewContent})
            props = CType(results(1),System.Xml.XmlNode)
            content = CType(results(2),Byte())
            ' The third ByRef parameter, so index 3.
            previewContent = CType(results(3),Byte())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CreateTaskAttachmentWithPreviewAsync(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal previewContent() As Byte)
            Me.CreateTaskAttachmentWithPreviewAsync(wfiId, name, desc, wftrId, props, content, previewContent, Nothing)
        End Sub
        
        ''' <summary>
        ''' All three object and array arguments are ByVal, so nothing the service returns is
        ''' written back into the caller's variables.
        ''' </summary>
        Public Overloads Sub CreateTaskAttachmentWithPreviewAsync(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByVal props As System.Xml.XmlNode, ByVal content() As Byte, ByVal previewContent() As Byte, ByVal userState As Object)
            If (Me.CreateTaskAttachmentWithPreviewOperationCompleted Is Nothing) Then
                Me.CreateTaskAttachmentWithPreviewOperationCompleted = AddressOf Me.OnCreateTaskAttachmentWithPreviewOperationCompleted
            End If
            ' The argument order matches the synchronous method exactly, which the base class
            ' needs to serialize by position.
            Me.InvokeAsync("CreateTaskAttachmentWithPreview", New Object() {wfiId, name, desc, wftrId, props, content, previewContent}, Me.CreateTaskAttachmentWithPreviewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts and raises CreateTaskAttachmentWithPreviewCompleted if a handler is attached.
        ''' </summary>
        Private Sub OnCreateTaskAttachmentWithPreviewOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateTaskAttachmentWithPreviewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTaskAttachmentWithPreviewCompleted(Me, New CreateTaskAttachmentWithPreviewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends properties as a string, propsText, instead of an XmlNode, and sends no byte
        ''' content. propsText is ByRef and is overwritten from the reply, while identifier is ByVal
        ''' and never read back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateTaskAttachmentScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateTaskAttachmentScript(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByRef propsText As String, ByVal identifier As String) As System.Xml.XmlNode
            ' Six arguments go out, but the results hold only {return node, propsText}, because
            ' identifier is not ByRef.
            Dim results() As Object = Me.Invoke("CreateTaskAttachmentScript", New Object() {wfiId, name, desc, wftrId, propsText, identifier})
            ' propsText becomes whatever string the service returned. If the reply omits it, the
            ' variable can end up Nothing.
            propsText = CType(results(1),String)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CreateTaskAttachmentScriptAsync(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByVal propsText As String, ByVal identifier As String)
            Me.CreateTaskAttachmentScriptAsync(wfiId, name, desc, wftrId, propsText, identifier, Nothing)
        End Sub
        
        ''' <summary>
        ''' propsText is ByVal here, so the updated text is available only from the completion args.
        ''' </summary>
        Public Overloads Sub CreateTaskAttachmentScriptAsync(ByVal wfiId As Long, ByVal name As String, ByVal desc As String, ByVal wftrId As Long, ByVal propsText As String, ByVal identifier As String, ByVal userState As Object)
            If (Me.CreateTaskAttachmentScriptOperationCompleted Is Nothing) Then
                Me.CreateTaskAttachmentScriptOperationCompleted = AddressOf Me.OnCreateTaskAttachmentScriptOperationCompleted
            End If
            ' The six-element array includes identifier in last position, as in the synchronous
            ' call.
            Me.InvokeAsync("CreateTaskAttachmentScript", New Object() {wfiId, name, desc, wftrId, propsText, identifier}, Me.CreateTaskAttachmentScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreateTaskAttachmentScriptCompleted when a handler is subscribed.
        ''' </summary>
        Private Sub OnCreateTaskAttachmentScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateTaskAttachmentScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTaskAttachmentScriptCompleted(Me, New CreateTaskAttachmentScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has no ByRef parameters, so only results(0) is read. lang and the three flags are sent
        ''' exactly as given, and any combination of flags, including all False, is passed through
        ''' unchecked.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/StartOCR", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartOCR(ByVal dId As Long, ByVal lang As Integer, ByVal pdf As Boolean, ByVal word As Boolean, ByVal excel As Boolean) As System.Xml.XmlNode
            ' Five arguments go out, and the reply holds a single return node.
            Dim results() As Object = Me.Invoke("StartOCR", New Object() {dId, lang, pdf, word, excel})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub StartOCRAsync(ByVal dId As Long, ByVal lang As Integer, ByVal pdf As Boolean, ByVal word As Boolean, ByVal excel As Boolean)
            Me.StartOCRAsync(dId, lang, pdf, word, excel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts StartOCR asynchronously, creating the callback delegate on first use.
        ''' </summary>
        Public Overloads Sub StartOCRAsync(ByVal dId As Long, ByVal lang As Integer, ByVal pdf As Boolean, ByVal word As Boolean, ByVal excel As Boolean, ByVal userState As Object)
            If (Me.StartOCROperationCompleted Is Nothing) Then
                Me.StartOCROperationCompleted = AddressOf Me.OnStartOCROperationCompleted
            End If
            ' The argument order is dId, lang, pdf, word, excel, matching the synchronous
            ' signature.
            Me.InvokeAsync("StartOCR", New Object() {dId, lang, pdf, word, excel}, Me.StartOCROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises StartOCRCompleted when a handler is subscribed, forwarding any error or
        ''' cancellation flag.
        ''' </summary>
        Private Sub OnStartOCROperationCompleted(ByVal arg As Object)
            If (Not (Me.StartOCRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartOCRCompleted(Me, New StartOCRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single document id and returns the reply node with no ByRef outputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CheckOut", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOut(ByVal dId As Long) As System.Xml.XmlNode
            ' A one-element argument array, so the request wrapper contains only dId.
            Dim results() As Object = Me.Invoke("CheckOut", New Object() {dId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CheckOutAsync(ByVal dId As Long)
            Me.CheckOutAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CheckOut asynchronously.
        ''' </summary>
        Public Overloads Sub CheckOutAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.CheckOutOperationCompleted Is Nothing) Then
                Me.CheckOutOperationCompleted = AddressOf Me.OnCheckOutOperationCompleted
            End If
            ' The reply node reaches the caller only through the CheckOutCompleted event.
            Me.InvokeAsync("CheckOut", New Object() {dId}, Me.CheckOutOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CheckOutCompleted when subscribed, otherwise drops the result.
        ''' </summary>
        Private Sub OnCheckOutOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckOutCompleted(Me, New CheckOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as CheckOut, a single id in and a node out, under a different operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CheckOutWithOutRDAttachment", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOutWithOutRDAttachment(ByVal dId As Long) As System.Xml.XmlNode
            ' The sole argument is dId, and the sole result is index 0.
            Dim results() As Object = Me.Invoke("CheckOutWithOutRDAttachment", New Object() {dId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CheckOutWithOutRDAttachmentAsync(ByVal dId As Long)
            Me.CheckOutWithOutRDAttachmentAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CheckOutWithOutRDAttachment asynchronously.
        ''' </summary>
        Public Overloads Sub CheckOutWithOutRDAttachmentAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.CheckOutWithOutRDAttachmentOperationCompleted Is Nothing) Then
                Me.CheckOutWithOutRDAttachmentOperationCompleted = AddressOf Me.OnCheckOutWithOutRDAttachmentOperationCompleted
            End If
            ' One-element argument array, as in the synchronous method.
            Me.InvokeAsync("CheckOutWithOutRDAttachment", New Object() {dId}, Me.CheckOutWithOutRDAttachmentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CheckOutWithOutRDAttachmentCompleted when a handler exists.
        ''' </summary>
        Private Sub OnCheckOutWithOutRDAttachmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckOutWithOutRDAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckOutWithOutRDAttachmentCompleted(Me, New CheckOutWithOutRDAttachmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The ids travel as one string and the reply is one string. Neither is parsed or validated
        ''' here, so their format is set entirely by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CheckOutMulti", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOutMulti(ByVal dIds As String) As String
            ' dIds is sent as plain text in the single request element.
            Dim results() As Object = Me.Invoke("CheckOutMulti", New Object() {dIds})
            ' The result is cast to String rather than XmlNode, unlike the other operations here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CheckOutMultiAsync(ByVal dIds As String)
            Me.CheckOutMultiAsync(dIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CheckOutMulti asynchronously.
        ''' </summary>
        Public Overloads Sub CheckOutMultiAsync(ByVal dIds As String, ByVal userState As Object)
            If (Me.CheckOutMultiOperationCompleted Is Nothing) Then
                Me.CheckOutMultiOperationCompleted = AddressOf Me.OnCheckOutMultiOperationCompleted
            End If
            ' One string argument, mirroring the synchronous call.
            Me.InvokeAsync("CheckOutMulti", New Object() {dIds}, Me.CheckOutMultiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CheckOutMultiCompleted when subscribed.
        ''' </summary>
        Private Sub OnCheckOutMultiOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckOutMultiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckOutMultiCompleted(Me, New CheckOutMultiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike CreateTaskAttachmentScript, propsText is ByVal here, so the reply carries no
        ''' updated properties text and only the return node is read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateDocumentScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateDocumentScript(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal identifier As String) As System.Xml.XmlNode
            ' Five arguments go out: dId, name, desc, propsText, identifier.
            Dim results() As Object = Me.Invoke("UpdateDocumentScript", New Object() {dId, name, desc, propsText, identifier})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub UpdateDocumentScriptAsync(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal identifier As String)
            Me.UpdateDocumentScriptAsync(dId, name, desc, propsText, identifier, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts UpdateDocumentScript asynchronously, caching its callback on first use.
        ''' </summary>
        Public Overloads Sub UpdateDocumentScriptAsync(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal identifier As String, ByVal userState As Object)
            If (Me.UpdateDocumentScriptOperationCompleted Is Nothing) Then
                Me.UpdateDocumentScriptOperationCompleted = AddressOf Me.OnUpdateDocumentScriptOperationCompleted
            End If
            ' The argument order matches the synchronous method.
            Me.InvokeAsync("UpdateDocumentScript", New Object() {dId, name, desc, propsText, identifier}, Me.UpdateDocumentScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateDocumentScriptCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnUpdateDocumentScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateDocumentScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateDocumentScriptCompleted(Me, New UpdateDocumentScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends xmlString as an ordinary string parameter, so the XML is escaped as text content
        ''' inside its element rather than embedded as child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateDocumentXml", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateDocumentXml(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal xmlString As String) As System.Xml.XmlNode
            ' Neither string is refreshed from the reply, and only the return node at index 0
            ' comes back.
            Dim results() As Object = Me.Invoke("UpdateDocumentXml", New Object() {dId, name, desc, propsText, xmlString})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
