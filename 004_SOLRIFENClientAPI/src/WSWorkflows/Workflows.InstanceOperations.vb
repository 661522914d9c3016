' Client calls to a SOAP workflow service. Each remote operation has a blocking method that sends
' the request through the base class's Invoke and casts the reply, two asynchronous overloads, and
' a private completion handler. On the async path, the overload without state passes Nothing as
' userState. The full overload creates the completion delegate once and hands it to InvokeAsync.
' When the reply arrives, the handler wraps the base class's InvokeCompletedEventArgs in an
' operation-specific args object and raises the matching Completed event. The cached delegate
' fields and the Completed events are per-operation state on the class. Results arrive as XmlNode
' or String, and StartNewInstanceScript also returns a second value through a ByRef argument.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWorkflows
    
    Partial Public Class Workflows
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute binds the call to its SOAP action and to document/literal wrapped style,
        ''' so the request body is one element named after the operation, in the service namespace,
        ''' with taskId as its only child.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxByTaskId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxByTaskId(ByVal taskId As Integer) As System.Xml.XmlNode
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the method name exactly, and the object array must list the parameters in
            ' declaration order. The call blocks until the reply arrives and raises a
            ' SoapException when the server answers with a fault.
            Dim results() As Object = Me.Invoke("GetInboxByTaskId", New Object() {taskId})
            ' Index 0 of the results array holds the operation's return element. No ByRef
            ' parameters exist here, so nothing follows it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means handlers cannot tell overlapping GetInboxByTaskId
        ''' calls apart, and CancelAsync cannot single out one of them.
        ''' </summary>
        Public Overloads Sub GetInboxByTaskIdAsync(ByVal taskId As Integer)
            Me.GetInboxByTaskIdAsync(taskId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is not sent to the server. It comes back unchanged as UserState on the
        ''' completed args, and it is the key CancelAsync matches on.
        ''' </summary>
        Public Overloads Sub GetInboxByTaskIdAsync(ByVal taskId As Integer, ByVal userState As Object)
            ' The callback delegate is built on first use and cached in the field, so later async
            ' calls reuse the same instance.
            If (Me.GetInboxByTaskIdOperationCompleted Is Nothing) Then
                Me.GetInboxByTaskIdOperationCompleted = AddressOf Me.OnGetInboxByTaskIdOperationCompleted
            End If
            ' InvokeAsync returns immediately. The completion callback runs later through the
            ' synchronization context captured when the call began, for example the UI thread in a
            ' forms application.
            Me.InvokeAsync("GetInboxByTaskId", New Object() {taskId}, Me.GetInboxByTaskIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is typed Object to fit the callback signature. InvokeAsync passes an
        ''' InvokeCompletedEventArgs, which is cast back below.
        ''' </summary>
        Private Sub OnGetInboxByTaskIdOperationCompleted(ByVal arg As Object)
            ' GetInboxByTaskIdCompletedEvent is the hidden backing field of the Completed event.
            ' With no handler attached it is Nothing, and the reply, including any error, is
            ' dropped without notice.
            If (Not (Me.GetInboxByTaskIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed on as is, so the inbox node sits at index 0,
                ' just as in the blocking call. Handlers should check Error and Cancelled before
                ' reading it.
                RaiseEvent GetInboxByTaskIdCompleted(Me, New GetInboxByTaskIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding rules as the other operations, but tId is a Long and travels as a 64-bit
        ''' xs:long. A value such as 3000000000 survives intact, whereas GetInboxByTaskId's Integer
        ''' parameter tops out at Integer.MaxValue.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTemplateVersionById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateVersionById(ByVal tId As Long) As System.Xml.XmlNode
            ' tId is boxed into the object array, and the serializer writes it using the declared
            ' Long type.
            Dim results() As Object = Me.Invoke("GetTemplateVersionById", New Object() {tId})
            ' The reply is returned as a raw XmlNode, not a typed object, so callers walk the XML
            ' themselves to find the version data.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Same pattern as GetInboxByTaskIdAsync without state: this overload forwards Nothing.
        ''' </summary>
        Public Overloads Sub GetTemplateVersionByIdAsync(ByVal tId As Long)
            Me.GetTemplateVersionByIdAsync(tId, Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateVersionByIdAsync(ByVal tId As Long, ByVal userState As Object)
            ' Each operation has its own delegate field. Sharing one field across operations would
            ' route replies to the wrong handler and event.
            If (Me.GetTemplateVersionByIdOperationCompleted Is Nothing) Then
                Me.GetTemplateVersionByIdOperationCompleted = AddressOf Me.OnGetTemplateVersionByIdOperationCompleted
            End If
            ' The operation name string and the cached delegate must both belong to
            ' GetTemplateVersionById. Otherwise the reply is parsed against another method's
            ' metadata or raises the wrong event.
            Me.InvokeAsync("GetTemplateVersionById", New Object() {tId}, Me.GetTemplateVersionByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateVersionByIdOperationCompleted(ByVal arg As Object)
            ' If nobody subscribed to GetTemplateVersionByIdCompleted, the reply is simply
            ' discarded here.
            If (Not (Me.GetTemplateVersionByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with Me as sender, so one handler can serve several client
                ' instances and tell them apart.
                RaiseEvent GetTemplateVersionByIdCompleted(Me, New GetTemplateVersionByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The single parameter is named sId and sent as xs:long under that element name. Renaming
        ''' the parameter changes the element the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTemplateById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateById(ByVal sId As Long) As System.Xml.XmlNode
            ' The parameter name sId, not just its position, ends up in the request. The array
            ' here only fixes the order of values.
            Dim results() As Object = Me.Invoke("GetTemplateById", New Object() {sId})
            ' Returns the node exactly as deserialized. Any interpretation of the template content
            ' is left to the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The convenience overload passes Nothing as state. Use the second overload when several
        ''' template loads may be pending together.
        ''' </summary>
        Public Overloads Sub GetTemplateByIdAsync(ByVal sId As Long)
            Me.GetTemplateByIdAsync(sId, Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateByIdAsync(ByVal sId As Long, ByVal userState As Object)
            ' The lazy check makes the first async call pay for creating the delegate. Every later
            ' call reuses it.
            If (Me.GetTemplateByIdOperationCompleted Is Nothing) Then
                Me.GetTemplateByIdOperationCompleted = AddressOf Me.OnGetTemplateByIdOperationCompleted
            End If
            ' The request goes out on a background operation. Errors such as faults or network
            ' failures come back through the event's Error, not as exceptions thrown here.
            Me.InvokeAsync("GetTemplateById", New Object() {sId}, Me.GetTemplateByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateByIdOperationCompleted(ByVal arg As Object)
            ' Guard against an empty invocation list: raising the event would otherwise do
            ' nothing, but the args would still be built for no reader.
            If (Not (Me.GetTemplateByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetTemplateByIdCompletedEventArgs receives the untouched Results array, so its
                ' result accessor reads index 0 as the XmlNode.
                RaiseEvent GetTemplateByIdCompleted(Me, New GetTemplateByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes sId as a Long, like GetTemplateById, but targets a different SOAP action, so the
        ''' two cannot be swapped by changing only the name string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetIndexcardOfWFTemplate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexcardOfWFTemplate(ByVal sId As Long) As System.Xml.XmlNode
            ' The name string must stay spelled exactly as the method, including the mixed
            ' capitals of Indexcard and WFTemplate, or Invoke cannot find the method metadata.
            Dim results() As Object = Me.Invoke("GetIndexcardOfWFTemplate", New Object() {sId})
            ' The index card arrives as raw XML in results(0).
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards to the stateful overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetIndexcardOfWFTemplateAsync(ByVal sId As Long)
            Me.GetIndexcardOfWFTemplateAsync(sId, Nothing)
        End Sub
        
        Public Overloads Sub GetIndexcardOfWFTemplateAsync(ByVal sId As Long, ByVal userState As Object)
            ' Creates this operation's delegate once and stores it for later calls.
            If (Me.GetIndexcardOfWFTemplateOperationCompleted Is Nothing) Then
                Me.GetIndexcardOfWFTemplateOperationCompleted = AddressOf Me.OnGetIndexcardOfWFTemplateOperationCompleted
            End If
            ' Passes sId in a one-element array that matches the single parameter of the
            ' synchronous method.
            Me.InvokeAsync("GetIndexcardOfWFTemplate", New Object() {sId}, Me.GetIndexcardOfWFTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIndexcardOfWFTemplateOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the completed reply goes nowhere.
            If (Not (Me.GetIndexcardOfWFTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped args keep Cancelled and UserState, so a handler can skip replies for
                ' requests it has abandoned.
                RaiseEvent GetIndexcardOfWFTemplateCompleted(Me, New GetIndexcardOfWFTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter wiId is sent as xs:long under the element name wiId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTemplateByWFIId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateByWFIId(ByVal wiId As Long) As System.Xml.XmlNode
            ' Invoke blocks the calling thread for the whole round trip. Use
            ' GetTemplateByWFIIdAsync where that is unacceptable, such as on a UI thread.
            Dim results() As Object = Me.Invoke("GetTemplateByWFIId", New Object() {wiId})
            ' results(0) is the template node the server found for the given wiId.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The stateless overload: concurrent calls all share Nothing as their state.
        ''' </summary>
        Public Overloads Sub GetTemplateByWFIIdAsync(ByVal wiId As Long)
            Me.GetTemplateByWFIIdAsync(wiId, Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateByWFIIdAsync(ByVal wiId As Long, ByVal userState As Object)
            ' The delegate is created once per client instance, because the field lives on Me.
            If (Me.GetTemplateByWFIIdOperationCompleted Is Nothing) Then
                Me.GetTemplateByWFIIdOperationCompleted = AddressOf Me.OnGetTemplateByWFIIdOperationCompleted
            End If
            ' Array contents and order match the blocking method, so both paths send identical
            ' requests.
            Me.InvokeAsync("GetTemplateByWFIId", New Object() {wiId}, Me.GetTemplateByWFIIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateByWFIIdOperationCompleted(ByVal arg As Object)
            ' GetTemplateByWFIIdCompletedEvent being Nothing means no listener, and the result is
            ' discarded.
            If (Not (Me.GetTemplateByWFIIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Converts the base-class args into the operation-specific type that subscribers
                ' expect.
                RaiseEvent GetTemplateByWFIIdCompleted(Me, New GetTemplateByWFIIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' templateNode is ByRef, so under wrapped style it appears in both the request and the
        ''' response element. The server gets the caller's node and sends back a node that replaces
        ''' it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/StartNewInstanceScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartNewInstanceScript(ByVal tId As Long, ByVal docId As String, ByRef templateNode As System.Xml.XmlNode, ByVal priority As Integer) As System.Xml.XmlNode
            ' Values are boxed in signature order: tId, docId, templateNode, priority. The ByRef
            ' node goes out with whatever the caller's variable holds at call time.
            Dim results() As Object = Me.Invoke("StartNewInstanceScript", New Object() {tId, docId, templateNode, priority})
            ' With a ByRef parameter, Invoke appends the returned value after the return value, so
            ' index 1 is the server's templateNode. For example, if the caller passes node A,
            ' their variable points to the returned node B afterwards.
            templateNode = CType(results(1),System.Xml.XmlNode)
            ' Index 0 is still the operation's own return value, distinct from the updated
            ' template node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The async overloads take templateNode ByVal, so the caller's variable is never replaced.
        ''' The server's version of the node is only reachable through the Completed event's
        ''' results.
        ''' </summary>
        Public Overloads Sub StartNewInstanceScriptAsync(ByVal tId As Long, ByVal docId As String, ByVal templateNode As System.Xml.XmlNode, ByVal priority As Integer)
            Me.StartNewInstanceScriptAsync(tId, docId, templateNode, priority, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four request values plus userState. The state never reaches the server.
        ''' </summary>
        Public Overloads Sub StartNewInstanceScriptAsync(ByVal tId As Long, ByVal docId As String, ByVal templateNode As System.Xml.XmlNode, ByVal priority As Integer, ByVal userState As Object)
            ' Lazily binds the completion handler the first time any StartNewInstanceScriptAsync
            ' call is made.
            If (Me.StartNewInstanceScriptOperationCompleted Is Nothing) Then
                Me.StartNewInstanceScriptOperationCompleted = AddressOf Me.OnStartNewInstanceScriptOperationCompleted
            End If
            ' When this completes, invokeArgs.Results holds the return node at index 0 and the
            ' updated templateNode at index 1, mirroring the synchronous results array.
            Me.InvokeAsync("StartNewInstanceScript", New Object() {tId, docId, templateNode, priority}, Me.StartNewInstanceScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartNewInstanceScriptOperationCompleted(ByVal arg As Object)
            ' No subscriber means both returned nodes are lost.
            If (Not (Me.StartNewInstanceScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array is passed on, so the args class can expose both the
                ' return node and the updated template node.
                RaiseEvent StartNewInstanceScriptCompleted(Me, New StartNewInstanceScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like StartNewInstanceScript but without the template node: only tId, docId and priority
        ''' travel, and only one value returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/StartNewInstanceWithAttachment", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartNewInstanceWithAttachment(ByVal tId As Long, ByVal docId As String, ByVal priority As Integer) As System.Xml.XmlNode
            ' The three request values are boxed in declaration order. Reordering them would send
            ' docId under the wrong element.
            Dim results() As Object = Me.Invoke("StartNewInstanceWithAttachment", New Object() {tId, docId, priority})
            ' A single return node at index 0. There are no ByRef values to copy back.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Stateless shortcut that forwards Nothing.
        ''' </summary>
        Public Overloads Sub StartNewInstanceWithAttachmentAsync(ByVal tId As Long, ByVal docId As String, ByVal priority As Integer)
            Me.StartNewInstanceWithAttachmentAsync(tId, docId, priority, Nothing)
        End Sub
        
        Public Overloads Sub StartNewInstanceWithAttachmentAsync(ByVal tId As Long, ByVal docId As String, ByVal priority As Integer, ByVal userState As Object)
            ' Creates and caches the completion delegate on first use.
            If (Me.StartNewInstanceWithAttachmentOperationCompleted Is Nothing) Then
                Me.StartNewInstanceWithAttachmentOperationCompleted = AddressOf Me.OnStartNewInstanceWithAttachmentOperationCompleted
            End If
            ' Sends the same three values as the blocking call, asynchronously.
            Me.InvokeAsync("StartNewInstanceWithAttachment", New Object() {tId, docId, priority}, Me.StartNewInstanceWithAttachmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartNewInstanceWithAttachmentOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is subscribed.
            If (Not (Me.StartNewInstanceWithAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply for StartNewInstanceWithAttachmentCompleted subscribers.
                RaiseEvent StartNewInstanceWithAttachmentCompleted(Me, New StartNewInstanceWithAttachmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The plainest start call: a Long tId and an Integer priority, sent as xs:long and xs:int
        ''' respectively.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/StartNewInstance", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartNewInstance(ByVal tId As Long, ByVal priority As Integer) As System.Xml.XmlNode
            ' Two values in the array, in the same order as the parameters.
            Dim results() As Object = Me.Invoke("StartNewInstance", New Object() {tId, priority})
            ' Returns the node the server sends back for the started instance.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub StartNewInstanceAsync(ByVal tId As Long, ByVal priority As Integer)
            Me.StartNewInstanceAsync(tId, priority, Nothing)
        End Sub
        
        Public Overloads Sub StartNewInstanceAsync(ByVal tId As Long, ByVal priority As Integer, ByVal userState As Object)
            ' The cached delegate is only assigned when the field is still Nothing.
            If (Me.StartNewInstanceOperationCompleted Is Nothing) Then
                Me.StartNewInstanceOperationCompleted = AddressOf Me.OnStartNewInstanceOperationCompleted
            End If
            ' Non-blocking variant of StartNewInstance. The outcome is reported only through
            ' StartNewInstanceCompleted.
            Me.InvokeAsync("StartNewInstance", New Object() {tId, priority}, Me.StartNewInstanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartNewInstanceOperationCompleted(ByVal arg As Object)
            ' Unobserved completions are ignored.
            If (Not (Me.StartNewInstanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply node ends up at index 0 of the Results carried by the args.
                RaiseEvent StartNewInstanceCompleted(Me, New StartNewInstanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String rather than XML. The meaning of its text is defined by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MarkReadWFITR", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MarkReadWFITR(ByVal witrId As Long) As String
            ' witrId is the only request value and is sent as xs:long.
            Dim results() As Object = Me.Invoke("MarkReadWFITR", New Object() {witrId})
            ' Casts the first result to String. An empty or missing reply string comes back as
            ' whatever the deserializer produced, possibly Nothing, so callers should test before
            ' using it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Stateless overload forwarding Nothing.
        ''' </summary>
        Public Overloads Sub MarkReadWFITRAsync(ByVal witrId As Long)
            Me.MarkReadWFITRAsync(witrId, Nothing)
        End Sub
        
        Public Overloads Sub MarkReadWFITRAsync(ByVal witrId As Long, ByVal userState As Object)
            ' Per-operation cached callback, created on first use.
            If (Me.MarkReadWFITROperationCompleted Is Nothing) Then
                Me.MarkReadWFITROperationCompleted = AddressOf Me.OnMarkReadWFITROperationCompleted
            End If
            ' The same single-value array as the blocking call.
            Me.InvokeAsync("MarkReadWFITR", New Object() {witrId}, Me.MarkReadWFITROperationCompleted, userState)
        End Sub
        
        Private Sub OnMarkReadWFITROperationCompleted(ByVal arg As Object)
            ' No subscriber means the returned string is dropped.
            If (Not (Me.MarkReadWFITRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result reaches handlers at index 0 of Results.
                RaiseEvent MarkReadWFITRCompleted(Me, New MarkReadWFITRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as MarkReadWFITR: a Long witrId in and a String out, under a different SOAP
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ReleaseTask", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReleaseTask(ByVal witrId As Long) As String
            ' Blocks until the server replies or faults.
            Dim results() As Object = Me.Invoke("ReleaseTask", New Object() {witrId})
            ' The String at index 0 is returned to the caller unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no state object.
        ''' </summary>
        Public Overloads Sub ReleaseTaskAsync(ByVal witrId As Long)
            Me.ReleaseTaskAsync(witrId, Nothing)
        End Sub
        
        Public Overloads Sub ReleaseTaskAsync(ByVal witrId As Long, ByVal userState As Object)
            ' The delegate is created lazily and reused afterwards.
            If (Me.ReleaseTaskOperationCompleted Is Nothing) Then
                Me.ReleaseTaskOperationCompleted = AddressOf Me.OnReleaseTaskOperationCompleted
            End If
            ' Asynchronous request carrying only witrId.
            Me.InvokeAsync("ReleaseTask", New Object() {witrId}, Me.ReleaseTaskOperationCompleted, userState)
        End Sub
        
        Private Sub OnReleaseTaskOperationCompleted(ByVal arg As Object)
            ' Completion is only reported when a handler is attached.
            If (Not (Me.ReleaseTaskCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ReleaseTaskCompletedEventArgs gets the raw results plus error and cancellation
                ' flags.
                RaiseEvent ReleaseTaskCompleted(Me, New ReleaseTaskCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same witrId as ReleaseTask and MarkReadWFITR, so one identifier drives
        ''' picking, releasing and marking as read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/PickTask", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PickTask(ByVal witrId As Long) As String
            ' One-element request array containing witrId.
            Dim results() As Object = Me.Invoke("PickTask", New Object() {witrId})
            ' The server's string reply is returned as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Stateless overload: forwards Nothing.
        ''' </summary>
        Public Overloads Sub PickTaskAsync(ByVal witrId As Long)
            Me.PickTaskAsync(witrId, Nothing)
        End Sub
        
        Public Overloads Sub PickTaskAsync(ByVal witrId As Long, ByVal userState As Object)
            ' First async PickTask call binds the handler and caches it.
            If (Me.PickTaskOperationCompleted Is Nothing) Then
                Me.PickTaskOperationCompleted = AddressOf Me.OnPickTaskOperationCompleted
            End If
            ' Starts the request. Failures surface later through the event's Error.
            Me.InvokeAsync("PickTask", New Object() {witrId}, Me.PickTaskOperationCompleted, userState)
        End Sub
        
        Private Sub OnPickTaskOperationCompleted(ByVal arg As Object)
            ' No listener means the reply is discarded.
            If (Not (Me.PickTaskCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises PickTaskCompleted with Me as sender.
                RaiseEvent PickTaskCompleted(Me, New PickTaskCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends witrId as xs:long and result and comments as strings, in that order, and returns a
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateWFITR", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateWFITR(ByVal witrId As Long, ByVal result As String, ByVal comments As String) As String
            ' The local array is named results while the second parameter is result. The array
            ' sent to the server contains the parameter, and the local receives the reply.
            Dim results() As Object = Me.Invoke("UpdateWFITR", New Object() {witrId, result, comments})
            ' Index 0 of the reply is the server's string answer to the update.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all three values plus Nothing as state.
        ''' </summary>
        Public Overloads Sub UpdateWFITRAsync(ByVal witrId As Long, ByVal result As String, ByVal comments As String)
            Me.UpdateWFITRAsync(witrId, result, comments, Nothing)
        End Sub
        
        Public Overloads Sub UpdateWFITRAsync(ByVal witrId As Long, ByVal result As String, ByVal comments As String, ByVal userState As Object)
            ' Caches the completion delegate for UpdateWFITR on first use.
            If (Me.UpdateWFITROperationCompleted Is Nothing) Then
                Me.UpdateWFITROperationCompleted = AddressOf Me.OnUpdateWFITROperationCompleted
            End If
            ' The same three values in the same order as the blocking call.
            Me.InvokeAsync("UpdateWFITR", New Object() {witrId, result, comments}, Me.UpdateWFITROperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateWFITROperationCompleted(ByVal arg As Object)
            ' Skips the event when no one listens.
            If (Not (Me.UpdateWFITRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply string is available to handlers at index 0 of Results.
                RaiseEvent UpdateWFITRCompleted(Me, New UpdateWFITRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, so the wrapped request element is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetReportList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReportList() As System.Xml.XmlNode
            ' New Object(-1) {} is a zero-length array, because -1 is the upper bound. Invoke
            ' still needs an array, so an empty one stands for no parameters.
            Dim results() As Object = Me.Invoke("GetReportList", New Object(-1) {})
            ' The report list comes back as one XML node at index 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as state.
        ''' </summary>
        Public Overloads Sub GetReportListAsync()
            Me.GetReportListAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetReportListAsync(ByVal userState As Object)
            ' Lazily assigns the callback for GetReportList.
            If (Me.GetReportListOperationCompleted Is Nothing) Then
                Me.GetReportListOperationCompleted = AddressOf Me.OnGetReportListOperationCompleted
            End If
            ' Also sends a zero-length argument array, matching the parameterless signature.
            Me.InvokeAsync("GetReportList", New Object(-1) {}, Me.GetReportListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReportListOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the list is dropped.
            If (Not (Me.GetReportListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetReportListCompleted with the raw results.
                RaiseEvent GetReportListCompleted(Me, New GetReportListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless list call with the same empty-request shape as GetReportList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetFormList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFormList() As System.Xml.XmlNode
            ' Zero-length array because GetFormList declares no parameters.
            Dim results() As Object = Me.Invoke("GetFormList", New Object(-1) {})
            ' Returns the form list node from index 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Stateless overload.
        ''' </summary>
        Public Overloads Sub GetFormListAsync()
            Me.GetFormListAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetFormListAsync(ByVal userState As Object)
            ' Creates the completion delegate only once.
            If (Me.GetFormListOperationCompleted Is Nothing) Then
                Me.GetFormListOperationCompleted = AddressOf Me.OnGetFormListOperationCompleted
            End If
            ' Empty argument array, as in the blocking call.
            Me.InvokeAsync("GetFormList", New Object(-1) {}, Me.GetFormListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFormListOperationCompleted(ByVal arg As Object)
            ' Ignored when no handler is attached.
            If (Not (Me.GetFormListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancellation and state to GetFormListCompleted.
                RaiseEvent GetFormListCompleted(Me, New GetFormListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call returning the template list as XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTemplateList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateList() As System.Xml.XmlNode
            ' An empty array stands for no request values.
            Dim results() As Object = Me.Invoke("GetTemplateList", New Object(-1) {})
            ' The list node is taken from index 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as state.
        ''' </summary>
        Public Overloads Sub GetTemplateListAsync()
            Me.GetTemplateListAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateListAsync(ByVal userState As Object)
            ' Binds and caches the handler on first use.
            If (Me.GetTemplateListOperationCompleted Is Nothing) Then
                Me.GetTemplateListOperationCompleted = AddressOf Me.OnGetTemplateListOperationCompleted
            End If
            ' Starts the parameterless request asynchronously.
            Me.InvokeAsync("GetTemplateList", New Object(-1) {}, Me.GetTemplateListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateListOperationCompleted(ByVal arg As Object)
            ' A missing subscriber drops the reply.
            If (Not (Me.GetTemplateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetTemplateListCompleted.
                RaiseEvent GetTemplateListCompleted(Me, New GetTemplateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call returning template group data as XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTemplateGroup", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateGroup() As System.Xml.XmlNode
            ' Sends an empty parameter array.
            Dim results() As Object = Me.Invoke("GetTemplateGroup", New Object(-1) {})
            ' Returns the node at index 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Stateless shortcut.
        ''' </summary>
        Public Overloads Sub GetTemplateGroupAsync()
            Me.GetTemplateGroupAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateGroupAsync(ByVal userState As Object)
            ' One delegate per client instance, created here on demand.
            If (Me.GetTemplateGroupOperationCompleted Is Nothing) Then
                Me.GetTemplateGroupOperationCompleted = AddressOf Me.OnGetTemplateGroupOperationCompleted
            End If
            ' The empty argument array mirrors the blocking call.
            Me.InvokeAsync("GetTemplateGroup", New Object(-1) {}, Me.GetTemplateGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateGroupOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.GetTemplateGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetTemplateGroupCompleted.
                RaiseEvent GetTemplateGroupCompleted(Me, New GetTemplateGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The last parameterless call in the set. It returns its tree as an XML node, like the
        ''' other list calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTemplateTreeScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateTreeScript() As System.Xml.XmlNode
            ' A zero-length argument array, as for the other parameterless operations.
            Dim results() As Object = Me.Invoke("GetTemplateTreeScript", New Object(-1) {})
            ' The tree node arrives at index 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as state.
        ''' </summary>
        Public Overloads Sub GetTemplateTreeScriptAsync()
            Me.GetTemplateTreeScriptAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateTreeScriptAsync(ByVal userState As Object)
            ' Caches the handler delegate the first time it is needed.
            If (Me.GetTemplateTreeScriptOperationCompleted Is Nothing) Then
                Me.GetTemplateTreeScriptOperationCompleted = AddressOf Me.OnGetTemplateTreeScriptOperationCompleted
            End If
            ' Asynchronous form of GetTemplateTreeScript with no request values.
            Me.InvokeAsync("GetTemplateTreeScript", New Object(-1) {}, Me.GetTemplateTreeScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateTreeScriptOperationCompleted(ByVal arg As Object)
            ' Without a handler the reply is discarded.
            If (Not (Me.GetTemplateTreeScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetTemplateTreeScriptCompleted with the raw results and status.
                RaiseEvent GetTemplateTreeScriptCompleted(Me, New GetTemplateTreeScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
