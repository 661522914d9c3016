' Wraps remote SOAP operations that list or count inbox, outbox, subordinate-task and
' managed-workflow items, each offered as a blocking call and an event-based asynchronous pair. A
' blocking method passes its arguments, in declaration order, to the inherited Invoke. Invoke
' serializes them into one wrapped, literal SOAP request and returns the response values as an
' object array, whose first element is cast to XmlNode or String. An async method first caches a
' callback delegate in a per-operation field, then calls InvokeAsync. When the call ends, the base
' class runs that callback, which wraps the InvokeCompletedEventArgs into an operation-specific
' args object and raises the matching Completed event. Both paths find an operation's
' serialization metadata by the name string they pass, so that string must match the method that
' carries the SOAP attribute.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml

Namespace WSWorkflows
    
    Partial Public Class Workflows
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the GetMyOutboxScriptCus asynchronous call. The base class hands
        ''' it the finished call's arguments as Object, and it forwards results, error, cancellation
        ''' flag and user state to GetMyOutboxScriptCusCompleted subscribers.
        ''' </summary>
        Private Sub OnGetMyOutboxScriptCusOperationCompleted(ByVal arg As Object)
            ' GetMyOutboxScriptCusCompletedEvent is the hidden backing delegate Visual Basic
            ' creates for the event. While no handler is attached it is Nothing, and the outcome
            ' of the call, including any error, is dropped without being raised or thrown.
            If (Not (Me.GetMyOutboxScriptCusCompletedEvent) Is Nothing) Then
                ' The object InvokeAsync schedules for this callback is an
                ' InvokeCompletedEventArgs, so the cast holds for calls started there; invoking
                ' this method with any other object would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed remote call reaches handlers through Error instead of being thrown, so
                ' subscribers must check Error and Cancelled themselves before using the results.
                RaiseEvent GetMyOutboxScriptCusCompleted(Me, New GetMyOutboxScriptCusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first argument is the SOAPAction header, and the namespaces qualify the request and
        ''' response elements. Wrapped puts all parameters inside one element named after the
        ''' operation, using the parameter names as child element names, so renaming a parameter
        ''' here changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyOutboxForProcessScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyOutboxForProcessScript(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Invoke maps the array by position onto metadata built from this method's signature,
            ' so the order must match the parameter list. For example, sId=5, icId=7, offset=0,
            ' length=25 go out as the first, second, fourth and fifth child elements. The string
            ' must equal the method name because Invoke looks the metadata up by it.
            Dim results() As Object = Me.Invoke("GetMyOutboxForProcessScript", New Object() {sId, icId, expression, offset, length, sortField, sortAsc})
            ' Element 0 is the single deserialized return value. A SOAP fault surfaces as an
            ' exception from Invoke before this line runs.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as user state, so the completion args carry Nothing in
        ''' UserState, and concurrent GetMyOutboxForProcessScript calls cannot be told apart by it.
        ''' </summary>
        Public Overloads Sub GetMyOutboxForProcessScriptAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetMyOutboxForProcessScriptAsync(sId, icId, expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the XmlNode arrives later through GetMyOutboxForProcessScriptCompleted,
        ''' which must have a handler attached by the time the call finishes or the result is
        ''' discarded.
        ''' </summary>
        Public Overloads Sub GetMyOutboxForProcessScriptAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' The delegate is created on the first async call and reused afterwards, so every
            ' async call of this operation on this instance shares one callback.
            If (Me.GetMyOutboxForProcessScriptOperationCompleted Is Nothing) Then
                Me.GetMyOutboxForProcessScriptOperationCompleted = AddressOf Me.OnGetMyOutboxForProcessScriptOperationCompleted
            End If
            ' Sends the same argument array as the blocking call. InvokeAsync also resolves the
            ' operation by name, so this string must stay identical to the one in
            ' GetMyOutboxForProcessScript. userState is passed through untouched to the completion
            ' args.
            Me.InvokeAsync("GetMyOutboxForProcessScript", New Object() {sId, icId, expression, offset, length, sortField, sortAsc}, Me.GetMyOutboxForProcessScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync records the synchronization context current when the call starts and posts
        ''' this callback through it, so in a UI application the Completed handlers run on the UI
        ''' thread.
        ''' </summary>
        Private Sub OnGetMyOutboxForProcessScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMyOutboxForProcessScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each finished call gets its own args instance, so handlers of overlapping calls
                ' do not share result objects.
                RaiseEvent GetMyOutboxForProcessScriptCompleted(Me, New GetMyOutboxForProcessScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation declares no parameters, so the wrapped request element has no children,
        ''' and its response is declared as a string rather than a number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetOutboxCount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutboxCount() As String
            ' New Object(-1) {} has an upper bound of -1, which makes an array with zero elements,
            ' matching the zero parameters of this method.
            Dim results() As Object = Me.Invoke("GetOutboxCount", New Object(-1) {})
            ' The count is returned as text, so callers must convert it themselves, for example
            ' with Integer.Parse; a non-numeric reply would make that conversion throw.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless overload; it delegates with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetOutboxCountAsync()
            Me.GetOutboxCountAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached GetOutboxCountOperationCompleted delegate is shared by every async
        ''' outbox-count call on this instance.
        ''' </summary>
        Public Overloads Sub GetOutboxCountAsync(ByVal userState As Object)
            If (Me.GetOutboxCountOperationCompleted Is Nothing) Then
                Me.GetOutboxCountOperationCompleted = AddressOf Me.OnGetOutboxCountOperationCompleted
            End If
            ' An empty argument array is passed here too, and the user state is returned unchanged
            ' in GetOutboxCountCompletedEventArgs so a caller can match a reply to its request.
            Me.InvokeAsync("GetOutboxCount", New Object(-1) {}, Me.GetOutboxCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetOutboxCountCompleted only when a handler is attached; the string result
        ''' travels inside the args object.
        ''' </summary>
        Private Sub OnGetOutboxCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOutboxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOutboxCountCompleted(Me, New GetOutboxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the process-scoped operations, this one has no sId/icId pair: only the filter
        ''' expression plus the offset, length, sortField and sortAsc values, which become its five
        ''' child elements in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSubOrdinatePartTasks", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSubOrdinatePartTasks(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' A call such as GetSubOrdinatePartTasks(expr, 40, 20, "Name", False) builds the array
            ' {expr, 40, 20, "Name", False}. The values are sent as given; no range checks are
            ' made on the client side.
            Dim results() As Object = Me.Invoke("GetSubOrdinatePartTasks", New Object() {expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Omits user state and forwards all five query arguments unchanged to the overload below.
        ''' </summary>
        Public Overloads Sub GetSubOrdinatePartTasksAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetSubOrdinatePartTasksAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking counterpart of GetSubOrdinatePartTasks; its result is delivered through
        ''' GetSubOrdinatePartTasksCompleted.
        ''' </summary>
        Public Overloads Sub GetSubOrdinatePartTasksAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetSubOrdinatePartTasksOperationCompleted Is Nothing) Then
                Me.GetSubOrdinatePartTasksOperationCompleted = AddressOf Me.OnGetSubOrdinatePartTasksOperationCompleted
            End If
            ' The argument array must keep the same order as in the blocking method, because both
            ' calls use the same serialization metadata.
            Me.InvokeAsync("GetSubOrdinatePartTasks", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetSubOrdinatePartTasksOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished call's results, error, cancellation flag and user state into
        ''' GetSubOrdinatePartTasksCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetSubOrdinatePartTasksOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSubOrdinatePartTasksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSubOrdinatePartTasksCompleted(Me, New GetSubOrdinatePartTasksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter shape and attribute settings as GetSubOrdinatePartTasks, but it targets
        ''' the GetSubOrdinateInitTasks SOAPAction and element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSubOrdinateInitTasks", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSubOrdinateInitTasks(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Invoke blocks the calling thread until the response arrives or the request fails.
            Dim results() As Object = Me.Invoke("GetSubOrdinateInitTasks", New Object() {expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards to the user-state overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetSubOrdinateInitTasksAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetSubOrdinateInitTasksAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnGetSubOrdinateInitTasksOperationCompleted, then starts the request
        ''' without waiting for it.
        ''' </summary>
        Public Overloads Sub GetSubOrdinateInitTasksAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetSubOrdinateInitTasksOperationCompleted Is Nothing) Then
                Me.GetSubOrdinateInitTasksOperationCompleted = AddressOf Me.OnGetSubOrdinateInitTasksOperationCompleted
            End If
            ' The five query values are sent in declaration order; the callback delegate cached
            ' above is what InvokeAsync schedules when the call ends.
            Me.InvokeAsync("GetSubOrdinateInitTasks", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetSubOrdinateInitTasksOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Does nothing when GetSubOrdinateInitTasksCompleted has no subscribers.
        ''' </summary>
        Private Sub OnGetSubOrdinateInitTasksOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSubOrdinateInitTasksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSubOrdinateInitTasksCompleted(Me, New GetSubOrdinateInitTasksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The managed-workflow listing takes the same expression, paging and sorting inputs as the
        ''' subordinate-task operations and returns an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetManagedWorkflows", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetManagedWorkflows(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The operation name string and the argument order both have to line up with this
            ' method's signature for Invoke to serialize the request correctly.
            Dim results() As Object = Me.Invoke("GetManagedWorkflows", New Object() {expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' User-state-free overload for GetManagedWorkflowsAsync.
        ''' </summary>
        Public Overloads Sub GetManagedWorkflowsAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetManagedWorkflowsAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results reach callers only through GetManagedWorkflowsCompleted, so a handler must be
        ''' attached before the call completes.
        ''' </summary>
        Public Overloads Sub GetManagedWorkflowsAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetManagedWorkflowsOperationCompleted Is Nothing) Then
                Me.GetManagedWorkflowsOperationCompleted = AddressOf Me.OnGetManagedWorkflowsOperationCompleted
            End If
            ' Sends the same five values as the blocking GetManagedWorkflows.
            Me.InvokeAsync("GetManagedWorkflows", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetManagedWorkflowsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Re-raises the finished call as GetManagedWorkflowsCompleted on the context captured by
        ''' InvokeAsync.
        ''' </summary>
        Private Sub OnGetManagedWorkflowsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetManagedWorkflowsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetManagedWorkflowsCompleted(Me, New GetManagedWorkflowsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation returning an XmlNode; its wrapped request element has no
        ''' children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetManagedWorkflowFolders", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetManagedWorkflowFolders() As System.Xml.XmlNode
            ' Uses a zero-length argument array, the same pattern as GetOutboxCount and
            ' GetInboxCount.
            Dim results() As Object = Me.Invoke("GetManagedWorkflowFolders", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Delegates to the user-state overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetManagedWorkflowFoldersAsync()
            Me.GetManagedWorkflowFoldersAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the folder-listing callback on first use; later calls reuse that delegate.
        ''' </summary>
        Public Overloads Sub GetManagedWorkflowFoldersAsync(ByVal userState As Object)
            If (Me.GetManagedWorkflowFoldersOperationCompleted Is Nothing) Then
                Me.GetManagedWorkflowFoldersOperationCompleted = AddressOf Me.OnGetManagedWorkflowFoldersOperationCompleted
            End If
            ' Starts the request and returns immediately; nothing is sent back to the caller here.
            Me.InvokeAsync("GetManagedWorkflowFolders", New Object(-1) {}, Me.GetManagedWorkflowFoldersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the folder XmlNode result, or the error, to GetManagedWorkflowFoldersCompleted
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetManagedWorkflowFoldersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetManagedWorkflowFoldersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetManagedWorkflowFoldersCompleted(Me, New GetManagedWorkflowFoldersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetInbox has no filter expression: only offset, length, sortField and sortAsc, in that
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInbox", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInbox(ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' GetInbox(20, 10, "Date", True) sends the array {20, 10, "Date", True}; the order of
            ' the values must follow the method's parameter order.
            Dim results() As Object = Me.Invoke("GetInbox", New Object() {offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Overload without user state; it delegates to the five-argument form.
        ''' </summary>
        Public Overloads Sub GetInboxAsync(ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetInboxAsync(offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetInbox; the XmlNode result arrives through GetInboxCompleted.
        ''' </summary>
        Public Overloads Sub GetInboxAsync(ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetInboxOperationCompleted Is Nothing) Then
                Me.GetInboxOperationCompleted = AddressOf Me.OnGetInboxOperationCompleted
            End If
            ' The same four values are sent as in the blocking call, followed by the caller's user
            ' state.
            Me.InvokeAsync("GetInbox", New Object() {offset, length, sortField, sortAsc}, Me.GetInboxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetInboxCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnGetInboxOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxCompleted(Me, New GetInboxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only a filter expression and, like the other count operations, returns the count
        ''' as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxUnreadCount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxUnreadCount(ByVal expression As String) As String
            ' A one-element array carries the expression as the single child of the wrapped
            ' request.
            Dim results() As Object = Me.Invoke("GetInboxUnreadCount", New Object() {expression})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the unread-count request with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetInboxUnreadCountAsync(ByVal expression As String)
            Me.GetInboxUnreadCountAsync(expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate and starts GetInboxUnreadCount with the given expression.
        ''' </summary>
        Public Overloads Sub GetInboxUnreadCountAsync(ByVal expression As String, ByVal userState As Object)
            If (Me.GetInboxUnreadCountOperationCompleted Is Nothing) Then
                Me.GetInboxUnreadCountOperationCompleted = AddressOf Me.OnGetInboxUnreadCountOperationCompleted
            End If
            ' The single-element array must match the one used by the blocking
            ' GetInboxUnreadCount.
            Me.InvokeAsync("GetInboxUnreadCount", New Object() {expression}, Me.GetInboxUnreadCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the string result to GetInboxUnreadCountCompleted handlers; converting it to a
        ''' number is left to them.
        ''' </summary>
        Private Sub OnGetInboxUnreadCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxUnreadCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxUnreadCountCompleted(Me, New GetInboxUnreadCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This count is scoped by the sId and icId values plus an expression; the three values
        ''' become the request's children in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxUnreadForProcessCount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxUnreadForProcessCount(ByVal sId As Long, ByVal icId As Long, ByVal expression As String) As String
            ' For example, sId=3, icId=9 and expression e send {3L, 9L, e}; the Long values are
            ' serialized with the schema type of Long.
            Dim results() As Object = Me.Invoke("GetInboxUnreadForProcessCount", New Object() {sId, icId, expression})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all three scoping values with no user state.
        ''' </summary>
        Public Overloads Sub GetInboxUnreadForProcessCountAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String)
            Me.GetInboxUnreadForProcessCountAsync(sId, icId, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking counterpart of GetInboxUnreadForProcessCount; the result arrives as a
        ''' string in GetInboxUnreadForProcessCountCompleted.
        ''' </summary>
        Public Overloads Sub GetInboxUnreadForProcessCountAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal userState As Object)
            If (Me.GetInboxUnreadForProcessCountOperationCompleted Is Nothing) Then
                Me.GetInboxUnreadForProcessCountOperationCompleted = AddressOf Me.OnGetInboxUnreadForProcessCountOperationCompleted
            End If
            ' The argument order here must mirror the blocking method, because both calls resolve
            ' the same operation metadata by name.
            Me.InvokeAsync("GetInboxUnreadForProcessCount", New Object() {sId, icId, expression}, Me.GetInboxUnreadForProcessCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The string count, or the failure, reaches subscribers wrapped in
        ''' GetInboxUnreadForProcessCountCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetInboxUnreadForProcessCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxUnreadForProcessCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxUnreadForProcessCountCompleted(Me, New GetInboxUnreadForProcessCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Expression-filtered inbox listing with paging and sorting; it returns an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxScript(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Any server fault is raised here as an exception from Invoke instead of yielding a
            ' result array.
            Dim results() As Object = Me.Invoke("GetInboxScript", New Object() {expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Delegates to the user-state overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetInboxScriptAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetInboxScriptAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the GetInboxScript callback and starts the request on a background path.
        ''' </summary>
        Public Overloads Sub GetInboxScriptAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetInboxScriptOperationCompleted Is Nothing) Then
                Me.GetInboxScriptOperationCompleted = AddressOf Me.OnGetInboxScriptOperationCompleted
            End If
            ' The five values go out in the same order as in the blocking call.
            Me.InvokeAsync("GetInboxScript", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetInboxScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds GetInboxScriptCompletedEventArgs from the finished call and raises
        ''' GetInboxScriptCompleted.
        ''' </summary>
        Private Sub OnGetInboxScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxScriptCompleted(Me, New GetInboxScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter list as GetInboxScript; only the SOAPAction and the wrapper element name
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxScriptCus", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxScriptCus(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Sends the operation name GetInboxScriptCus, which Invoke uses to find this method's
            ' serialization settings.
            Dim results() As Object = Me.Invoke("GetInboxScriptCus", New Object() {expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Overload without user state for GetInboxScriptCusAsync.
        ''' </summary>
        Public Overloads Sub GetInboxScriptCusAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetInboxScriptCusAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is filled once and shared by later async GetInboxScriptCus calls on
        ''' this instance.
        ''' </summary>
        Public Overloads Sub GetInboxScriptCusAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetInboxScriptCusOperationCompleted Is Nothing) Then
                Me.GetInboxScriptCusOperationCompleted = AddressOf Me.OnGetInboxScriptCusOperationCompleted
            End If
            ' Mirrors the blocking call's argument order exactly.
            Me.InvokeAsync("GetInboxScriptCus", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetInboxScriptCusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises GetInboxScriptCusCompleted when a subscriber exists; otherwise the result is
        ''' discarded.
        ''' </summary>
        Private Sub OnGetInboxScriptCusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxScriptCusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxScriptCusCompleted(Me, New GetInboxScriptCusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Process-scoped inbox listing: the sId and icId values precede the expression, paging and
        ''' sorting arguments, seven values in all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxForProcessScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxForProcessScript(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' All seven arguments are passed positionally, so inserting or reordering a parameter
            ' also requires changing this array.
            Dim results() As Object = Me.Invoke("GetInboxForProcessScript", New Object() {sId, icId, expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards all seven arguments with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetInboxForProcessScriptAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetInboxForProcessScriptAsync(sId, icId, expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetInboxForProcessScript; the XmlNode arrives through
        ''' GetInboxForProcessScriptCompleted.
        ''' </summary>
        Public Overloads Sub GetInboxForProcessScriptAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetInboxForProcessScriptOperationCompleted Is Nothing) Then
                Me.GetInboxForProcessScriptOperationCompleted = AddressOf Me.OnGetInboxForProcessScriptOperationCompleted
            End If
            ' The seven-element array must stay in step with the blocking method's array above.
            Me.InvokeAsync("GetInboxForProcessScript", New Object() {sId, icId, expression, offset, length, sortField, sortAsc}, Me.GetInboxForProcessScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completed call for GetInboxForProcessScriptCompleted handlers.
        ''' </summary>
        Private Sub OnGetInboxForProcessScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxForProcessScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxForProcessScriptCompleted(Me, New GetInboxForProcessScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same seven-parameter shape as GetInboxForProcessScript, sent under the
        ''' GetInboxForIncoming SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxForIncoming", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxForIncoming(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Returns element 0 of the response cast to XmlNode once Invoke finishes.
            Dim results() As Object = Me.Invoke("GetInboxForIncoming", New Object() {sId, icId, expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts GetInboxForIncoming without user state.
        ''' </summary>
        Public Overloads Sub GetInboxForIncomingAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetInboxForIncomingAsync(sId, icId, expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the callback for incoming-inbox calls and passes the caller's user state through.
        ''' </summary>
        Public Overloads Sub GetInboxForIncomingAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetInboxForIncomingOperationCompleted Is Nothing) Then
                Me.GetInboxForIncomingOperationCompleted = AddressOf Me.OnGetInboxForIncomingOperationCompleted
            End If
            ' The argument order matches the blocking GetInboxForIncoming.
            Me.InvokeAsync("GetInboxForIncoming", New Object() {sId, icId, expression, offset, length, sortField, sortAsc}, Me.GetInboxForIncomingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetInboxForIncomingCompleted with results, error, cancellation flag and user
        ''' state.
        ''' </summary>
        Private Sub OnGetInboxForIncomingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxForIncomingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxForIncomingCompleted(Me, New GetInboxForIncomingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same seven-parameter shape again, under the GetInboxForCirculation SOAPAction and
        ''' element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxForCirculation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxForCirculation(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' For example, sId=1, icId=2, expression e, offset=0, length=50, sortField f and
            ' sortAsc=False go out as {1L, 2L, e, 0, 50, f, False}.
            Dim results() As Object = Me.Invoke("GetInboxForCirculation", New Object() {sId, icId, expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Delegates to the user-state overload with Nothing.
        ''' </summary>
        Public Overloads Sub GetInboxForCirculationAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetInboxForCirculationAsync(sId, icId, expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetInboxForCirculation; it returns before any response arrives.
        ''' </summary>
        Public Overloads Sub GetInboxForCirculationAsync(ByVal sId As Long, ByVal icId As Long, ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetInboxForCirculationOperationCompleted Is Nothing) Then
                Me.GetInboxForCirculationOperationCompleted = AddressOf Me.OnGetInboxForCirculationOperationCompleted
            End If
            ' The array must keep the blocking method's order, since InvokeAsync reuses its
            ' metadata by name.
            Me.InvokeAsync("GetInboxForCirculation", New Object() {sId, icId, expression, offset, length, sortField, sortAsc}, Me.GetInboxForCirculationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the circulation-inbox result to GetInboxForCirculationCompleted subscribers, if
        ''' any are attached.
        ''' </summary>
        Private Sub OnGetInboxForCirculationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxForCirculationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxForCirculationCompleted(Me, New GetInboxForCirculationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless inbox count; like GetOutboxCount, it returns the count as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInboxCount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount() As String
            ' The zero-length array matches the empty parameter list of this method.
            Dim results() As Object = Me.Invoke("GetInboxCount", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetInboxCount with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetInboxCountAsync()
            Me.GetInboxCountAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnGetInboxCountOperationCompleted on first use, then starts the request.
        ''' </summary>
        Public Overloads Sub GetInboxCountAsync(ByVal userState As Object)
            If (Me.GetInboxCountOperationCompleted Is Nothing) Then
                Me.GetInboxCountOperationCompleted = AddressOf Me.OnGetInboxCountOperationCompleted
            End If
            ' No arguments are sent; userState is carried back unchanged in
            ' GetInboxCountCompletedEventArgs.
            Me.InvokeAsync("GetInboxCount", New Object(-1) {}, Me.GetInboxCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Final completion callback in this part of the class; it follows the same check, cast and
        ''' raise sequence as the other callbacks.
        ''' </summary>
        Private Sub OnGetInboxCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the string count and must check Error before using it.
                RaiseEvent GetInboxCountCompleted(Me, New GetInboxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
