' Client-side proxy calls for a SOAP web service whose operations are named for favorite lists,
' delegated tasks, delegations, license tickets, functional levels and role-function membership. A
' blocking method passes its arguments, in parameter order, to the base class's Invoke and casts
' the first result. A short Async overload forwards with a Nothing user state, and the full
' overload caches a completion callback in a per-operation field before calling InvokeAsync. When
' the call ends, a private handler wraps the base class's InvokeCompletedEventArgs in an
' operation-specific args object and raises the matching Completed event, but only if a handler is
' subscribed at that moment.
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
        
        ''' <summary>
        ''' Convenience overload that forwards with a Nothing user state, so the Completed event's
        ''' UserState is Nothing and handlers cannot use it to tell overlapping calls of this
        ''' operation apart.
        ''' </summary>
        Public Overloads Sub GetMyFavoriteListScriptAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetMyFavoriteListScriptAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full overload. A non-Nothing userState travels to the Completed event unchanged and is
        ''' the key CancelAsync takes to cancel this particular call.
        ''' </summary>
        Public Overloads Sub GetMyFavoriteListScriptAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' The callback is created on first use and cached in the field, so later calls reuse
            ' one delegate instead of allocating a new one each time.
            If (Me.GetMyFavoriteListScriptOperationCompleted Is Nothing) Then
                Me.GetMyFavoriteListScriptOperationCompleted = AddressOf Me.OnGetMyFavoriteListScriptOperationCompleted
            End If
            ' The string must equal the name of the proxy method that carries this operation's
            ' SOAP attribute, because the base class finds that method by name to read its
            ' metadata. The array order must match that method's parameters. The call returns at
            ' once, and the cached callback runs later with the outcome.
            Me.InvokeAsync("GetMyFavoriteListScript", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetMyFavoriteListScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the asynchronous call finishes, fails or is cancelled. The
        ''' argument is typed Object because the callback type passes a plain object.
        ''' </summary>
        Private Sub OnGetMyFavoriteListScriptOperationCompleted(ByVal arg As Object)
            ' GetMyFavoriteListScriptCompletedEvent is the hidden delegate field Visual Basic
            ' creates for the event. Testing it skips building the args when no handler is
            ' attached, so a result nobody listens for is discarded without error.
            If (Not (Me.GetMyFavoriteListScriptCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for callbacks registered through it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires for failures and cancellations too, because nothing here checks
                ' Error or Cancelled. Handlers must inspect those before using the result carried
                ' in Results.
                RaiseEvent GetMyFavoriteListScriptCompleted(Me, New GetMyFavoriteListScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request body is one element named after the
        ''' operation, holding one child element per parameter named after that parameter. Renaming
        ''' a parameter therefore changes the XML sent. The first argument becomes the SOAPAction
        ''' header value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyDelegatedTasks", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyDelegatedTasks(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Blocking call. A SOAP fault from the server surfaces here as a SoapException and is
            ' not caught. The paging and sort arguments go out unchanged with no client-side range
            ' checks, so a negative offset or a zero length is left for the server to handle.
            Dim results() As Object = Me.Invoke("GetMyDelegatedTasks", New Object() {expression, offset, length, sortField, sortAsc})
            ' results(0) holds the single return value, deserialized according to this function's
            ' declared return type. The cast yields that XmlNode, or Nothing if no value came
            ' back.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state, which gives the same event flow as the full overload
        ''' but with no per-call key.
        ''' </summary>
        Public Overloads Sub GetMyDelegatedTasksAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetMyDelegatedTasksAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Arguments are forwarded as given. Any bad paging values only show up later as an Error
        ''' in the Completed event, not as an exception thrown here.
        ''' </summary>
        Public Overloads Sub GetMyDelegatedTasksAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' The callback is cached on first use, which is why this method can be called
            ' repeatedly without allocating a new delegate.
            If (Me.GetMyDelegatedTasksOperationCompleted Is Nothing) Then
                Me.GetMyDelegatedTasksOperationCompleted = AddressOf Me.OnGetMyDelegatedTasksOperationCompleted
            End If
            ' Same argument list and order as the blocking GetMyDelegatedTasks, since both are
            ' resolved against the same method metadata.
            Me.InvokeAsync("GetMyDelegatedTasks", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetMyDelegatedTasksOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on completion of GetMyDelegatedTasksAsync, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnGetMyDelegatedTasksOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the response is dropped here, so attach the event handler
            ' before starting the call.
            If (Not (Me.GetMyDelegatedTasksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged into the
                ' operation-specific args.
                RaiseEvent GetMyDelegatedTasksCompleted(Me, New GetMyDelegatedTasksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' witrId is declared Long, so it is written as a 64-bit integer element. Narrowing it
        ''' would change the schema type on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RestoreMyTask", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RestoreMyTask(ByVal witrId As Long) As String
            ' Wraps the single Long into a one-element array matching the one parameter.
            Dim results() As Object = Me.Invoke("RestoreMyTask", New Object() {witrId})
            ' The string is returned as the service sent it, with no interpretation on the client,
            ' so any status or message format is defined by the server.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub RestoreMyTaskAsync(ByVal witrId As Long)
            Me.RestoreMyTaskAsync(witrId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts RestoreMyTask without blocking, and its result arrives through the
        ''' RestoreMyTaskCompleted event.
        ''' </summary>
        Public Overloads Sub RestoreMyTaskAsync(ByVal witrId As Long, ByVal userState As Object)
            If (Me.RestoreMyTaskOperationCompleted Is Nothing) Then
                Me.RestoreMyTaskOperationCompleted = AddressOf Me.OnRestoreMyTaskOperationCompleted
            End If
            ' Same name and argument order as the blocking RestoreMyTask.
            Me.InvokeAsync("RestoreMyTask", New Object() {witrId}, Me.RestoreMyTaskOperationCompleted, userState)
        End Sub
        
        Private Sub OnRestoreMyTaskOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.RestoreMyTaskCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RestoreMyTaskCompleted(Me, New RestoreMyTaskCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike GetMyDelegatedTasks, offset and count are Long here. The declared type sets the
        ''' integer schema type serialized, so it has to match this operation's service contract
        ''' rather than be made consistent with the other listing calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyDelegation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyDelegation(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' For example, GetMyDelegation("", 40, 20, "x", True) sends a wrapper with five child
            ' elements in this order: expression, offset 40, count 20, sortField, and sortAsc
            ' True.
            Dim results() As Object = Me.Invoke("GetMyDelegation", New Object() {expression, offset, count, sortField, sortAsc})
            ' Returns the XmlNode that was deserialized, or Nothing if none came back. Callers
            ' walk the XML themselves.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetMyDelegationAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetMyDelegationAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Parameter types mirror the blocking method, including the Long offset and count.
        ''' </summary>
        Public Overloads Sub GetMyDelegationAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetMyDelegationOperationCompleted Is Nothing) Then
                Me.GetMyDelegationOperationCompleted = AddressOf Me.OnGetMyDelegationOperationCompleted
            End If
            ' The boxed Long values keep their type, so the async request serializes exactly as
            ' the blocking one does.
            Me.InvokeAsync("GetMyDelegation", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetMyDelegationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyDelegationOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome, including any Error, is silently discarded.
            If (Not (Me.GetMyDelegationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyDelegationCompleted(Me, New GetMyDelegationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape and argument types as GetMyDelegation, and only the operation name and
        ''' SOAPAction differ. The two are easy to mix up, so keep both the string in Invoke and the
        ''' attribute in step when editing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllDelegation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllDelegation(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The operation name string selects the server operation, and copying
            ' GetMyDelegation's body without changing it would call the wrong one.
            Dim results() As Object = Me.Invoke("GetAllDelegation", New Object() {expression, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllDelegationAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetAllDelegationAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Long offset and count, matching the blocking GetAllDelegation.
        ''' </summary>
        Public Overloads Sub GetAllDelegationAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetAllDelegationOperationCompleted Is Nothing) Then
                Me.GetAllDelegationOperationCompleted = AddressOf Me.OnGetAllDelegationOperationCompleted
            End If
            ' Passes the same five arguments in the same order as the blocking call.
            Me.InvokeAsync("GetAllDelegation", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetAllDelegationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllDelegationOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.GetAllDelegationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllDelegationCompleted(Me, New GetAllDelegationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' propsText travels as a single string element with no client-side parsing or validation,
        ''' so its content format is defined entirely by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddDelegation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddDelegation(ByVal propsText As String) As System.Xml.XmlNode
            ' One-element array for the single propsText parameter.
            Dim results() As Object = Me.Invoke("AddDelegation", New Object() {propsText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub AddDelegationAsync(ByVal propsText As String)
            Me.AddDelegationAsync(propsText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Result arrives through AddDelegationCompleted as an XmlNode-bearing Results array.
        ''' </summary>
        Public Overloads Sub AddDelegationAsync(ByVal propsText As String, ByVal userState As Object)
            If (Me.AddDelegationOperationCompleted Is Nothing) Then
                Me.AddDelegationOperationCompleted = AddressOf Me.OnAddDelegationOperationCompleted
            End If
            Me.InvokeAsync("AddDelegation", New Object() {propsText}, Me.AddDelegationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome of AddDelegationAsync for the AddDelegationCompleted event.
        ''' </summary>
        Private Sub OnAddDelegationOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddDelegationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddDelegationCompleted(Me, New AddDelegationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' id comes before propsText in both the signature and the wire order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateDelegation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateDelegation(ByVal id As Long, ByVal propsText As String) As System.Xml.XmlNode
            ' The array must follow the parameter order. With id and propsText swapped, the
            ' serializer would be handed a String where a Long is declared.
            Dim results() As Object = Me.Invoke("UpdateDelegation", New Object() {id, propsText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateDelegationAsync(ByVal id As Long, ByVal propsText As String)
            Me.UpdateDelegationAsync(id, propsText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same two arguments as the blocking UpdateDelegation, plus the user state passed through
        ''' to the event.
        ''' </summary>
        Public Overloads Sub UpdateDelegationAsync(ByVal id As Long, ByVal propsText As String, ByVal userState As Object)
            If (Me.UpdateDelegationOperationCompleted Is Nothing) Then
                Me.UpdateDelegationOperationCompleted = AddressOf Me.OnUpdateDelegationOperationCompleted
            End If
            ' Argument order id then propsText, as in the blocking call.
            Me.InvokeAsync("UpdateDelegation", New Object() {id, propsText}, Me.UpdateDelegationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateDelegationOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is subscribed.
            If (Not (Me.UpdateDelegationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateDelegationCompleted(Me, New UpdateDelegationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns String rather than XmlNode. The serializer reads the response element as text,
        ''' so changing the declared type would change how the response is parsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteDelegation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteDelegation(ByVal id As Long) As String
            ' Single Long argument, so the array has exactly one element.
            Dim results() As Object = Me.Invoke("DeleteDelegation", New Object() {id})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteDelegationAsync(ByVal id As Long)
            Me.DeleteDelegationAsync(id, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Completed event's Results carries the String returned by the service.
        ''' </summary>
        Public Overloads Sub DeleteDelegationAsync(ByVal id As Long, ByVal userState As Object)
            If (Me.DeleteDelegationOperationCompleted Is Nothing) Then
                Me.DeleteDelegationOperationCompleted = AddressOf Me.OnDeleteDelegationOperationCompleted
            End If
            Me.InvokeAsync("DeleteDelegation", New Object() {id}, Me.DeleteDelegationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteDelegationOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no handler is attached.
            If (Not (Me.DeleteDelegationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteDelegationCompleted(Me, New DeleteDelegationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uId is sent as a 64-bit integer element. The returned string is passed back untouched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddLicenseTicket", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddLicenseTicket(ByVal uId As Long) As String
            ' One-element argument array for the single uId.
            Dim results() As Object = Me.Invoke("AddLicenseTicket", New Object() {uId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AddLicenseTicketAsync(ByVal uId As Long)
            Me.AddLicenseTicketAsync(uId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts AddLicenseTicket without blocking, and the outcome comes through
        ''' AddLicenseTicketCompleted.
        ''' </summary>
        Public Overloads Sub AddLicenseTicketAsync(ByVal uId As Long, ByVal userState As Object)
            If (Me.AddLicenseTicketOperationCompleted Is Nothing) Then
                Me.AddLicenseTicketOperationCompleted = AddressOf Me.OnAddLicenseTicketOperationCompleted
            End If
            Me.InvokeAsync("AddLicenseTicket", New Object() {uId}, Me.AddLicenseTicketOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddLicenseTicketOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.AddLicenseTicketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddLicenseTicketCompleted(Me, New AddLicenseTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature as AddLicenseTicket with a different operation name and SOAPAction, so
        ''' check both when copying.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveLicenseTicket", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveLicenseTicket(ByVal uId As Long) As String
            ' The operation name string is what distinguishes this call from AddLicenseTicket on
            ' the wire.
            Dim results() As Object = Me.Invoke("RemoveLicenseTicket", New Object() {uId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RemoveLicenseTicketAsync(ByVal uId As Long)
            Me.RemoveLicenseTicketAsync(uId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same as the blocking call, with the user state passed through to the event.
        ''' </summary>
        Public Overloads Sub RemoveLicenseTicketAsync(ByVal uId As Long, ByVal userState As Object)
            If (Me.RemoveLicenseTicketOperationCompleted Is Nothing) Then
                Me.RemoveLicenseTicketOperationCompleted = AddressOf Me.OnRemoveLicenseTicketOperationCompleted
            End If
            Me.InvokeAsync("RemoveLicenseTicket", New Object() {uId}, Me.RemoveLicenseTicketOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveLicenseTicketOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a subscriber.
            If (Not (Me.RemoveLicenseTicketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveLicenseTicketCompleted(Me, New RemoveLicenseTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, so the request wrapper element is sent with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllFunctionalLevels", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllFunctionalLevels() As System.Xml.XmlNode
            ' New Object(-1) {} declares an upper bound of -1, which gives an array of zero
            ' elements. That matches the method's zero parameters.
            Dim results() As Object = Me.Invoke("GetAllFunctionalLevels", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllFunctionalLevelsAsync()
            Me.GetAllFunctionalLevelsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' With no operation arguments, only the user state distinguishes one call from another in
        ''' the Completed event.
        ''' </summary>
        Public Overloads Sub GetAllFunctionalLevelsAsync(ByVal userState As Object)
            If (Me.GetAllFunctionalLevelsOperationCompleted Is Nothing) Then
                Me.GetAllFunctionalLevelsOperationCompleted = AddressOf Me.OnGetAllFunctionalLevelsOperationCompleted
            End If
            ' Passes the same empty argument array as the blocking call.
            Me.InvokeAsync("GetAllFunctionalLevels", New Object(-1) {}, Me.GetAllFunctionalLevelsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFunctionalLevelsOperationCompleted(ByVal arg As Object)
            ' Skips building the args when nobody listens.
            If (Not (Me.GetAllFunctionalLevelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllFunctionalLevelsCompleted(Me, New GetAllFunctionalLevelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Paging here uses Integer start and count, a different parameter name and type from the
        ''' Long offset in the delegation listings. Keep each as declared because it defines the
        ''' wire element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetFunctionalLevels", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFunctionalLevels(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The values are passed unchanged, so a start of 0 and a count of 25 reach the server
            ' as exactly 0 and 25.
            Dim results() As Object = Me.Invoke("GetFunctionalLevels", New Object() {expression, start, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetFunctionalLevelsAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetFunctionalLevelsAsync(expression, start, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same five arguments as GetFunctionalLevels, plus the user state.
        ''' </summary>
        Public Overloads Sub GetFunctionalLevelsAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetFunctionalLevelsOperationCompleted Is Nothing) Then
                Me.GetFunctionalLevelsOperationCompleted = AddressOf Me.OnGetFunctionalLevelsOperationCompleted
            End If
            ' Order expression, start, count, sortField, sortAsc, matching the blocking method.
            Me.InvokeAsync("GetFunctionalLevels", New Object() {expression, start, count, sortField, sortAsc}, Me.GetFunctionalLevelsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFunctionalLevelsOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.GetFunctionalLevelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFunctionalLevelsCompleted(Me, New GetFunctionalLevelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like AddDelegation, takes one opaque propsText string whose format the server defines.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddFunctionalLevel", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddFunctionalLevel(ByVal propsText As String) As System.Xml.XmlNode
            ' One-element array for the single parameter.
            Dim results() As Object = Me.Invoke("AddFunctionalLevel", New Object() {propsText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub AddFunctionalLevelAsync(ByVal propsText As String)
            Me.AddFunctionalLevelAsync(propsText, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result reaches AddFunctionalLevelCompleted as the XmlNode in Results.
        ''' </summary>
        Public Overloads Sub AddFunctionalLevelAsync(ByVal propsText As String, ByVal userState As Object)
            If (Me.AddFunctionalLevelOperationCompleted Is Nothing) Then
                Me.AddFunctionalLevelOperationCompleted = AddressOf Me.OnAddFunctionalLevelOperationCompleted
            End If
            Me.InvokeAsync("AddFunctionalLevel", New Object() {propsText}, Me.AddFunctionalLevelOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddFunctionalLevelOperationCompleted(ByVal arg As Object)
            ' Discards the outcome when no handler is attached.
            If (Not (Me.AddFunctionalLevelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddFunctionalLevelCompleted(Me, New AddFunctionalLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' id precedes propsText, and that order is part of the request layout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateFunctionalLevel", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFunctionalLevel(ByVal id As Long, ByVal propsText As String) As System.Xml.XmlNode
            ' Keep the array in parameter order, because the Long and String elements are
            ' serialized by position against the declared parameters.
            Dim results() As Object = Me.Invoke("UpdateFunctionalLevel", New Object() {id, propsText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateFunctionalLevelAsync(ByVal id As Long, ByVal propsText As String)
            Me.UpdateFunctionalLevelAsync(id, propsText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of UpdateFunctionalLevel with the same argument order.
        ''' </summary>
        Public Overloads Sub UpdateFunctionalLevelAsync(ByVal id As Long, ByVal propsText As String, ByVal userState As Object)
            If (Me.UpdateFunctionalLevelOperationCompleted Is Nothing) Then
                Me.UpdateFunctionalLevelOperationCompleted = AddressOf Me.OnUpdateFunctionalLevelOperationCompleted
            End If
            Me.InvokeAsync("UpdateFunctionalLevel", New Object() {id, propsText}, Me.UpdateFunctionalLevelOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFunctionalLevelOperationCompleted(ByVal arg As Object)
            ' No event is raised without a subscriber.
            If (Not (Me.UpdateFunctionalLevelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFunctionalLevelCompleted(Me, New UpdateFunctionalLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the service's response as a String without interpreting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteFunctionalLevel", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteFunctionalLevel(ByVal id As Long) As String
            ' Single Long argument in a one-element array.
            Dim results() As Object = Me.Invoke("DeleteFunctionalLevel", New Object() {id})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteFunctionalLevelAsync(ByVal id As Long)
            Me.DeleteFunctionalLevelAsync(id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts DeleteFunctionalLevel without blocking, and the result comes back through
        ''' DeleteFunctionalLevelCompleted.
        ''' </summary>
        Public Overloads Sub DeleteFunctionalLevelAsync(ByVal id As Long, ByVal userState As Object)
            If (Me.DeleteFunctionalLevelOperationCompleted Is Nothing) Then
                Me.DeleteFunctionalLevelOperationCompleted = AddressOf Me.OnDeleteFunctionalLevelOperationCompleted
            End If
            Me.InvokeAsync("DeleteFunctionalLevel", New Object() {id}, Me.DeleteFunctionalLevelOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFunctionalLevelOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.DeleteFunctionalLevelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteFunctionalLevelCompleted(Me, New DeleteFunctionalLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six parameters: id comes first, followed by the same expression, start, count, sortField
        ''' and sortAsc pattern as GetFunctionalLevels.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRoleFunctionMemberLists", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRoleFunctionMemberLists(ByVal id As Long, ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' For example, GetRoleFunctionMemberLists(7, "", 0, 10, "x", False) sends six child
            ' elements in this order: 7, the empty expression, 0, 10, "x" and False.
            Dim results() As Object = Me.Invoke("GetRoleFunctionMemberLists", New Object() {id, expression, start, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetRoleFunctionMemberListsAsync(ByVal id As Long, ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetRoleFunctionMemberListsAsync(id, expression, start, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same six arguments as the blocking call, plus the user state carried to the event.
        ''' </summary>
        Public Overloads Sub GetRoleFunctionMemberListsAsync(ByVal id As Long, ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetRoleFunctionMemberListsOperationCompleted Is Nothing) Then
                Me.GetRoleFunctionMemberListsOperationCompleted = AddressOf Me.OnGetRoleFunctionMemberListsOperationCompleted
            End If
            ' The array keeps id ahead of the paging arguments, exactly as in the blocking method.
            Me.InvokeAsync("GetRoleFunctionMemberLists", New Object() {id, expression, start, count, sortField, sortAsc}, Me.GetRoleFunctionMemberListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRoleFunctionMemberListsOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when nobody is subscribed.
            If (Not (Me.GetRoleFunctionMemberListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRoleFunctionMemberListsCompleted(Me, New GetRoleFunctionMemberListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uIds is sent as one string element. Nothing here splits or validates it, so how several
        ''' values are combined is up to the caller and the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddMemberToRoleFunction", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddMemberToRoleFunction(ByVal id As Long, ByVal uIds As String) As String
            ' Two-element array in the order id, then uIds.
            Dim results() As Object = Me.Invoke("AddMemberToRoleFunction", New Object() {id, uIds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload for AddMemberToRoleFunction.
        ''' </summary>
        Public Overloads Sub AddMemberToRoleFunctionAsync(ByVal id As Long, ByVal uIds As String)
            ' Forwards to the three-argument overload with a Nothing user state, so the Completed
            ' event cannot tell this call apart from other overlapping ones.
            Me.AddMemberToRoleFunctionAsync(id, uIds, Nothing)
        End Sub
        
    End Class
    
End Namespace
