' Client calls for outbox queries against a SOAP workflow service, each offered as a blocking
' function and as a pair of asynchronous overloads. The blocking form sends the arguments through
' the base protocol's Invoke and casts the first returned value to an XmlNode. The asynchronous
' forms lazily cache a completion delegate and start the call with InvokeAsync. When the call
' ends, a private handler wraps the outcome in a typed event-args object and raises the matching
' Completed event. The four queries differ only in whether a leading expression string is sent.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWorkflows
    
    Partial Public Class Workflows
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event UpdateOutslipCompleted As UpdateOutslipCompletedEventHandler
        
        '''<remarks/>
        Public Event RemoveOutslipCompleted As RemoveOutslipCompletedEventHandler
        
        '''<remarks/>
        Public Event RecallOutslipCompleted As RecallOutslipCompletedEventHandler
        
        '''<remarks/>
        Public Event GetWFSummaryReportCompleted As GetWFSummaryReportCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustLibraryIdCompleted As GetCustLibraryIdCompletedEventHandler
        
        '''<remarks/>
        Public Event ExportWFTemplateCompleted As ExportWFTemplateCompletedEventHandler
        
        '''<remarks/>
        Public Event ImportWFTemplateCompleted As ImportWFTemplateCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateWorkflowTaskRecipientCompleted As UpdateWorkflowTaskRecipientCompletedEventHandler
        
        '''<remarks/>
        Public Event DelegateWorkflowTaskRecipientCompleted As DelegateWorkflowTaskRecipientCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnBackWorkflowTaskRecipientCompleted As ReturnBackWorkflowTaskRecipientCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateWorkflowTaskRecipientMultiCompleted As UpdateWorkflowTaskRecipientMultiCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTableSchemaCompleted As GetTableSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event GetManageActiveTaskCompleted As GetManageActiveTaskCompletedEventHandler
        
        '''<remarks/>
        Public Event GetShareGuestLinkCompleted As GetShareGuestLinkCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyOutboxPrepare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyOutboxPrepare(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Invoke finds this method by name and serializes the array positionally against its
            ' parameters and SOAP attribute, so the name string and the argument order must match
            ' the signature exactly.
            Dim results() As Object = Me.Invoke("GetMyOutboxPrepare", New Object() {start, count, sortBy, sortAsc})
            ' The response is returned as a single XmlNode at index 0; a service fault arrives as
            ' an exception from Invoke, so this cast only runs on success.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMyOutboxPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean)
            ' Forwards Nothing as the user state; completion handlers then receive Nothing in
            ' UserState and cannot tell this call apart from another stateless call.
            Me.GetMyOutboxPrepareAsync(start, count, sortBy, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMyOutboxPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' The callback delegate is created once and reused for every later asynchronous call
            ' on this proxy instance.
            If (Me.GetMyOutboxPrepareOperationCompleted Is Nothing) Then
                Me.GetMyOutboxPrepareOperationCompleted = AddressOf Me.OnGetMyOutboxPrepareOperationCompleted
            End If
            ' Returns at once; the base class runs the request in the background and posts the
            ' callback with InvokeCompletedEventArgs. The user state keys the pending call, so
            ' overlapping calls need distinct state objects, and the same object can be passed to
            ' CancelAsync.
            Me.InvokeAsync("GetMyOutboxPrepare", New Object() {start, count, sortBy, sortAsc}, Me.GetMyOutboxPrepareOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs as Object and converts it to the
        ''' operation's own event-args type.
        ''' </summary>
        Private Sub OnGetMyOutboxPrepareOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing delegate, so the conversion and the event are skipped when
            ' nothing is subscribed.
            If (Not (Me.GetMyOutboxPrepareCompletedEvent) Is Nothing) Then
                ' The cast cannot fail because InvokeAsync always hands this callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged, so a failed or
                ' cancelled call still raises the event; subscribers must check Error and
                ' Cancelled before reading the result.
                RaiseEvent GetMyOutboxPrepareCompleted(Me, New GetMyOutboxPrepareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyOutbox", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyOutbox(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Sends the same four arguments as the prepare call but names a different service
            ' operation, so the two cannot share one request.
            Dim results() As Object = Me.Invoke("GetMyOutbox", New Object() {start, count, sortBy, sortAsc})
            ' Only the first element of the results array is used; an empty response node comes
            ' back as Nothing rather than raising an error.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMyOutboxAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean)
            ' Convenience overload: same request, Nothing as the state object.
            Me.GetMyOutboxAsync(start, count, sortBy, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMyOutboxAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Keeps its own cached delegate, separate from the other operations, so each query
            ' raises only its own event.
            If (Me.GetMyOutboxOperationCompleted Is Nothing) Then
                Me.GetMyOutboxOperationCompleted = AddressOf Me.OnGetMyOutboxOperationCompleted
            End If
            ' The argument array mirrors the synchronous GetMyOutbox call; change both together if
            ' the signature changes.
            Me.InvokeAsync("GetMyOutbox", New Object() {start, count, sortBy, sortAsc}, Me.GetMyOutboxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a GetMyOutbox asynchronous call finishes, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnGetMyOutboxOperationCompleted(ByVal arg As Object)
            ' With no handlers attached, the completed response is dropped without an error.
            If (Not (Me.GetMyOutboxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this proxy, so one handler can serve several proxies by checking the
                ' sender.
                RaiseEvent GetMyOutboxCompleted(Me, New GetMyOutboxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyOutboxScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyOutboxScript(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The expression string is sent first, followed by the paging and sorting values in
            ' the same order as the plain query; swapping positions would serialize values under
            ' the wrong parameter names.
            Dim results() As Object = Me.Invoke("GetMyOutboxScript", New Object() {expression, start, count, sortBy, sortAsc})
            ' The returned node is passed to the caller as is, without parsing or validation.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMyOutboxScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean)
            ' Passes Nothing for userState, the same as the other single-state overloads.
            Me.GetMyOutboxScriptAsync(expression, start, count, sortBy, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMyOutboxScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Initialised on the first asynchronous call, so the first call pays the small
            ' delegate allocation and later calls do not.
            If (Me.GetMyOutboxScriptOperationCompleted Is Nothing) Then
                Me.GetMyOutboxScriptOperationCompleted = AddressOf Me.OnGetMyOutboxScriptOperationCompleted
            End If
            ' Five arguments are sent; the count and order must match the synchronous
            ' GetMyOutboxScript.
            Me.InvokeAsync("GetMyOutboxScript", New Object() {expression, start, count, sortBy, sortAsc}, Me.GetMyOutboxScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same completion pattern as the other operations, tied to the script query's event.
        ''' </summary>
        Private Sub OnGetMyOutboxScriptOperationCompleted(ByVal arg As Object)
            ' Reads the compiler-generated backing field for the event; it is Nothing whenever
            ' every handler has been removed.
            If (Not (Me.GetMyOutboxScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A subscriber sees an exception from the request in Error instead of having it
                ' thrown on its thread.
                RaiseEvent GetMyOutboxScriptCompleted(Me, New GetMyOutboxScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyOutboxScriptCus", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyOutboxScriptCus(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Targets a separate service operation from GetMyOutboxScript even though it takes
            ' identical parameters, so results can differ for the same arguments.
            Dim results() As Object = Me.Invoke("GetMyOutboxScriptCus", New Object() {expression, start, count, sortBy, sortAsc})
            ' Same single-node cast as the other queries.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMyOutboxScriptCusAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean)
            ' Delegates to the full overload with Nothing as the state object.
            Me.GetMyOutboxScriptCusAsync(expression, start, count, sortBy, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMyOutboxScriptCusAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' The cached delegate follows the same lazy pattern as the other operations.
            If (Me.GetMyOutboxScriptCusOperationCompleted Is Nothing) Then
                Me.GetMyOutboxScriptCusOperationCompleted = AddressOf Me.OnGetMyOutboxScriptCusOperationCompleted
            End If
            ' Passes the cached delegate and the caller's state; the outcome reaches subscribers
            ' only through that delegate's handler.
            Me.InvokeAsync("GetMyOutboxScriptCus", New Object() {expression, start, count, sortBy, sortAsc}, Me.GetMyOutboxScriptCusOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
