Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' start and count are sent exactly as given. Paging limits, if any, are enforced by the
        ''' service and not here.
        ''' </summary>
        Public Overloads Sub GetWorkflowHistoryAsync(ByVal dId As Long, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            ' The completion delegate is created once and reused for every later async call. All
            ' calls of this operation therefore report through the same handler and the same
            ' event.
            If (Me.GetWorkflowHistoryOperationCompleted Is Nothing) Then
                ' Assigning AddressOf here wraps the handler as the callback that InvokeAsync
                ' expects. The protocol posts that callback through the synchronization context
                ' captured when the call starts, so a call started on a UI thread reports back on
                ' that thread.
                Me.GetWorkflowHistoryOperationCompleted = AddressOf Me.OnGetWorkflowHistoryOperationCompleted
            End If
            ' userState identifies the outstanding call. Starting a second call while one with the
            ' same non-Nothing userState is still pending raises an ArgumentException from the
            ' protocol. CancelAsync targets a call by this same object.
            Me.InvokeAsync("GetWorkflowHistory", New Object() {dId, start, count}, Me.GetWorkflowHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The protocol calls this when an async call finishes, fails or is cancelled. A failure
        ''' does not throw here; it travels in the Error field of the event arguments.
        ''' </summary>
        Private Sub OnGetWorkflowHistoryOperationCompleted(ByVal arg As Object)
            ' If nobody has subscribed to the completed event, the response is discarded silently.
            ' Subscribe before starting the call so no result is lost.
            If (Not (Me.GetWorkflowHistoryCompletedEvent) Is Nothing) Then
                ' The argument is always the protocol's InvokeCompletedEventArgs. Results is the
                ' raw object array, with the return value at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' RaiseEvent runs synchronously inside this callback. If a subscriber throws, the
                ' exception surfaces on the thread the callback was posted to, not to the caller
                ' of GetWorkflowHistoryAsync, which returned long before.
                RaiseEvent GetWorkflowHistoryCompleted(Me, New GetWorkflowHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Wrapped literal style, each parameter name becomes an element name inside a wrapper
        ''' named after the method, in the request namespace. Renaming dId, width or height
        ''' therefore changes the message the service receives. The SoapAction string is sent as a
        ''' header and must match what the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetDocumentAsBase64Image", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentAsBase64Image(ByVal dId As Long, ByVal width As Long, ByVal height As Long) As System.Xml.XmlNode
            ' The string passed to Invoke must be the name of a method on this class that carries
            ' a SoapDocumentMethodAttribute. The protocol resolves it by name, so renaming
            ' GetDocumentAsBase64Image without changing this literal breaks the call at run time.
            ' The array order must match the parameter order of that method.
            Dim results() As Object = Me.Invoke("GetDocumentAsBase64Image", New Object() {dId, width, height})
            ' A missing or empty result element yields Nothing, which CType passes through.
            ' Callers must check for Nothing before reading the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Both overloads end in the four-argument form, so they share one completion field and one
        ''' GetDocumentAsBase64ImageCompleted event. Handlers cannot tell from the overload alone
        ''' which form started a call.
        ''' </summary>
        Public Overloads Sub GetDocumentAsBase64ImageAsync(ByVal dId As Long, ByVal width As Long, ByVal height As Long)
            ' Passing Nothing as userState means the call cannot be singled out for cancellation.
            ' Any number of such calls may be pending at once.
            Me.GetDocumentAsBase64ImageAsync(dId, width, height, Nothing)
        End Sub
        
        ''' <summary>
        ''' dId, width and height are all Long and travel in the same order as the synchronous
        ''' method's parameters. The protocol pairs array entries with that signature by position.
        ''' </summary>
        Public Overloads Sub GetDocumentAsBase64ImageAsync(ByVal dId As Long, ByVal width As Long, ByVal height As Long, ByVal userState As Object)
            ' The field lives on this instance. Two Documents objects each keep their own callback
            ' and their own event subscribers, so results from one client never reach handlers on
            ' the other.
            If (Me.GetDocumentAsBase64ImageOperationCompleted Is Nothing) Then
                ' The handler is bound to Me, so completions always come back to the instance that
                ' issued the request.
                Me.GetDocumentAsBase64ImageOperationCompleted = AddressOf Me.OnGetDocumentAsBase64ImageOperationCompleted
            End If
            ' InvokeAsync returns once the request is queued. The image node, or any failure from
            ' the exchange, arrives later through GetDocumentAsBase64ImageCompleted rather than
            ' from this Sub.
            Me.InvokeAsync("GetDocumentAsBase64Image", New Object() {dId, width, height}, Me.GetDocumentAsBase64ImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the protocol's untyped completion into the typed event for this one operation.
        ''' </summary>
        Private Sub OnGetDocumentAsBase64ImageOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler exists, matching the other completion
            ' handlers in this class.
            If (Not (Me.GetDocumentAsBase64ImageCompletedEvent) Is Nothing) Then
                ' CType is a cast here, not a conversion. An argument of any other type would
                ' throw InvalidCastException, so only the InvokeAsync path above should route to
                ' this method.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Index 0 of the raw Results array holds the XmlNode that the synchronous
                ' GetDocumentAsBase64Image would have returned for the same arguments.
                RaiseEvent GetDocumentAsBase64ImageCompleted(Me, New GetDocumentAsBase64ImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapper element takes its name from this method and the request carries a single vId
        ''' element. The request and response namespaces match the other operations in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetVersionById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionById(ByVal vId As Long) As System.Xml.XmlNode
            ' vId is serialized as an XML integer. Zero or a negative value is sent unchanged,
            ' since nothing in this client checks the range.
            Dim results() As Object = Me.Invoke("GetVersionById", New Object() {vId})
            ' Index 0 is the only entry, because the operation has no ByRef parameters. A SOAP
            ' fault makes Invoke throw a SoapException, so this line runs only for a normal reply.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' With Nothing as userState, a handler cannot tell several pending GetVersionById calls
        ''' apart through UserState. It has only the result itself to go on.
        ''' </summary>
        Public Overloads Sub GetVersionByIdAsync(ByVal vId As Long)
            ' Forwarding keeps the callback setup and argument packing in one place, so the two
            ' overloads cannot drift apart.
            Me.GetVersionByIdAsync(vId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is never inspected here. Any object the caller passes, including a mutable
        ''' one, is handed back as is in the completed event.
        ''' </summary>
        Public Overloads Sub GetVersionByIdAsync(ByVal vId As Long, ByVal userState As Object)
            ' The callback is created lazily, so an instance that never calls GetVersionByIdAsync
            ' never allocates it.
            If (Me.GetVersionByIdOperationCompleted Is Nothing) Then
                Me.GetVersionByIdOperationCompleted = AddressOf Me.OnGetVersionByIdOperationCompleted
            End If
            ' Every call passes the same callback field, so results always reach
            ' OnGetVersionByIdOperationCompleted whichever overload started the request.
            Me.InvokeAsync("GetVersionById", New Object() {vId}, Me.GetVersionByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the protocol once per finished, failed or cancelled GetVersionById request.
        ''' </summary>
        Private Sub OnGetVersionByIdOperationCompleted(ByVal arg As Object)
            ' GetVersionByIdCompletedEvent is the backing field Visual Basic generates for the
            ' event. Testing it skips building event arguments when nobody listens, because
            ' RaiseEvent with no handlers would already do nothing.
            If (Not (Me.GetVersionByIdCompletedEvent) Is Nothing) Then
                ' The cast exposes Results, Error, Cancelled and UserState, which the typed
                ' arguments need as four separate values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState flows back exactly as given to GetVersionByIdAsync, so handlers can
                ' match a reply to its request when distinct objects were supplied.
                RaiseEvent GetVersionByIdCompleted(Me, New GetVersionByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return type is String rather than XmlNode, so the response element's text is
        ''' deserialized straight into the value instead of being kept as a node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetVersionToken", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionToken(ByVal vId As Long) As String
            ' Invoke blocks the calling thread until the reply arrives or the protocol's Timeout
            ' expires. The default is 100000 milliseconds, after which a WebException is thrown.
            Dim results() As Object = Me.Invoke("GetVersionToken", New Object() {vId})
            ' The token comes back as a string exactly as the service returns it. It is Nothing if
            ' the response carries no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand for the two-argument form with no userState.
        ''' </summary>
        Public Overloads Sub GetVersionTokenAsync(ByVal vId As Long)
            ' Passing Nothing still goes through the lazy callback check in the two-argument
            ' overload.
            Me.GetVersionTokenAsync(vId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array must mirror GetVersionToken's single vId parameter. Adding a
        ''' parameter there without extending this array would make the protocol reject the call.
        ''' </summary>
        Public Overloads Sub GetVersionTokenAsync(ByVal vId As Long, ByVal userState As Object)
            ' The first async token request on this instance creates the callback. Later ones find
            ' it already set.
            If (Me.GetVersionTokenOperationCompleted Is Nothing) Then
                Me.GetVersionTokenOperationCompleted = AddressOf Me.OnGetVersionTokenOperationCompleted
            End If
            ' Any exception from the exchange is captured into the completion's Error and does not
            ' escape from this Sub.
            Me.InvokeAsync("GetVersionToken", New Object() {vId}, Me.GetVersionTokenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the protocol's completion for GetVersionToken and turns it into the typed
        ''' event.
        ''' </summary>
        Private Sub OnGetVersionTokenOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVersionTokenCompletedEvent) Is Nothing) Then
                ' The argument is always InvokeCompletedEventArgs because only the InvokeAsync
                ' above registers this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0 holds the token string, or Nothing when the reply carried no
                ' value.
                RaiseEvent GetVersionTokenCompleted(Me, New GetVersionTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same shape as GetVersionToken but keyed by dId. Only the action URI and the wrapper
        ''' name differ, so calling the wrong one sends the same number to a different service
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetDocumentToken", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentToken(ByVal dId As Long) As String
            ' The literal must stay identical to the method name, because the protocol finds the
            ' attribute and parameter list through it.
            Dim results() As Object = Me.Invoke("GetDocumentToken", New Object() {dId})
            ' CType on a Nothing entry yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload. No request can be singled out later by userState.
        ''' </summary>
        Public Overloads Sub GetDocumentTokenAsync(ByVal dId As Long)
            Me.GetDocumentTokenAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' dId is boxed into the argument array. Its value is copied at this point, so changing the
        ''' caller's variable afterwards does not affect the request.
        ''' </summary>
        Public Overloads Sub GetDocumentTokenAsync(ByVal dId As Long, ByVal userState As Object)
            ' The check makes callback creation happen once per instance for this operation.
            If (Me.GetDocumentTokenOperationCompleted Is Nothing) Then
                Me.GetDocumentTokenOperationCompleted = AddressOf Me.OnGetDocumentTokenOperationCompleted
            End If
            ' The reply for this request arrives only through GetDocumentTokenCompleted.
            Me.InvokeAsync("GetDocumentToken", New Object() {dId}, Me.GetDocumentTokenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for GetDocumentToken completions.
        ''' </summary>
        Private Sub OnGetDocumentTokenOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the reply is dropped and nothing else records it.
            If (Not (Me.GetDocumentTokenCompletedEvent) Is Nothing) Then
                ' The cast gives access to the four values the typed arguments are built from.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so handlers must check them
                ' before trusting the token in Results.
                RaiseEvent GetDocumentTokenCompleted(Me, New GetDocumentTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another vId-keyed token operation. Its wrapper and action name keep it distinct from
        ''' GetVersionToken even though the parameters are identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetVersionPreviewToken", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersionPreviewToken(ByVal vId As Long) As String
            ' The single-element array matches the one vId parameter above.
            Dim results() As Object = Me.Invoke("GetVersionPreviewToken", New Object() {vId})
            ' The result string is passed through with no trimming or checking.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetVersionPreviewTokenAsync(ByVal vId As Long)
            Me.GetVersionPreviewTokenAsync(vId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is stored by the protocol until completion and then appears as UserState in
        ''' the event arguments.
        ''' </summary>
        Public Overloads Sub GetVersionPreviewTokenAsync(ByVal vId As Long, ByVal userState As Object)
            ' Lazily sets up the callback shared by all GetVersionPreviewToken async calls on this
            ' instance.
            If (Me.GetVersionPreviewTokenOperationCompleted Is Nothing) Then
                Me.GetVersionPreviewTokenOperationCompleted = AddressOf Me.OnGetVersionPreviewTokenOperationCompleted
            End If
            ' Starts the request and returns at once. Completion is posted back through the
            ' captured context.
            Me.InvokeAsync("GetVersionPreviewToken", New Object() {vId}, Me.GetVersionPreviewTokenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for GetVersionPreviewToken.
        ''' </summary>
        Private Sub OnGetVersionPreviewTokenOperationCompleted(ByVal arg As Object)
            ' Raising happens only when at least one handler is attached.
            If (Not (Me.GetVersionPreviewTokenCompletedEvent) Is Nothing) Then
                ' The cast cannot fail for callbacks registered by the InvokeAsync above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The preview token, if any, sits at Results index 0 of the arguments passed here.
                RaiseEvent GetVersionPreviewTokenCompleted(Me, New GetVersionPreviewTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' sIds travels as one string element. Its content is not parsed or checked in this client,
        ''' so its format is whatever the service accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/EmailToMyself", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EmailToMyself(ByVal sIds As String) As String
            ' The request is sent with sIds exactly as passed, with no trimming or splitting.
            Dim results() As Object = Me.Invoke("EmailToMyself", New Object() {sIds})
            ' The returned string is not interpreted here. This method does not judge success or
            ' failure from it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form without userState.
        ''' </summary>
        Public Overloads Sub EmailToMyselfAsync(ByVal sIds As String)
            ' The call passes straight through, so both overloads raise EmailToMyselfCompleted.
            Me.EmailToMyselfAsync(sIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starting this twice with the same non-Nothing userState while the first call is pending
        ''' is rejected by the protocol.
        ''' </summary>
        Public Overloads Sub EmailToMyselfAsync(ByVal sIds As String, ByVal userState As Object)
            ' Callback creation happens once per instance.
            If (Me.EmailToMyselfOperationCompleted Is Nothing) Then
                Me.EmailToMyselfOperationCompleted = AddressOf Me.OnEmailToMyselfOperationCompleted
            End If
            ' The callback and userState are handed to the protocol, which owns them until
            ' completion.
            Me.InvokeAsync("EmailToMyself", New Object() {sIds}, Me.EmailToMyselfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for EmailToMyself.
        ''' </summary>
        Private Sub OnEmailToMyselfOperationCompleted(ByVal arg As Object)
            ' Skips all work when no subscriber exists.
            If (Not (Me.EmailToMyselfCompletedEvent) Is Nothing) Then
                ' The cast is safe because only this class's InvokeAsync registers the method.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event gets the raw Results, where index 0 is the string reply.
                RaiseEvent EmailToMyselfCompleted(Me, New EmailToMyselfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three wrapped elements go out, named fId, name and url in that order, because Wrapped
        ''' style uses the parameter names as element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateURL", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateURL(ByVal fId As Long, ByVal name As String, ByVal url As String) As System.Xml.XmlNode
            ' name and url are XML-escaped by the serializer, so characters such as & and < must
            ' be passed as raw text. Pre-escaping them here would send them escaped twice.
            Dim results() As Object = Me.Invoke("CreateURL", New Object() {fId, name, url})
            ' The node is returned as the service sent it, with no check on its shape.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub CreateURLAsync(ByVal fId As Long, ByVal name As String, ByVal url As String)
            ' The call passes through, so the argument order fId, name, url stays defined in one
            ' place.
            Me.CreateURLAsync(fId, name, url, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same three values as the synchronous CreateURL, followed by userState.
        ''' </summary>
        Public Overloads Sub CreateURLAsync(ByVal fId As Long, ByVal name As String, ByVal url As String, ByVal userState As Object)
            ' The callback is created on first use and reused afterwards.
            If (Me.CreateURLOperationCompleted Is Nothing) Then
                Me.CreateURLOperationCompleted = AddressOf Me.OnCreateURLOperationCompleted
            End If
            ' The array order must match CreateURL's parameters, or each value would be sent under
            ' the wrong element name.
            Me.InvokeAsync("CreateURL", New Object() {fId, name, url}, Me.CreateURLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for CreateURL.
        ''' </summary>
        Private Sub OnCreateURLOperationCompleted(ByVal arg As Object)
            ' Without handlers the created-node reply is discarded.
            If (Not (Me.CreateURLCompletedEvent) Is Nothing) Then
                ' The cast exposes the protocol's completion values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node returned by the service is at Results index 0.
                RaiseEvent CreateURLCompleted(Me, New CreateURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The same three-element shape as CreateURL, but the first element is named urlId instead
        ''' of fId. Since names come from the parameters, the two requests differ on the wire even
        ''' for equal values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/EditURL", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EditURL(ByVal urlId As Long, ByVal name As String, ByVal url As String) As System.Xml.XmlNode
            ' urlId, name and url are packed in declaration order.
            Dim results() As Object = Me.Invoke("EditURL", New Object() {urlId, name, url})
            ' The reply node is returned unchecked. Nothing here tests it for Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Shorthand without userState.
        ''' </summary>
        Public Overloads Sub EditURLAsync(ByVal urlId As Long, ByVal name As String, ByVal url As String)
            ' Forwards unchanged to the four-argument overload.
            Me.EditURLAsync(urlId, name, url, Nothing)
        End Sub
        
        ''' <summary>
        ''' The signature matches EditURL plus userState, so the array below can mirror it directly.
        ''' </summary>
        Public Overloads Sub EditURLAsync(ByVal urlId As Long, ByVal name As String, ByVal url As String, ByVal userState As Object)
            ' Lazy, per-instance creation of the EditURL callback.
            If (Me.EditURLOperationCompleted Is Nothing) Then
                ' The callback is bound to this instance's handler.
                Me.EditURLOperationCompleted = AddressOf Me.OnEditURLOperationCompleted
            End If
            ' The result arrives later through EditURLCompleted.
            Me.InvokeAsync("EditURL", New Object() {urlId, name, url}, Me.EditURLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for EditURL.
        ''' </summary>
        Private Sub OnEditURLOperationCompleted(ByVal arg As Object)
            ' The work happens only if EditURLCompleted has subscribers.
            If (Not (Me.EditURLCompletedEvent) Is Nothing) Then
                ' The cast is safe for callbacks registered by this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0 holds the reply node, and Error carries any failure.
                RaiseEvent EditURLCompleted(Me, New EditURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Because fileExtension is ByRef, Wrapped style puts it in both the request wrapper and
        ''' the response wrapper. The protocol returns it as an extra entry after the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ExtractDataFromTempFolder", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExtractDataFromTempFolder(ByVal fId As Long, ByVal identifier As String, ByRef fileExtension As String) As System.Xml.XmlNode
            ' The array order must stay fId, identifier, fileExtension. It maps position by
            ' position onto the signature above, and results come back as the return value first
            ' and then each ByRef argument in declaration order.
            Dim results() As Object = Me.Invoke("ExtractDataFromTempFolder", New Object() {fId, identifier, fileExtension})
            ' results(1) is the returned fileExtension, not a second payload. If the response
            ' omits it, the caller's variable becomes Nothing rather than keeping the value it
            ' sent.
            fileExtension = CType(results(1),String)
            ' This line runs only after fileExtension has been overwritten. If Invoke throws,
            ' neither assignment happens and the caller's fileExtension keeps the value it had.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' This overload takes fileExtension ByVal, so the caller's variable is never updated. The
        ''' returned extension is only reachable through the results held by the completed event's
        ''' arguments.
        ''' </summary>
        Public Overloads Sub ExtractDataFromTempFolderAsync(ByVal fId As Long, ByVal identifier As String, ByVal fileExtension As String)
            ' Forwarding with Nothing keeps this overload on the same callback field and event as
            ' the four-argument form.
            Me.ExtractDataFromTempFolderAsync(fId, identifier, fileExtension, Nothing)
        End Sub
        
        ''' <summary>
        ''' Unlike the synchronous method, this overload's fileExtension is ByVal, so the async
        ''' pattern never writes back to a caller variable.
        ''' </summary>
        Public Overloads Sub ExtractDataFromTempFolderAsync(ByVal fId As Long, ByVal identifier As String, ByVal fileExtension As String, ByVal userState As Object)
            ' The callback is created once per instance.
            If (Me.ExtractDataFromTempFolderOperationCompleted Is Nothing) Then
                ' Binds the handler that will receive both the node and the returned extension.
                Me.ExtractDataFromTempFolderOperationCompleted = AddressOf Me.OnExtractDataFromTempFolderOperationCompleted
            End If
            ' fileExtension is sent as given, and the response's copy is not applied to any caller
            ' variable.
            Me.InvokeAsync("ExtractDataFromTempFolder", New Object() {fId, identifier, fileExtension}, Me.ExtractDataFromTempFolderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for ExtractDataFromTempFolder.
        ''' </summary>
        Private Sub OnExtractDataFromTempFolderOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber, so the returned extension would be lost too.
            If (Not (Me.ExtractDataFromTempFolderCompletedEvent) Is Nothing) Then
                ' The cast exposes the Results array with its two entries.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds two entries here, the node at index 0 and the extension string at
                ' index 1, and both go into the event arguments.
                RaiseEvent ExtractDataFromTempFolderCompleted(Me, New ExtractDataFromTempFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fId and dId are both Long and appear as two wrapped elements in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ExtractDataFromDocument", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExtractDataFromDocument(ByVal fId As Long, ByVal dId As Long) As System.Xml.XmlNode
            ' Swapping fId and dId in this array would send each number under the other's element
            ' name.
            Dim results() As Object = Me.Invoke("ExtractDataFromDocument", New Object() {fId, dId})
            ' Only index 0 exists, since neither parameter is ByRef.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Short form with no userState.
        ''' </summary>
        Public Overloads Sub ExtractDataFromDocumentAsync(ByVal fId As Long, ByVal dId As Long)
            ' Forwards to the three-argument overload.
            Me.ExtractDataFromDocumentAsync(fId, dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The two ids and userState are passed exactly as given.
        ''' </summary>
        Public Overloads Sub ExtractDataFromDocumentAsync(ByVal fId As Long, ByVal dId As Long, ByVal userState As Object)
            ' Lazy per-instance callback setup.
            If (Me.ExtractDataFromDocumentOperationCompleted Is Nothing) Then
                ' Binds this instance's completion handler.
                Me.ExtractDataFromDocumentOperationCompleted = AddressOf Me.OnExtractDataFromDocumentOperationCompleted
            End If
            ' Starts the request. The reply comes through ExtractDataFromDocumentCompleted.
            Me.InvokeAsync("ExtractDataFromDocument", New Object() {fId, dId}, Me.ExtractDataFromDocumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for ExtractDataFromDocument.
        ''' </summary>
        Private Sub OnExtractDataFromDocumentOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.ExtractDataFromDocumentCompletedEvent) Is Nothing) Then
                ' The cast is valid for callbacks registered above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node is at Results index 0.
                RaiseEvent ExtractDataFromDocumentCompleted(Me, New ExtractDataFromDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ExtractDataFromDocumentV2 takes the same parameters as ExtractDataFromDocument but has
        ''' its own action and wrapper name. The protocol maps each method separately, so picking
        ''' one decides which service operation runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ExtractDataFromDocumentV2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExtractDataFromDocumentV2(ByVal fId As Long, ByVal dId As Long) As System.Xml.XmlNode
            ' The array order fId, dId matches this method's own signature, independently of the
            ' non-V2 method.
            Dim results() As Object = Me.Invoke("ExtractDataFromDocumentV2", New Object() {fId, dId})
            ' The node is returned without inspection.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Short form with no userState.
        ''' </summary>
        Public Overloads Sub ExtractDataFromDocumentV2Async(ByVal fId As Long, ByVal dId As Long)
            ' Forwards with Nothing.
            Me.ExtractDataFromDocumentV2Async(fId, dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' It has its own completion field and event, separate from ExtractDataFromDocument, so
        ''' handlers for one never see the other's results.
        ''' </summary>
        Public Overloads Sub ExtractDataFromDocumentV2Async(ByVal fId As Long, ByVal dId As Long, ByVal userState As Object)
            ' The callback is created on first use.
            If (Me.ExtractDataFromDocumentV2OperationCompleted Is Nothing) Then
                ' Binds the V2 handler.
                Me.ExtractDataFromDocumentV2OperationCompleted = AddressOf Me.OnExtractDataFromDocumentV2OperationCompleted
            End If
            ' The V2 name here must match the synchronous V2 method, not the non-V2 one.
            Me.InvokeAsync("ExtractDataFromDocumentV2", New Object() {fId, dId}, Me.ExtractDataFromDocumentV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for ExtractDataFromDocumentV2.
        ''' </summary>
        Private Sub OnExtractDataFromDocumentV2OperationCompleted(ByVal arg As Object)
            ' Raises only with subscribers.
            If (Not (Me.ExtractDataFromDocumentV2CompletedEvent) Is Nothing) Then
                ' The cast exposes the completion values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The V2 node is at Results index 0.
                RaiseEvent ExtractDataFromDocumentV2Completed(Me, New ExtractDataFromDocumentV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With no parameters, the request wrapper element carries only its name and namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQrCodeSetting", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQrCodeSetting() As System.Xml.XmlNode
            ' New Object(-1) {} is a zero-length array, since the upper bound -1 means no
            ' elements. The operation takes no parameters, and a non-empty array would not match
            ' the method signature.
            Dim results() As Object = Me.Invoke("GetQrCodeSetting", New Object(-1) {})
            ' A single result comes back at index 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' There is no argument besides the optional userState.
        ''' </summary>
        Public Overloads Sub GetQrCodeSettingAsync()
            ' Forwards with Nothing.
            Me.GetQrCodeSettingAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The only value passed through is userState.
        ''' </summary>
        Public Overloads Sub GetQrCodeSettingAsync(ByVal userState As Object)
            ' Lazy callback setup.
            If (Me.GetQrCodeSettingOperationCompleted Is Nothing) Then
                ' Binds this operation's handler.
                Me.GetQrCodeSettingOperationCompleted = AddressOf Me.OnGetQrCodeSettingOperationCompleted
            End If
            ' The same empty argument array is required for the async form. Only userState differs
            ' between the two overloads.
            Me.InvokeAsync("GetQrCodeSetting", New Object(-1) {}, Me.GetQrCodeSettingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for GetQrCodeSetting.
        ''' </summary>
        Private Sub OnGetQrCodeSettingOperationCompleted(ByVal arg As Object)
            ' Raises only with subscribers.
            If (Not (Me.GetQrCodeSettingCompletedEvent) Is Nothing) Then
                ' The cast is safe for callbacks registered above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The settings node is at Results index 0.
                RaiseEvent GetQrCodeSettingCompleted(Me, New GetQrCodeSettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Also takes no parameters, so its request wrapper is empty apart from its name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetOutlookPluginSetting", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutlookPluginSetting() As System.Xml.XmlNode
            ' Uses the same zero-length argument array as GetQrCodeSetting.
            Dim results() As Object = Me.Invoke("GetOutlookPluginSetting", New Object(-1) {})
            ' Returns the settings node as received.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing.
        ''' </summary>
        Public Overloads Sub GetOutlookPluginSettingAsync()
            ' Shares its callback and event with the userState overload.
            Me.GetOutlookPluginSettingAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the only value passed through.
        ''' </summary>
        Public Overloads Sub GetOutlookPluginSettingAsync(ByVal userState As Object)
            ' Lazy callback setup.
            If (Me.GetOutlookPluginSettingOperationCompleted Is Nothing) Then
                ' Binds this operation's handler.
                Me.GetOutlookPluginSettingOperationCompleted = AddressOf Me.OnGetOutlookPluginSettingOperationCompleted
            End If
            ' The empty array mirrors the parameterless synchronous method.
            Me.InvokeAsync("GetOutlookPluginSetting", New Object(-1) {}, Me.GetOutlookPluginSettingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for GetOutlookPluginSetting.
        ''' </summary>
        Private Sub OnGetOutlookPluginSettingOperationCompleted(ByVal arg As Object)
            ' Raises only with subscribers.
            If (Not (Me.GetOutlookPluginSettingCompletedEvent) Is Nothing) Then
                ' Casts to reach the completion values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node is at Results index 0.
                RaiseEvent GetOutlookPluginSettingCompleted(Me, New GetOutlookPluginSettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dateAfter is a String, not a Date, so this client does no date formatting. The text
        ''' reaches the service exactly as the caller builds it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMailIDs", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMailIDs(ByVal dateAfter As String) As System.Xml.XmlNode
            ' Sends dateAfter as the single wrapped element.
            Dim results() As Object = Me.Invoke("GetMailIDs", New Object() {dateAfter})
            ' The reply node is returned unchanged.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing.
        ''' </summary>
        Public Overloads Sub GetMailIDsAsync(ByVal dateAfter As String)
            ' Shares its callback and event with the two-argument form.
            Me.GetMailIDsAsync(dateAfter, Nothing)
        End Sub
        
        ''' <summary>
        ''' dateAfter is passed through as text here as well.
        ''' </summary>
        Public Overloads Sub GetMailIDsAsync(ByVal dateAfter As String, ByVal userState As Object)
            ' Lazy callback setup.
            If (Me.GetMailIDsOperationCompleted Is Nothing) Then
                ' Binds this operation's handler.
                Me.GetMailIDsOperationCompleted = AddressOf Me.OnGetMailIDsOperationCompleted
            End If
            ' The result arrives through GetMailIDsCompleted.
            Me.InvokeAsync("GetMailIDs", New Object() {dateAfter}, Me.GetMailIDsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for GetMailIDs.
        ''' </summary>
        Private Sub OnGetMailIDsOperationCompleted(ByVal arg As Object)
            ' Raises only with subscribers.
            If (Not (Me.GetMailIDsCompletedEvent) Is Nothing) Then
                ' Casts to reach the completion values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node is at Results index 0.
                RaiseEvent GetMailIDsCompleted(Me, New GetMailIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four strings go out as separate elements in declaration order. mailSentDate is a string,
        ''' so formatting the date is the caller's job.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CheckMailIsExists", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMailIsExists(ByVal mailId As String, ByVal conversationId As String, ByVal mailSentDate As String, ByVal mailSender As String) As System.Xml.XmlNode
            ' Element names come from the signature and values from array position. Swapping
            ' mailId and conversationId here would send the conversation value inside the mailId
            ' element.
            Dim results() As Object = Me.Invoke("CheckMailIsExists", New Object() {mailId, conversationId, mailSentDate, mailSender})
            ' Returns the reply node as received.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing.
        ''' </summary>
        Public Overloads Sub CheckMailIsExistsAsync(ByVal mailId As String, ByVal conversationId As String, ByVal mailSentDate As String, ByVal mailSender As String)
            ' The four strings pass through in the same order.
            Me.CheckMailIsExistsAsync(mailId, conversationId, mailSentDate, mailSender, Nothing)
        End Sub
        
        ''' <summary>
        ''' The order matches CheckMailIsExists, followed by userState.
        ''' </summary>
        Public Overloads Sub CheckMailIsExistsAsync(ByVal mailId As String, ByVal conversationId As String, ByVal mailSentDate As String, ByVal mailSender As String, ByVal userState As Object)
            ' Lazy callback setup.
            If (Me.CheckMailIsExistsOperationCompleted Is Nothing) Then
                ' Binds this operation's handler.
                Me.CheckMailIsExistsOperationCompleted = AddressOf Me.OnCheckMailIsExistsOperationCompleted
            End If
            ' This array must keep the same order as the synchronous call.
            Me.InvokeAsync("CheckMailIsExists", New Object() {mailId, conversationId, mailSentDate, mailSender}, Me.CheckMailIsExistsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for CheckMailIsExists.
        ''' </summary>
        Private Sub OnCheckMailIsExistsOperationCompleted(ByVal arg As Object)
            ' Raises only with subscribers.
            If (Not (Me.CheckMailIsExistsCompletedEvent) Is Nothing) Then
                ' Casts to reach the completion values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node is at Results index 0.
                RaiseEvent CheckMailIsExistsCompleted(Me, New CheckMailIsExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This variant sends the mail properties as a single XML node instead of four strings. The
        ''' node's layout is defined by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CheckMailIsExistsV2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMailIsExistsV2(ByRef props As System.Xml.XmlNode) As System.Xml.XmlNode
            ' props is serialized as literal XML inside the wrapper. Because it is ByRef, the
            ' response also carries a props element, which comes back at results(1).
            Dim results() As Object = Me.Invoke("CheckMailIsExistsV2", New Object() {props})
            ' This assigns the response node to the caller's variable rather than editing the old
            ' node. Other references to the original node keep seeing the unchanged request data.
            props = CType(results(1),System.Xml.XmlNode)
            ' If Invoke throws, props is never reassigned and the caller keeps the original node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' As with the temp-folder extraction, this ByVal overload cannot hand back the updated
        ''' props. The replaced node is only available through the completed event's result array.
        ''' </summary>
        Public Overloads Sub CheckMailIsExistsV2Async(ByVal props As System.Xml.XmlNode)
            ' Forwards with Nothing, so this form shares the callback and event of the
            ' two-argument overload.
            Me.CheckMailIsExistsV2Async(props, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here props is ByVal, so the async path cannot replace the caller's node.
        ''' </summary>
        Public Overloads Sub CheckMailIsExistsV2Async(ByVal props As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazy callback setup.
            If (Me.CheckMailIsExistsV2OperationCompleted Is Nothing) Then
                ' Binds this operation's handler.
                Me.CheckMailIsExistsV2OperationCompleted = AddressOf Me.OnCheckMailIsExistsV2OperationCompleted
            End If
            ' props goes out unchanged, and the reply node arrives only in the event results.
            Me.InvokeAsync("CheckMailIsExistsV2", New Object() {props}, Me.CheckMailIsExistsV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Protocol callback for CheckMailIsExistsV2.
        ''' </summary>
        Private Sub OnCheckMailIsExistsV2OperationCompleted(ByVal arg As Object)
            ' Raises only with subscribers.
            If (Not (Me.CheckMailIsExistsV2CompletedEvent) Is Nothing) Then
                ' Casts to reach the completion values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the reply node at index 0 and the returned props node at index 1.
                RaiseEvent CheckMailIsExistsV2Completed(Me, New CheckMailIsExistsV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
