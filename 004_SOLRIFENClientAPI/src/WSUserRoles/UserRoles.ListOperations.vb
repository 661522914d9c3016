' Client methods that call the list and lookup operations of a remote user-and-role SOAP web
' service and return the raw XML response nodes. Every operation follows one pattern. A blocking
' method passes its arguments, in signature order, to the base protocol's Invoke and casts the
' first result. An async overload without user state forwards Nothing to an overload that lazily
' builds a completion delegate and starts InvokeAsync. A private handler then turns the base
' class's callback argument into an operation-specific event. The only state the blocking and
' async paths share is the per-operation delegate fields, which are filled on the first async call
' and reused after that.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSUserRoles
    
    Partial Public Class UserRoles
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllRoots", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllRoots() As System.Xml.XmlNode
            ' Invoke finds the SOAP metadata by this method-name string, so the string must stay
            ' equal to the method's own name, and renaming one without the other breaks the call.
            ' The empty Object array sends a request with no parameters. Invoke blocks until the
            ' response arrives and throws if the service returns a fault or the transport fails.
            Dim results() As Object = Me.Invoke("GetAllRoots", New Object(-1) {})
            ' Index 0 holds the deserialized return value, already produced as the declared
            ' XmlNode type, so the CType only narrows the Object element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllRootsAsync()
            ' Passing Nothing as user state leaves the completion event with no token that
            ' separates this call from others started the same way.
            Me.GetAllRootsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllRootsAsync(ByVal userState As Object)
            ' The delegate is created on the first async call and kept in the field, so later
            ' calls reuse that one instance instead of allocating a new one each time.
            If (Me.GetAllRootsOperationCompleted Is Nothing) Then
                Me.GetAllRootsOperationCompleted = AddressOf Me.OnGetAllRootsOperationCompleted
            End If
            ' Returns at once while the base class runs the request in the background. It later
            ' calls the stored delegate with an InvokeCompletedEventArgs, normally on the
            ' synchronization context that was current when this call was made. The operation name
            ' must match the blocking method, whose attribute supplies the SOAP action and
            ' namespaces for this path too.
            Me.InvokeAsync("GetAllRoots", New Object(-1) {}, Me.GetAllRootsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion argument and republishes it as the typed
        ''' GetAllRootsCompleted event.
        ''' </summary>
        Private Sub OnGetAllRootsOperationCompleted(ByVal arg As Object)
            ' GetAllRootsCompletedEvent is the backing field Visual Basic generates for the
            ' GetAllRootsCompleted event. It is Nothing when no handler is attached, and in that
            ' case the result, any error and the cancel flag are dropped without notice.
            If (Not (Me.GetAllRootsCompletedEvent) Is Nothing) Then
                ' The base class hands the completion delegate an InvokeCompletedEventArgs, which
                ' arrives typed as Object, so it is cast back here before its parts are read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A failed async
                ' call therefore reaches the handler through the event arguments rather than as a
                ' thrown exception.
                RaiseEvent GetAllRootsCompleted(Me, New GetAllRootsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllRoles", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllRoles() As System.Xml.XmlNode
            ' Same shape as GetAllRoots: no request parameters and one XmlNode read from index 0.
            Dim results() As Object = Me.Invoke("GetAllRoles", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllRolesAsync()
            ' Forwards with no user state, exactly as GetAllRootsAsync does.
            Me.GetAllRolesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllRolesAsync(ByVal userState As Object)
            ' Each operation has its own delegate field, so a roles completion is routed to its
            ' own handler even while a roots call is still outstanding.
            If (Me.GetAllRolesOperationCompleted Is Nothing) Then
                Me.GetAllRolesOperationCompleted = AddressOf Me.OnGetAllRolesOperationCompleted
            End If
            Me.InvokeAsync("GetAllRoles", New Object(-1) {}, Me.GetAllRolesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllRolesOperationCompleted(ByVal arg As Object)
            ' Subscribers are checked at completion time, not when the call starts, so a handler
            ' attached after the call began still receives the result.
            If (Not (Me.GetAllRolesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllRolesCompleted(Me, New GetAllRolesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetUsersScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersScript(ByVal expression As String, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' The array must list expression, start and count in the order of this signature,
            ' because the serializer maps array positions to the method's parameters. The integers
            ' are boxed and sent as given, with no range check on this side.
            Dim results() As Object = Me.Invoke("GetUsersScript", New Object() {expression, start, count})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUsersScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer)
            ' Forwards to the four-argument overload with no user state, leaving the three request
            ' values unchanged.
            Me.GetUsersScriptAsync(expression, start, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUsersScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetUsersScriptOperationCompleted Is Nothing) Then
                Me.GetUsersScriptOperationCompleted = AddressOf Me.OnGetUsersScriptOperationCompleted
            End If
            ' The three values are copied into a new array for the background request. The user
            ' state travels separately and is never sent to the server.
            Me.InvokeAsync("GetUsersScript", New Object() {expression, start, count}, Me.GetUsersScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUsersScriptOperationCompleted(ByVal arg As Object)
            ' The same subscriber check as the other handlers applies: with no
            ' GetUsersScriptCompleted handler the response is discarded.
            If (Not (Me.GetUsersScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUsersScriptCompleted(Me, New GetUsersScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetUsers", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsers(ByRef expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' Because expression is a ByRef XmlNode, the service treats it as an in-out parameter.
            ' The node is sent in the request, and a possibly changed node comes back in the
            ' response.
            Dim results() As Object = Me.Invoke("GetUsers", New Object() {expression, start, count})
            ' In a wrapped response, Invoke places the return value first and in-out parameters
            ' after it, so a successful call yields a two-element array whose element 1 is the
            ' returned expression. The caller's variable is replaced by that element even when its
            ' content is the same, so other references to the old node no longer match the
            ' variable.
            expression = CType(results(1),System.Xml.XmlNode)
            ' The caller's expression changes only after Invoke returns normally. If Invoke
            ' throws, the assignment above is never reached and the variable keeps its old node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUsersAsync(ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer)
            ' The async overloads take expression ByVal, because nothing can be written back to a
            ' caller variable after this method has returned. The returned node stays in the
            ' Results array handed to the completion event.
            Me.GetUsersAsync(expression, start, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUsersAsync(ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetUsersOperationCompleted Is Nothing) Then
                Me.GetUsersOperationCompleted = AddressOf Me.OnGetUsersOperationCompleted
            End If
            ' Only the three request values are sent. The in-out expression travels in the request
            ' exactly as it does for the blocking call.
            Me.InvokeAsync("GetUsers", New Object() {expression, start, count}, Me.GetUsersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUsersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The forwarded Results array holds both the returned node and the returned
                ' expression, in the same order the blocking GetUsers reads them.
                RaiseEvent GetUsersCompleted(Me, New GetUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetUsersAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersAdv(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The parameters are those of GetUsersScript plus sortField and sortAsc at positions 3
            ' and 4. For example, expression "x", start 0, count 20, sortField "Name" and sortAsc
            ' True become the five-element array {"x", 0, 20, "Name", True}, with the Boolean
            ' boxed like the integers.
            Dim results() As Object = Me.Invoke("GetUsersAdv", New Object() {expression, start, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUsersAdvAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Passes all five values through in the same order and adds Nothing as the user state.
            Me.GetUsersAdvAsync(expression, start, count, sortField, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUsersAdvAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetUsersAdvOperationCompleted Is Nothing) Then
                Me.GetUsersAdvOperationCompleted = AddressOf Me.OnGetUsersAdvOperationCompleted
            End If
            ' The array must keep the order used in GetUsersAdv, because InvokeAsync maps it
            ' through that method's metadata.
            Me.InvokeAsync("GetUsersAdv", New Object() {expression, start, count, sortField, sortAsc}, Me.GetUsersAdvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUsersAdvOperationCompleted(ByVal arg As Object)
            ' Completion handling matches the other operations, carrying the single returned node
            ' in Results.
            If (Not (Me.GetUsersAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUsersAdvCompleted(Me, New GetUsersAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRolesScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRolesScript(ByVal expression As String, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' The three parameters are sent in the same positions as for GetUsersScript; only the
            ' operation name differs.
            Dim results() As Object = Me.Invoke("GetRolesScript", New Object() {expression, start, count})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRolesScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer)
            ' Forwards with no user state, leaving the three request values unchanged.
            Me.GetRolesScriptAsync(expression, start, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRolesScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetRolesScriptOperationCompleted Is Nothing) Then
                Me.GetRolesScriptOperationCompleted = AddressOf Me.OnGetRolesScriptOperationCompleted
            End If
            ' The operation name must equal GetRolesScript so the async call picks up that
            ' method's SOAP action.
            Me.InvokeAsync("GetRolesScript", New Object() {expression, start, count}, Me.GetRolesScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRolesScriptOperationCompleted(ByVal arg As Object)
            ' GetRolesScriptCompletedEvent is Nothing when no handler is attached, and the
            ' completed result is then dropped.
            If (Not (Me.GetRolesScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRolesScriptCompleted(Me, New GetRolesScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRolesScriptV2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRolesScriptV2(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Takes the same five values in the same order as GetUsersAdv, under its own operation
            ' name.
            Dim results() As Object = Me.Invoke("GetRolesScriptV2", New Object() {expression, start, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRolesScriptV2Async(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Passes all five values through and adds Nothing as the user state.
            Me.GetRolesScriptV2Async(expression, start, count, sortField, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRolesScriptV2Async(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetRolesScriptV2OperationCompleted Is Nothing) Then
                Me.GetRolesScriptV2OperationCompleted = AddressOf Me.OnGetRolesScriptV2OperationCompleted
            End If
            ' The V2 name here must match the blocking method exactly. Using GetRolesScript
            ' instead would send the three-parameter operation's metadata with five values.
            Me.InvokeAsync("GetRolesScriptV2", New Object() {expression, start, count, sortField, sortAsc}, Me.GetRolesScriptV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRolesScriptV2OperationCompleted(ByVal arg As Object)
            ' Raises GetRolesScriptV2Completed only when at least one handler is attached.
            If (Not (Me.GetRolesScriptV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRolesScriptV2Completed(Me, New GetRolesScriptV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRoles", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRoles(ByRef expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' expression is an in-out parameter here too, sent in the request and returned in the
            ' response.
            Dim results() As Object = Me.Invoke("GetRoles", New Object() {expression, start, count})
            ' Index 1 holds the returned expression, so the caller's variable is replaced only
            ' after a successful response.
            expression = CType(results(1),System.Xml.XmlNode)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRolesAsync(ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer)
            ' Takes expression ByVal, as GetUsersAsync does, so the returned node is reachable
            ' only through the completion event's results.
            Me.GetRolesAsync(expression, start, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRolesAsync(ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetRolesOperationCompleted Is Nothing) Then
                Me.GetRolesOperationCompleted = AddressOf Me.OnGetRolesOperationCompleted
            End If
            ' Sends the three values in the order of the GetRoles signature.
            Me.InvokeAsync("GetRoles", New Object() {expression, start, count}, Me.GetRolesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRolesOperationCompleted(ByVal arg As Object)
            ' The forwarded results hold the returned node at index 0 and the returned expression
            ' at index 1.
            If (Not (Me.GetRolesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRolesCompleted(Me, New GetRolesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRoleById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRoleById(ByVal gId As Long) As System.Xml.XmlNode
            ' gId, a Long, travels as the only element of the argument array, boxed as Long so the
            ' serializer writes it with the method's declared parameter type.
            Dim results() As Object = Me.Invoke("GetRoleById", New Object() {gId})
            ' The returned node is read from index 0, as with the other single-result operations.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
