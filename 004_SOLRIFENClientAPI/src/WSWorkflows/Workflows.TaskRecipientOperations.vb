' Wraps a set of remote workflow operations as SOAP calls on one client instance, most of them
' offered in a blocking form and an event-based asynchronous form. The blocking function hands its
' arguments to the base class Invoke. Invoke sends them as a wrapped, literal SOAP request and
' returns the response values as an Object array whose first element is the operation's result.
' Each asynchronous pair routes through one overload that caches a per-operation callback delegate
' on first use, then calls InvokeAsync with that callback and the caller's userState. When a call
' finishes, the matching private On...OperationCompleted handler unpacks the base class's
' completion arguments and raises the public Completed event, but only when a handler is attached.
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
        ''' Runs when the base class finishes an asynchronous ConvertEFormToExcel call. Its arg is
        ''' the completion object the base class hands to whatever callback was passed to
        ''' InvokeAsync.
        ''' </summary>
        Private Sub OnConvertEFormToExcelOperationCompleted(ByVal arg As Object)
            ' Declaring a VB event named ConvertEFormToExcelCompleted creates a hidden delegate
            ' field with the Event suffix. Testing that field for Nothing skips building event
            ' arguments when no handler is attached, so a finished call with no listener is
            ' dropped, along with any error it carried.
            If (Not (Me.ConvertEFormToExcelCompletedEvent) Is Nothing) Then
                ' The cast throws InvalidCastException if arg is of any other type. Callbacks
                ' registered through InvokeAsync receive this type, so the cast holds as long as
                ' this method is only used as such a callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A handler must
                ' therefore check Error and Cancelled itself, and it can match this completion to
                ' its request by comparing UserState.
                RaiseEvent ConvertEFormToExcelCompleted(Me, New ConvertEFormToExcelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction header and the request and response namespaces. With
        ''' Wrapped style, the parameters become child elements of one element named for the
        ''' operation. Literal use writes them by schema, without SOAP encoding annotations.
        ''' Changing any value here changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AttachDocumentToInstance", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AttachDocumentToInstance(ByVal sIds As String, ByVal wiId As Long, ByVal witrId As Long) As System.Xml.XmlNode
            ' Invoke looks up this method's serialization metadata by the name string, so the
            ' string must match the method name exactly. The array order must match the parameter
            ' list, here {sIds, wiId, witrId}. The call blocks until the response arrives, and a
            ' SOAP fault comes back as an exception thrown from here.
            Dim results() As Object = Me.Invoke("AttachDocumentToInstance", New Object() {sIds, wiId, witrId})
            ' Element zero of the response array holds the return value. If the response carried
            ' no return element, the cast turns Nothing into Nothing instead of failing, so
            ' callers should test for Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. The base class rejects a second pending
        ''' asynchronous call that has the same userState, so two overlapping calls made through
        ''' this overload on one instance conflict; use the overload that takes userState to run
        ''' several at once.
        ''' </summary>
        Public Overloads Sub AttachDocumentToInstanceAsync(ByVal sIds As String, ByVal wiId As Long, ByVal witrId As Long)
            Me.AttachDocumentToInstanceAsync(sIds, wiId, witrId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. The result is delivered through
        ''' AttachDocumentToInstanceCompleted, posted to the synchronization context that was
        ''' current when InvokeAsync ran, such as the UI thread of a forms application.
        ''' </summary>
        Public Overloads Sub AttachDocumentToInstanceAsync(ByVal sIds As String, ByVal wiId As Long, ByVal witrId As Long, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field, so each later
            ' call reuses the same delegate instead of allocating a new one.
            If (Me.AttachDocumentToInstanceOperationCompleted Is Nothing) Then
                Me.AttachDocumentToInstanceOperationCompleted = AddressOf Me.OnAttachDocumentToInstanceOperationCompleted
            End If
            ' The name string and argument order follow the same rules as the blocking Invoke. The
            ' userState object travels with the call and comes back unchanged in the completion
            ' arguments.
            Me.InvokeAsync("AttachDocumentToInstance", New Object() {sIds, wiId, witrId}, Me.AttachDocumentToInstanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnAttachDocumentToInstanceOperationCompleted(ByVal arg As Object)
            ' When no handler is subscribed to AttachDocumentToInstanceCompleted, the finished
            ' call is ignored here.
            If (Not (Me.AttachDocumentToInstanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments wrap the raw Results array; the return value sits at index
                ' zero, as in the blocking form.
                RaiseEvent AttachDocumentToInstanceCompleted(Me, New AttachDocumentToInstanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding settings as the other operations; only the SOAPAction and the wrapper
        ''' element name differ, and both come from the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateOutslip", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOutslip(ByVal wiosId As Long, ByVal flag As Integer) As System.Xml.XmlNode
            ' For example, wiosId 12 and flag 1 produce the argument array {12L, 1}: a boxed Long
            ' and a boxed Integer, written by the serializer as long and int elements in that
            ' order.
            Dim results() As Object = Me.Invoke("UpdateOutslip", New Object() {wiosId, flag})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Delegates to the three-argument overload with Nothing as userState, so the same rule
        ''' about overlapping calls applies.
        ''' </summary>
        Public Overloads Sub UpdateOutslipAsync(ByVal wiosId As Long, ByVal flag As Integer)
            Me.UpdateOutslipAsync(wiosId, flag, Nothing)
        End Sub
        
        Public Overloads Sub UpdateOutslipAsync(ByVal wiosId As Long, ByVal flag As Integer, ByVal userState As Object)
            ' The cached delegate is tied to this instance, so completions of UpdateOutslip calls
            ' always come back through OnUpdateOutslipOperationCompleted on the same object.
            If (Me.UpdateOutslipOperationCompleted Is Nothing) Then
                Me.UpdateOutslipOperationCompleted = AddressOf Me.OnUpdateOutslipOperationCompleted
            End If
            ' Returns at once. Any network or SOAP error is not thrown here; it is reported later
            ' through the Error property of the completion arguments.
            Me.InvokeAsync("UpdateOutslip", New Object() {wiosId, flag}, Me.UpdateOutslipOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOutslipOperationCompleted(ByVal arg As Object)
            ' Skips the event when nobody is subscribed, which also hides any error from that
            ' call.
            If (Not (Me.UpdateOutslipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive this client as the sender, so one handler can serve several
                ' client instances and tell them apart.
                RaiseEvent UpdateOutslipCompleted(Me, New UpdateOutslipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveOutslip", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveOutslip(ByVal wiosId As Long) As String
            ' The single Long identifier is boxed into a one-element array; the name string must
            ' stay in step with the method name.
            Dim results() As Object = Me.Invoke("RemoveOutslip", New Object() {wiosId})
            ' The result is cast to String, and a missing return element gives Nothing rather than
            ' an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RemoveOutslipAsync(ByVal wiosId As Long)
            ' Uses Nothing as userState; callers starting several removals at once need the
            ' overload that takes userState.
            Me.RemoveOutslipAsync(wiosId, Nothing)
        End Sub
        
        Public Overloads Sub RemoveOutslipAsync(ByVal wiosId As Long, ByVal userState As Object)
            ' The delegate is created once per client instance and reused by each later
            ' RemoveOutslipAsync call.
            If (Me.RemoveOutslipOperationCompleted Is Nothing) Then
                Me.RemoveOutslipOperationCompleted = AddressOf Me.OnRemoveOutslipOperationCompleted
            End If
            ' The call is queued without blocking, and completion is reported through the cached
            ' callback.
            Me.InvokeAsync("RemoveOutslip", New Object() {wiosId}, Me.RemoveOutslipOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveOutslipOperationCompleted(ByVal arg As Object)
            ' Checks the hidden delegate field behind RemoveOutslipCompleted before doing any
            ' work.
            If (Not (Me.RemoveOutslipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through untouched for the subscriber to
                ' inspect.
                RaiseEvent RemoveOutslipCompleted(Me, New RemoveOutslipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RecallOutslip", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecallOutslip(ByVal wiosId As Long) As String
            ' Apart from the operation name, this request has the same shape as RemoveOutslip: one
            ' Long in a one-element array. Passing the wrong name string would send the other
            ' operation with identical arguments.
            Dim results() As Object = Me.Invoke("RecallOutslip", New Object() {wiosId})
            ' The string result is returned as is; this proxy does not interpret it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RecallOutslipAsync(ByVal wiosId As Long)
            Me.RecallOutslipAsync(wiosId, Nothing)
        End Sub
        
        Public Overloads Sub RecallOutslipAsync(ByVal wiosId As Long, ByVal userState As Object)
            ' The delegate is cached on first use, as in the other asynchronous methods.
            If (Me.RecallOutslipOperationCompleted Is Nothing) Then
                Me.RecallOutslipOperationCompleted = AddressOf Me.OnRecallOutslipOperationCompleted
            End If
            ' Returns before the service replies; the result is read later from the
            ' RecallOutslipCompleted event arguments.
            Me.InvokeAsync("RecallOutslip", New Object() {wiosId}, Me.RecallOutslipOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecallOutslipOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the completion is discarded.
            If (Not (Me.RecallOutslipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecallOutslipCompleted(Me, New RecallOutslipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetWFSummaryReport", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWFSummaryReport() As System.Xml.XmlNode
            ' New Object(-1) {} declares an array whose upper bound is -1, so it has zero elements
            ' and the request wrapper element carries no children.
            Dim results() As Object = Me.Invoke("GetWFSummaryReport", New Object(-1) {})
            ' The report comes back as an XmlNode, or Nothing when the response has no return
            ' element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetWFSummaryReportAsync()
            ' With no arguments other than userState, the parameterless overload simply forwards
            ' Nothing.
            Me.GetWFSummaryReportAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetWFSummaryReportAsync(ByVal userState As Object)
            If (Me.GetWFSummaryReportOperationCompleted Is Nothing) Then
                Me.GetWFSummaryReportOperationCompleted = AddressOf Me.OnGetWFSummaryReportOperationCompleted
            End If
            ' Sends the same empty argument array as the blocking form, so the asynchronous
            ' request matches it on the wire.
            Me.InvokeAsync("GetWFSummaryReport", New Object(-1) {}, Me.GetWFSummaryReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWFSummaryReportOperationCompleted(ByVal arg As Object)
            ' Skips raising GetWFSummaryReportCompleted when no handler is attached.
            If (Not (Me.GetWFSummaryReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWFSummaryReportCompleted(Me, New GetWFSummaryReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetCustLibraryId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustLibraryId(ByVal custType As Integer) As System.Xml.XmlNode
            ' For example, custType 2 is sent as the array {2}, a boxed Integer written as an int
            ' element.
            Dim results() As Object = Me.Invoke("GetCustLibraryId", New Object() {custType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetCustLibraryIdAsync(ByVal custType As Integer)
            ' Forwards with Nothing as userState; overlapping calls need distinct state objects.
            Me.GetCustLibraryIdAsync(custType, Nothing)
        End Sub
        
        Public Overloads Sub GetCustLibraryIdAsync(ByVal custType As Integer, ByVal userState As Object)
            ' Caches the callback delegate so repeated lookups reuse one delegate per instance.
            If (Me.GetCustLibraryIdOperationCompleted Is Nothing) Then
                Me.GetCustLibraryIdOperationCompleted = AddressOf Me.OnGetCustLibraryIdOperationCompleted
            End If
            ' The Integer argument is boxed into the request array in the same position as in the
            ' blocking call.
            Me.InvokeAsync("GetCustLibraryId", New Object() {custType}, Me.GetCustLibraryIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustLibraryIdOperationCompleted(ByVal arg As Object)
            ' Raises the event only when at least one handler is subscribed.
            If (Not (Me.GetCustLibraryIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustLibraryIdCompleted(Me, New GetCustLibraryIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ExportWFTemplate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExportWFTemplate(ByVal sId As Long) As System.Xml.XmlNode
            ' The template identifier is sent as a Long, and the response comes back as an
            ' XmlNode.
            Dim results() As Object = Me.Invoke("ExportWFTemplate", New Object() {sId})
            ' Callers get the XML node the serializer built from the response, or Nothing when the
            ' response is empty.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ExportWFTemplateAsync(ByVal sId As Long)
            ' Forwards to the overload that takes userState, with Nothing.
            Me.ExportWFTemplateAsync(sId, Nothing)
        End Sub
        
        Public Overloads Sub ExportWFTemplateAsync(ByVal sId As Long, ByVal userState As Object)
            ' The delegate field is set once per instance and reused after that.
            If (Me.ExportWFTemplateOperationCompleted Is Nothing) Then
                Me.ExportWFTemplateOperationCompleted = AddressOf Me.OnExportWFTemplateOperationCompleted
            End If
            ' Starts the export without blocking; the XML arrives in ExportWFTemplateCompleted.
            Me.InvokeAsync("ExportWFTemplate", New Object() {sId}, Me.ExportWFTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnExportWFTemplateOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the exported XML is not surfaced anywhere.
            If (Not (Me.ExportWFTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExportWFTemplateCompleted(Me, New ExportWFTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ImportWFTemplate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportWFTemplate(ByVal node As System.Xml.XmlNode) As Object
            ' The XmlNode is placed in the argument array and serialized as the content of the
            ' request's node element.
            Dim results() As Object = Me.Invoke("ImportWFTemplate", New Object() {node})
            ' The result is returned without a cast because the method returns Object. Callers get
            ' whatever object the deserializer built and must check its type before using it.
            Return results(0)
        End Function
        
        Public Overloads Sub ImportWFTemplateAsync(ByVal node As System.Xml.XmlNode)
            ' Forwards with Nothing as userState, so two overlapping imports through this overload
            ' conflict.
            Me.ImportWFTemplateAsync(node, Nothing)
        End Sub
        
        Public Overloads Sub ImportWFTemplateAsync(ByVal node As System.Xml.XmlNode, ByVal userState As Object)
            ' The callback delegate is cached on first use.
            If (Me.ImportWFTemplateOperationCompleted Is Nothing) Then
                Me.ImportWFTemplateOperationCompleted = AddressOf Me.OnImportWFTemplateOperationCompleted
            End If
            ' The node argument is read only when the request is written, so changing it before
            ' the send happens can change what is sent.
            Me.InvokeAsync("ImportWFTemplate", New Object() {node}, Me.ImportWFTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportWFTemplateOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.ImportWFTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImportWFTemplateCompleted(Me, New ImportWFTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateWorkflowTaskRecipient", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateWorkflowTaskRecipient(ByVal witrId As Long, ByVal uId As Long, ByVal comment As String) As String
            ' Three arguments are sent in the order witrId, uId, comment; comment is a String, and
            ' Nothing is passed through as Nothing.
            Dim results() As Object = Me.Invoke("UpdateWorkflowTaskRecipient", New Object() {witrId, uId, comment})
            ' Returns the service's string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateWorkflowTaskRecipientAsync(ByVal witrId As Long, ByVal uId As Long, ByVal comment As String)
            ' Forwards with Nothing as userState.
            Me.UpdateWorkflowTaskRecipientAsync(witrId, uId, comment, Nothing)
        End Sub
        
        Public Overloads Sub UpdateWorkflowTaskRecipientAsync(ByVal witrId As Long, ByVal uId As Long, ByVal comment As String, ByVal userState As Object)
            ' Caches the delegate once per client instance.
            If (Me.UpdateWorkflowTaskRecipientOperationCompleted Is Nothing) Then
                Me.UpdateWorkflowTaskRecipientOperationCompleted = AddressOf Me.OnUpdateWorkflowTaskRecipientOperationCompleted
            End If
            ' The asynchronous request carries the same three values, in the same order, as the
            ' blocking form.
            Me.InvokeAsync("UpdateWorkflowTaskRecipient", New Object() {witrId, uId, comment}, Me.UpdateWorkflowTaskRecipientOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateWorkflowTaskRecipientOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is subscribed.
            If (Not (Me.UpdateWorkflowTaskRecipientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateWorkflowTaskRecipientCompleted(Me, New UpdateWorkflowTaskRecipientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DelegateWorkflowTaskRecipient", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DelegateWorkflowTaskRecipient(ByVal witrId As Long, ByVal uId As Long, ByVal comment As String) As String
            ' In the shown code, this request has the same signature as
            ' UpdateWorkflowTaskRecipient; the only difference on the wire is the operation name,
            ' so the name string here decides which operation the service performs.
            Dim results() As Object = Me.Invoke("DelegateWorkflowTaskRecipient", New Object() {witrId, uId, comment})
            ' The reply is cast to String; a missing element yields Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DelegateWorkflowTaskRecipientAsync(ByVal witrId As Long, ByVal uId As Long, ByVal comment As String)
            ' Forwards with Nothing as userState.
            Me.DelegateWorkflowTaskRecipientAsync(witrId, uId, comment, Nothing)
        End Sub
        
        Public Overloads Sub DelegateWorkflowTaskRecipientAsync(ByVal witrId As Long, ByVal uId As Long, ByVal comment As String, ByVal userState As Object)
            ' Caches the delegate on first use.
            If (Me.DelegateWorkflowTaskRecipientOperationCompleted Is Nothing) Then
                Me.DelegateWorkflowTaskRecipientOperationCompleted = AddressOf Me.OnDelegateWorkflowTaskRecipientOperationCompleted
            End If
            ' Queues the call without blocking; errors show up later in the completion arguments.
            Me.InvokeAsync("DelegateWorkflowTaskRecipient", New Object() {witrId, uId, comment}, Me.DelegateWorkflowTaskRecipientOperationCompleted, userState)
        End Sub
        
        Private Sub OnDelegateWorkflowTaskRecipientOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when no handler is subscribed.
            If (Not (Me.DelegateWorkflowTaskRecipientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DelegateWorkflowTaskRecipientCompleted(Me, New DelegateWorkflowTaskRecipientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ReturnBackWorkflowTaskRecipient", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnBackWorkflowTaskRecipient(ByVal witrId As Long, ByVal comment As String) As String
            ' Only the recipient identifier and the comment are sent, with no user identifier,
            ' unlike the update and delegate operations.
            Dim results() As Object = Me.Invoke("ReturnBackWorkflowTaskRecipient", New Object() {witrId, comment})
            ' The service's string reply is returned as is.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReturnBackWorkflowTaskRecipientAsync(ByVal witrId As Long, ByVal comment As String)
            ' Forwards with Nothing as userState.
            Me.ReturnBackWorkflowTaskRecipientAsync(witrId, comment, Nothing)
        End Sub
        
        Public Overloads Sub ReturnBackWorkflowTaskRecipientAsync(ByVal witrId As Long, ByVal comment As String, ByVal userState As Object)
            ' Caches the delegate the first time it is needed.
            If (Me.ReturnBackWorkflowTaskRecipientOperationCompleted Is Nothing) Then
                Me.ReturnBackWorkflowTaskRecipientOperationCompleted = AddressOf Me.OnReturnBackWorkflowTaskRecipientOperationCompleted
            End If
            ' The asynchronous request sends the same two values as the blocking form.
            Me.InvokeAsync("ReturnBackWorkflowTaskRecipient", New Object() {witrId, comment}, Me.ReturnBackWorkflowTaskRecipientOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnBackWorkflowTaskRecipientOperationCompleted(ByVal arg As Object)
            ' Raises the event only when at least one handler is attached.
            If (Not (Me.ReturnBackWorkflowTaskRecipientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnBackWorkflowTaskRecipientCompleted(Me, New ReturnBackWorkflowTaskRecipientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateWorkflowTaskRecipientMulti", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateWorkflowTaskRecipientMulti(ByVal witrIds As String, ByVal uId As String) As String
            ' Both arguments are Strings, unlike the single-recipient form, which takes Long
            ' values. Their text is passed through verbatim, so any list format inside witrIds is
            ' left to the caller and the service.
            Dim results() As Object = Me.Invoke("UpdateWorkflowTaskRecipientMulti", New Object() {witrIds, uId})
            ' Returns the string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateWorkflowTaskRecipientMultiAsync(ByVal witrIds As String, ByVal uId As String)
            ' Forwards with Nothing as userState.
            Me.UpdateWorkflowTaskRecipientMultiAsync(witrIds, uId, Nothing)
        End Sub
        
        Public Overloads Sub UpdateWorkflowTaskRecipientMultiAsync(ByVal witrIds As String, ByVal uId As String, ByVal userState As Object)
            ' The callback delegate is created once and reused.
            If (Me.UpdateWorkflowTaskRecipientMultiOperationCompleted Is Nothing) Then
                Me.UpdateWorkflowTaskRecipientMultiOperationCompleted = AddressOf Me.OnUpdateWorkflowTaskRecipientMultiOperationCompleted
            End If
            ' Sends the two strings in the same order as the blocking form.
            Me.InvokeAsync("UpdateWorkflowTaskRecipientMulti", New Object() {witrIds, uId}, Me.UpdateWorkflowTaskRecipientMultiOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateWorkflowTaskRecipientMultiOperationCompleted(ByVal arg As Object)
            ' A completed call is ignored when nobody is subscribed.
            If (Not (Me.UpdateWorkflowTaskRecipientMultiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateWorkflowTaskRecipientMultiCompleted(Me, New UpdateWorkflowTaskRecipientMultiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTableSchema", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTableSchema(ByVal srvType As Integer, ByVal server As String, ByVal database As String, ByVal userId As String, ByVal password As String, ByVal target As String) As System.Xml.XmlNode
            ' Six arguments are sent in parameter order: srvType, server, database, userId,
            ' password, target. The connection values go into the SOAP body as plain element
            ' values, with no processing in this proxy.
            Dim results() As Object = Me.Invoke("GetTableSchema", New Object() {srvType, server, database, userId, password, target})
            ' The schema comes back as an XmlNode, or as Nothing when no return element is
            ' present.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetTableSchemaAsync(ByVal srvType As Integer, ByVal server As String, ByVal database As String, ByVal userId As String, ByVal password As String, ByVal target As String)
            ' Forwards with Nothing as userState.
            Me.GetTableSchemaAsync(srvType, server, database, userId, password, target, Nothing)
        End Sub
        
        Public Overloads Sub GetTableSchemaAsync(ByVal srvType As Integer, ByVal server As String, ByVal database As String, ByVal userId As String, ByVal password As String, ByVal target As String, ByVal userState As Object)
            ' Caches the delegate on first use.
            If (Me.GetTableSchemaOperationCompleted Is Nothing) Then
                Me.GetTableSchemaOperationCompleted = AddressOf Me.OnGetTableSchemaOperationCompleted
            End If
            ' The asynchronous request carries the same six values as the blocking call.
            Me.InvokeAsync("GetTableSchema", New Object() {srvType, server, database, userId, password, target}, Me.GetTableSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTableSchemaOperationCompleted(ByVal arg As Object)
            ' Raises GetTableSchemaCompleted only when a handler is attached.
            If (Not (Me.GetTableSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTableSchemaCompleted(Me, New GetTableSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetManageActiveTask", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetManageActiveTask(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' For example, expression "x", offset 40, count 20, sortField "Name" and sortAsc True
            ' become {"x", 40L, 20L, "Name", True}. Offset and count are boxed as Long and written
            ' as long elements. Neither value is checked here, so a negative or zero count reaches
            ' the service unchanged.
            Dim results() As Object = Me.Invoke("GetManageActiveTask", New Object() {expression, offset, count, sortField, sortAsc})
            ' Returns the page as an XmlNode produced from the response.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetManageActiveTaskAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Forwards with Nothing as userState; paging views that fire several requests at once
            ' need distinct state objects.
            Me.GetManageActiveTaskAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        Public Overloads Sub GetManageActiveTaskAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Caches the delegate for reuse across pages.
            If (Me.GetManageActiveTaskOperationCompleted Is Nothing) Then
                Me.GetManageActiveTaskOperationCompleted = AddressOf Me.OnGetManageActiveTaskOperationCompleted
            End If
            ' Each asynchronous page request carries its own userState, which is how a handler can
            ' tell which offset a result belongs to.
            Me.InvokeAsync("GetManageActiveTask", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetManageActiveTaskOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetManageActiveTaskOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.GetManageActiveTaskCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetManageActiveTaskCompleted(Me, New GetManageActiveTaskCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetShareGuestLink", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetShareGuestLink(ByVal vId As Long, ByVal due As String, ByVal password As String) As String
            ' Sends the identifier, the due text and the password as given; the due value is a
            ' String, so no date conversion happens in this proxy.
            Dim results() As Object = Me.Invoke("GetShareGuestLink", New Object() {vId, due, password})
            ' Returns the service's string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetShareGuestLinkAsync(ByVal vId As Long, ByVal due As String, ByVal password As String)
            ' Forwards with Nothing as userState.
            Me.GetShareGuestLinkAsync(vId, due, password, Nothing)
        End Sub
        
        Public Overloads Sub GetShareGuestLinkAsync(ByVal vId As Long, ByVal due As String, ByVal password As String, ByVal userState As Object)
            ' Caches the delegate on first use.
            If (Me.GetShareGuestLinkOperationCompleted Is Nothing) Then
                Me.GetShareGuestLinkOperationCompleted = AddressOf Me.OnGetShareGuestLinkOperationCompleted
            End If
            ' Queues the request; its reply arrives through GetShareGuestLinkCompleted.
            Me.InvokeAsync("GetShareGuestLink", New Object() {vId, due, password}, Me.GetShareGuestLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetShareGuestLinkOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when no handler is subscribed.
            If (Not (Me.GetShareGuestLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetShareGuestLinkCompleted(Me, New GetShareGuestLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SubmitWorkflowWithForm", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitWorkflowWithForm(ByVal wtId As Long, ByVal action As String, ByVal efId As Long, ByVal formContent As String) As String
            ' Four arguments are sent in order: wtId, action, efId and formContent. The form
            ' content is a String and is passed verbatim inside the request element, so the
            ' serializer escapes any markup it contains as text.
            Dim results() As Object = Me.Invoke("SubmitWorkflowWithForm", New Object() {wtId, action, efId, formContent})
            ' The string reply is returned as is, or Nothing when the response has no return
            ' element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SubmitWorkflowWithFormAsync(ByVal wtId As Long, ByVal action As String, ByVal efId As Long, ByVal formContent As String)
            ' Forwards with Nothing as userState.
            Me.SubmitWorkflowWithFormAsync(wtId, action, efId, formContent, Nothing)
        End Sub
        
        Public Overloads Sub SubmitWorkflowWithFormAsync(ByVal wtId As Long, ByVal action As String, ByVal efId As Long, ByVal formContent As String, ByVal userState As Object)
            ' Caches the completion delegate once per client instance.
            If (Me.SubmitWorkflowWithFormOperationCompleted Is Nothing) Then
                Me.SubmitWorkflowWithFormOperationCompleted = AddressOf Me.OnSubmitWorkflowWithFormOperationCompleted
            End If
            ' Starts the submission without blocking; its result and any error come back through
            ' the cached callback.
            Me.InvokeAsync("SubmitWorkflowWithForm", New Object() {wtId, action, efId, formContent}, Me.SubmitWorkflowWithFormOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
