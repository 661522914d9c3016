' Client-side SOAP proxy members for a document web service, plus the typed completion argument
' classes that its asynchronous calls hand to event subscribers. Each synchronous function packs
' its parameters into an object array, calls the inherited Invoke with the operation name, and
' casts element 0 of the returned array to the declared type. Each asynchronous pair caches a
' completion callback delegate on first use and starts InvokeAsync. When the call finishes, the
' raw InvokeCompletedEventArgs is wrapped in an operation-specific class before the matching event
' is raised. The argument classes keep the raw results array and expose its positional slots as
' typed properties, rethrowing any stored error or cancellation whenever a slot is read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml

Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state, so completion handlers
        ''' cannot tell overlapping GetParentFolderAccess calls apart by UserState.
        ''' </summary>
        Public Overloads Sub GetParentFolderAccessAsync(ByVal dId As Long)
            Me.GetParentFolderAccessAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking. The outcome arrives later through the
        ''' GetParentFolderAccessCompleted event, whose arguments carry this userState object back
        ''' to the handler.
        ''' </summary>
        Public Overloads Sub GetParentFolderAccessAsync(ByVal dId As Long, ByVal userState As Object)
            ' The callback delegate is created once and kept in the field, so later calls reuse
            ' the same instance instead of allocating a new delegate each time.
            If (Me.GetParentFolderAccessOperationCompleted Is Nothing) Then
                Me.GetParentFolderAccessOperationCompleted = AddressOf Me.OnGetParentFolderAccessOperationCompleted
            End If
            ' The operation name passed to InvokeAsync identifies which proxy web method's SOAP
            ' metadata the base class uses. dId is boxed into a one-element parameter array in the
            ' order the request expects.
            Me.InvokeAsync("GetParentFolderAccess", New Object() {dId}, Me.GetParentFolderAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, whether the call succeeded, failed or was cancelled. arg
        ''' is the InvokeCompletedEventArgs supplied by the base class, so the cast below relies on
        ''' that contract.
        ''' </summary>
        Private Sub OnGetParentFolderAccessOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the outcome, including any server error, is dropped without
            ' notice.
            If (Not (Me.GetParentFolderAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapper gives handlers a typed Result instead of raw Results indexing. The
                ' error and cancel flags travel with it so that reading Result can rethrow them.
                RaiseEvent GetParentFolderAccessCompleted(Me, New GetParentFolderAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call. Invoke serializes dId into a wrapped, literal SOAP request in the
        ''' namespaces named by the attribute and waits for the reply. A SOAP fault surfaces here as
        ''' an exception rather than as a return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ForceOCR", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ForceOCR(ByVal dId As Long) As String
            ' Index 0 of the returned array holds the web method's return value.
            Dim results() As Object = Me.Invoke("ForceOCR", New Object() {dId})
            ' With Option Strict Off this CType narrows the Object element to String. A Nothing
            ' element passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Equivalent to the two-argument overload with no user state.
        ''' </summary>
        Public Overloads Sub ForceOCRAsync(ByVal dId As Long)
            Me.ForceOCRAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result is delivered through ForceOCRCompleted rather than returned. The handler
        ''' receives the same userState object passed here.
        ''' </summary>
        Public Overloads Sub ForceOCRAsync(ByVal dId As Long, ByVal userState As Object)
            ' One-time binding of the completion delegate, the same pattern every async operation
            ' in this class follows.
            If (Me.ForceOCROperationCompleted Is Nothing) Then
                Me.ForceOCROperationCompleted = AddressOf Me.OnForceOCROperationCompleted
            End If
            Me.InvokeAsync("ForceOCR", New Object() {dId}, Me.ForceOCROperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion notice into ForceOCRCompletedEventArgs, whose
        ''' Result is a String.
        ''' </summary>
        Private Sub OnForceOCROperationCompleted(ByVal arg As Object)
            ' ForceOCRCompletedEvent is the backing delegate field Visual Basic creates for the
            ' ForceOCRCompleted event. Testing it avoids building an argument object that nobody
            ' will read.
            If (Not (Me.ForceOCRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ForceOCRCompleted(Me, New ForceOCRCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as ForceOCR, one Long identifier in and one String out, but sent with
        ''' its own SOAP action taken from the attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ForceStopJointEdit", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ForceStopJointEdit(ByVal dId As Long) As String
            Dim results() As Object = Me.Invoke("ForceStopJointEdit", New Object() {dId})
            ' The String is returned as the service sent it. Interpreting its content is left to
            ' the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No user state, so ForceStopJointEditCompleted handlers see UserState as Nothing.
        ''' </summary>
        Public Overloads Sub ForceStopJointEditAsync(ByVal dId As Long)
            Me.ForceStopJointEditAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overlapping calls share the cached ForceStopJointEditOperationCompleted delegate. The
        ''' base class reports each completion separately, and only userState distinguishes them.
        ''' </summary>
        Public Overloads Sub ForceStopJointEditAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.ForceStopJointEditOperationCompleted Is Nothing) Then
                Me.ForceStopJointEditOperationCompleted = AddressOf Me.OnForceStopJointEditOperationCompleted
            End If
            Me.InvokeAsync("ForceStopJointEdit", New Object() {dId}, Me.ForceStopJointEditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion relay for ForceStopJointEdit, following the same check, cast and raise steps
        ''' as the other relays.
        ''' </summary>
        Private Sub OnForceStopJointEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.ForceStopJointEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler that reads Result after a failed or cancelled call gets the stored
                ' exception rethrown. Handlers should therefore test Error and Cancelled before
                ' touching Result.
                RaiseEvent ForceStopJointEditCompleted(Me, New ForceStopJointEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The count comes back as a String, not a number, so callers must parse it themselves, for
        ''' example turning "3" into 3 with Integer.Parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetOngoingWorkflowCount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOngoingWorkflowCount(ByVal dId As Long) As String
            ' Like the other synchronous operations, this blocks the calling thread until the
            ' reply arrives or the request fails.
            Dim results() As Object = Me.Invoke("GetOngoingWorkflowCount", New Object() {dId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Fire-and-forget start with no user state. The count is only readable from the
        ''' GetOngoingWorkflowCountCompleted event.
        ''' </summary>
        Public Overloads Sub GetOngoingWorkflowCountAsync(ByVal dId As Long)
            Me.GetOngoingWorkflowCountAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async counterpart of GetOngoingWorkflowCount. It shares the operation name string with
        ''' the synchronous form so both resolve to the same web method.
        ''' </summary>
        Public Overloads Sub GetOngoingWorkflowCountAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.GetOngoingWorkflowCountOperationCompleted Is Nothing) Then
                Me.GetOngoingWorkflowCountOperationCompleted = AddressOf Me.OnGetOngoingWorkflowCountOperationCompleted
            End If
            Me.InvokeAsync("GetOngoingWorkflowCount", New Object() {dId}, Me.GetOngoingWorkflowCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class on completion. It only forwards the data when something has
        ''' subscribed to GetOngoingWorkflowCountCompleted.
        ''' </summary>
        Private Sub OnGetOngoingWorkflowCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOngoingWorkflowCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped Results array still holds the count as a String in slot 0, which
                ' GetOngoingWorkflowCountCompletedEventArgs exposes.
                RaiseEvent GetOngoingWorkflowCountCompleted(Me, New GetOngoingWorkflowCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base CancelAsync, which is not public, so callers can reach it. Passing the
        ''' userState given to an ...Async call cancels that call, and its completion event then
        ''' reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only when url names the host localhost, compared case-insensitively, on a
        ''' port of 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty url returns False before any Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A malformed or relative string makes this constructor throw UriFormatException
            ' instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Typed completion arguments for GetDocumentById. Result reads slot 0 of the reply as an
    ''' XmlNode. Every argument class below follows this same store-then-cast layout and differs
    ''' only in slot types and count.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDocumentByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values in the order the SOAP response lists them: the return value first, then
        ''' any out or ByRef parameters.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can construct it. The base constructor stores the
        ''' error, cancel flag and user state that RaiseExceptionIfNecessary later checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this property is the point at which a failed call becomes visible to the
        ''' handler.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or
                ' InvalidOperationException when it was cancelled, so a result from a bad call is
                ' never handed back.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetVersionByDocId, with the same single XmlNode slot as
    ''' GetDocumentByIdCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionByDocIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array reference is kept as passed in, so the properties read exactly what the
            ' proxy received.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' The error and cancel check runs before the cast, so a failed call is reported as
                ' its real cause rather than as a cast or index failure.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetContentById. Result is a byte array that SOAP carries as base64
    ''' text and the serializer decodes to Byte() before it reaches results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetContentByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast returns the stored array itself, so a handler that modifies it modifies
                ' the array held in results.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetImagePreviewUrlById, whose single result is a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetImagePreviewUrlByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' If the reply carried no value, the cast passes Nothing through, so callers
                ' should check for it before using the string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetVersionImagePreviewUrlById, laid out like the image preview URL
    ''' class: one String at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionImagePreviewUrlByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetRendition, exposing the reply's binary payload as Byte() from
    ''' slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRenditionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is cast straight to Byte(), so a reply whose first value is not binary
                ' fails here with an InvalidCastException.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetVersionHistory, with the reply's XML returned as an XmlNode.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Callers navigate the returned XmlNode themselves. This class does not inspect or
                ' validate its structure.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetVersionHistoryList, with one XmlNode slot.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionHistoryListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetVersion, with one XmlNode slot at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetVersionContentById. Like GetContentById, its single result is
    ''' binary content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionContentByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateDocumentScript, whose reply is an XmlNode.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateDocumentScriptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateDocumentXml, with one XmlNode result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateDocumentXmlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateEmail. The reply has three slots: the XmlNode return value at
    ''' 0, then props at 1 and content at 2, which come from the web method's out or ByRef
    ''' parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        ''' <summary>
        ''' Each accessor repeats the error check, so reading props after a failed call throws
        ''' exactly as Result does.
        ''' </summary>
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 2 holds the returned content bytes. Reordering the indexes would silently hand back
        ''' the wrong value or raise an InvalidCastException.
        ''' </summary>
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateEmailDelegate, with the same three-slot layout as
    ''' CreateEmail: XmlNode, XmlNode, Byte().
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateEmailDelegateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateEmailV2, mirroring CreateEmail's Result, props and content
    ''' slots.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateEmailV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateEmailWithConversationId, also with three slots in the order
    ''' Result, props, content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateEmailWithConversationIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateDocument. Besides the XmlNode result, it returns props and
    ''' content through slots 1 and 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateDocumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' props is the second reply value, which the service sends back after the main
                ' XmlNode.
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateDocumentWithOutLink, with the same three slots as
    ''' CreateDocument.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateDocumentWithOutLinkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateDocumentWithPreview. Its reply has four slots, adding
    ''' previewContent at index 3 after Result, props and content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateDocumentWithPreviewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
        
        ''' <summary>
        ''' Index 3 exists only in replies from the preview operations. The other create classes
        ''' stop at slot 2.
        ''' </summary>
        Public ReadOnly Property previewContent() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateTaskAttachment, with an XmlNode result plus props and
    ''' content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateTaskAttachmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateTaskAttachmentWithPreview, with four slots like
    ''' CreateDocumentWithPreview.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateTaskAttachmentWithPreviewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property props() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property content() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
        
        ''' <summary>
        ''' Preview bytes come last in the reply, so they sit at slot 3.
        ''' </summary>
        Public ReadOnly Property previewContent() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CreateTaskAttachmentScript. Unlike the other create classes, slot 1
    ''' is a String named propsText rather than an XmlNode, and there is no content slot.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateTaskAttachmentScriptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        Public ReadOnly Property propsText() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to String rather than XmlNode, matching the type this operation returns in
                ' its second slot.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for StartOCR, with one XmlNode result. This differs from ForceOCR,
    ''' which returns a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StartOCRCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckOut, with the reply returned as an XmlNode.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckOutCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckOutWithOutRDAttachment, with the same single XmlNode slot as
    ''' CheckOut.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckOutWithOutRDAttachmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckOutMulti. Its single result is a String, not an XmlNode like
    ''' the other check-out classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckOutMultiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for UpdateDocumentScript, with one XmlNode result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateDocumentScriptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for UpdateDocumentXml, with one XmlNode result at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateDocumentXmlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' As in every class here, the value is returned only after
                ' RaiseExceptionIfNecessary has confirmed the call neither failed nor was
                ' cancelled.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
End Namespace
