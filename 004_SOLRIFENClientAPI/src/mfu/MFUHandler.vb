Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mfu
    
    ''' <summary>
    ''' Wraps a SOAP web service for uploading files in chunks as a client proxy that sends its
    ''' calls over HTTP. There are six operations: sending a chunk, cancelling an upload, three ways
    ''' of completing an upload, and completing an upload as a new version of an existing item. Each
    ''' operation has three entry points. The first is a blocking function that calls Invoke and
    ''' casts the result array. The second is an async overload that starts InvokeAsync with a
    ''' callback delegate the class creates on first use. The third is a private handler that turns
    ''' the library's completion arguments into a typed event. The companion EventArgs classes carry
    ''' the raw result array to event subscribers and re-throw any stored error when a result is
    ''' read. The Url and UseDefaultCredentials properties share a flag that decides whether moving
    ''' off a localhost endpoint turns default Windows credentials back off.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MFUHandlerSoap", [Namespace]:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/")>  _
    Public Class MFUHandler
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Stores the completion callback for UploadChunkAsync. It stays Nothing until the first
        ''' async call creates it, and later calls reuse the same delegate. The five fields below
        ''' follow the same pattern for their own operations.
        ''' </summary>
        Private UploadChunkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelUploadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompleteUploadClientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompleteUploadClientWithPreviewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompleteUploadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompleteUploadToNewVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is True once the caller has chosen credentials, or when the constructor
        ''' started on a non-local URL. While it is False, the Url setter may clear default
        ''' credentials that the constructor enabled only because the endpoint was on localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings. The assignment goes through the
            ' shadowed Url setter below. That setter checks the previous base URL before storing
            ' the new one.
            Me.Url = My.MySettings.Default.SOLRIFEN_ClientAPI_mfu_MFUHandler
            ' A localhost endpoint gets default credentials turned on. The flag is left False to
            ' mark this as an automatic choice, so a later switch to a remote URL can undo it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting URL marks credentials as already decided. From then on, the
                ' Url setter never changes UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also reset credentials that were
        ''' switched on only because the URL was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were never
                ' set explicitly, and the new URL is not local. For example, moving from host
                ' localhost on port 8080 to any other host turns default credentials off. Moving
                ' between two local ports leaves them alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly instead of the shadowed one, so the
                    ' explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old URL must be checked before this assignment, because the check reads
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only so that every assignment from outside is recorded as an
        ''' explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After any explicit set, the Url setter leaves credentials untouched, whatever
                ' URLs follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event UploadChunkCompleted As UploadChunkCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelUploadCompleted As CancelUploadCompletedEventHandler
        
        '''<remarks/>
        Public Event CompleteUploadClientCompleted As CompleteUploadClientCompletedEventHandler
        
        '''<remarks/>
        Public Event CompleteUploadClientWithPreviewCompleted As CompleteUploadClientWithPreviewCompletedEventHandler
        
        '''<remarks/>
        Public Event CompleteUploadCompleted As CompleteUploadCompletedEventHandler
        
        '''<remarks/>
        Public Event CompleteUploadToNewVersionCompleted As CompleteUploadToNewVersionCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sites.google.com/site/kyodllhome/products/multiplefileuploader/UploadChunk", RequestNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", ResponseNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadChunk(ByVal identifier As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal data() As Byte) As String
            ' Invoke serializes the two arguments into a wrapped, document-literal request for the
            ' named method and blocks until the reply arrives. The data array is sent as base64. A
            ' SOAP fault comes back as an exception, not as a result. Element 0 of the returned
            ' array is the string return value.
            Dim results() As Object = Me.Invoke("UploadChunk", New Object() {identifier, data})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadChunkAsync(ByVal identifier As String, ByVal data() As Byte)
            ' Starts the call with no user state. Calls made this way cannot be singled out later
            ' by CancelAsync.
            Me.UploadChunkAsync(identifier, data, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadChunkAsync(ByVal identifier As String, ByVal data() As Byte, ByVal userState As Object)
            ' The delegate is created once and kept in the field. Later calls pass the same
            ' callback object to InvokeAsync.
            If (Me.UploadChunkOperationCompleted Is Nothing) Then
                Me.UploadChunkOperationCompleted = AddressOf Me.OnUploadChunkOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback runs when the reply, an error or a
            ' cancellation arrives. The userState object travels through to the event arguments
            ' and is the key that CancelAsync uses to find this call.
            Me.InvokeAsync("UploadChunk", New Object() {identifier, data}, Me.UploadChunkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the library's InvokeCompletedEventArgs for the finished call.
        ''' </summary>
        Private Sub OnUploadChunkOperationCompleted(ByVal arg As Object)
            ' With no subscriber there is nothing to notify, so the completion is dropped without
            ' reading the results.
            If (Not (Me.UploadChunkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancellation and user state are handed over unchecked. Any
                ' failure surfaces only when a handler reads Result.
                RaiseEvent UploadChunkCompleted(Me, New UploadChunkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sites.google.com/site/kyodllhome/products/multiplefileuploader/CancelUpload", RequestNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", ResponseNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelUpload(ByVal identifier As String) As String
            ' Sends only the identifier string. As with UploadChunk, element 0 of the reply array
            ' is the string return value.
            Dim results() As Object = Me.Invoke("CancelUpload", New Object() {identifier})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelUploadAsync(ByVal identifier As String)
            ' Passes Nothing as user state, like the other single-argument overloads.
            Me.CancelUploadAsync(identifier, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelUploadAsync(ByVal identifier As String, ByVal userState As Object)
            ' Creates the callback the first time, the same way UploadChunkAsync does.
            If (Me.CancelUploadOperationCompleted Is Nothing) Then
                Me.CancelUploadOperationCompleted = AddressOf Me.OnCancelUploadOperationCompleted
            End If
            ' Starts the cancel request in the background. CancelUploadCompleted reports its
            ' outcome.
            Me.InvokeAsync("CancelUpload", New Object() {identifier}, Me.CancelUploadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CancelUploadCompleted only when there is a subscriber. The stored results are
        ''' read later, through the event arguments.
        ''' </summary>
        Private Sub OnCancelUploadOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelUploadCompleted(Me, New CancelUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sites.google.com/site/kyodllhome/products/multiplefileuploader/CompleteUploadC"& _ 
            "lient", RequestNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", ResponseNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompleteUploadClient(ByVal filename As String, ByVal filedesc As String, ByVal identifier As String, ByVal addtionalParameter As String, ByVal uploadScriptResult As String) As System.Xml.XmlNode
            ' Sends five strings in the order shown. This order must match the service's message
            ' parts. The reply's first element is cast to an XmlNode rather than a string.
            Dim results() As Object = Me.Invoke("CompleteUploadClient", New Object() {filename, filedesc, identifier, addtionalParameter, uploadScriptResult})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompleteUploadClientAsync(ByVal filename As String, ByVal filedesc As String, ByVal identifier As String, ByVal addtionalParameter As String, ByVal uploadScriptResult As String)
            ' Forwards with Nothing as user state.
            Me.CompleteUploadClientAsync(filename, filedesc, identifier, addtionalParameter, uploadScriptResult, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompleteUploadClientAsync(ByVal filename As String, ByVal filedesc As String, ByVal identifier As String, ByVal addtionalParameter As String, ByVal uploadScriptResult As String, ByVal userState As Object)
            ' Creates the callback for this operation on first use and reuses it afterwards.
            If (Me.CompleteUploadClientOperationCompleted Is Nothing) Then
                Me.CompleteUploadClientOperationCompleted = AddressOf Me.OnCompleteUploadClientOperationCompleted
            End If
            ' The argument array keeps the same order as the blocking CompleteUploadClient call.
            Me.InvokeAsync("CompleteUploadClient", New Object() {filename, filedesc, identifier, addtionalParameter, uploadScriptResult}, Me.CompleteUploadClientOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompleteUploadClientOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler is attached. Its Result property returns the
            ' XmlNode.
            If (Not (Me.CompleteUploadClientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompleteUploadClientCompleted(Me, New CompleteUploadClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sites.google.com/site/kyodllhome/products/multiplefileuploader/CompleteUploadC"& _ 
            "lientWithPreview", RequestNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", ResponseNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompleteUploadClientWithPreview(ByVal filename As String, ByVal filedesc As String, ByVal identifier As String, ByVal addtionalParameter As String, ByVal uploadScriptResult As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef previewContent() As Byte) As System.Xml.XmlNode
            ' The preview bytes are sent as the sixth argument and encoded as base64.
            Dim results() As Object = Me.Invoke("CompleteUploadClientWithPreview", New Object() {filename, filedesc, identifier, addtionalParameter, uploadScriptResult, previewContent})
            ' previewContent is ByRef, so the caller's array is replaced by the second element of
            ' the reply. For a reply of {node, bytes}, the node is returned and the caller's
            ' variable now holds the returned bytes.
            previewContent = CType(results(1),Byte())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompleteUploadClientWithPreviewAsync(ByVal filename As String, ByVal filedesc As String, ByVal identifier As String, ByVal addtionalParameter As String, ByVal uploadScriptResult As String, ByVal previewContent() As Byte)
            ' Forwards with Nothing as user state.
            Me.CompleteUploadClientWithPreviewAsync(filename, filedesc, identifier, addtionalParameter, uploadScriptResult, previewContent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompleteUploadClientWithPreviewAsync(ByVal filename As String, ByVal filedesc As String, ByVal identifier As String, ByVal addtionalParameter As String, ByVal uploadScriptResult As String, ByVal previewContent() As Byte, ByVal userState As Object)
            ' Creates the callback lazily, like the other operations.
            If (Me.CompleteUploadClientWithPreviewOperationCompleted Is Nothing) Then
                Me.CompleteUploadClientWithPreviewOperationCompleted = AddressOf Me.OnCompleteUploadClientWithPreviewOperationCompleted
            End If
            ' Here previewContent is passed ByVal, so the caller's variable is never updated. The
            ' bytes that come back are read from the previewContent property of the event
            ' arguments.
            Me.InvokeAsync("CompleteUploadClientWithPreview", New Object() {filename, filedesc, identifier, addtionalParameter, uploadScriptResult, previewContent}, Me.CompleteUploadClientWithPreviewOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompleteUploadClientWithPreviewOperationCompleted(ByVal arg As Object)
            ' Raises the event only when there are subscribers. Both Result and previewContent are
            ' read from the same results array.
            If (Not (Me.CompleteUploadClientWithPreviewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompleteUploadClientWithPreviewCompleted(Me, New CompleteUploadClientWithPreviewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sites.google.com/site/kyodllhome/products/multiplefileuploader/CompleteUpload"& _ 
            "", RequestNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", ResponseNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompleteUpload(ByVal filename As String, ByVal identifier As String, ByVal additionalPara As String, ByVal uploadScriptResult As String) As String
            ' Takes four arguments, with no description. Unlike CompleteUploadClient, it returns a
            ' string rather than an XmlNode.
            Dim results() As Object = Me.Invoke("CompleteUpload", New Object() {filename, identifier, additionalPara, uploadScriptResult})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompleteUploadAsync(ByVal filename As String, ByVal identifier As String, ByVal additionalPara As String, ByVal uploadScriptResult As String)
            ' Forwards with Nothing as user state.
            Me.CompleteUploadAsync(filename, identifier, additionalPara, uploadScriptResult, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompleteUploadAsync(ByVal filename As String, ByVal identifier As String, ByVal additionalPara As String, ByVal uploadScriptResult As String, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it.
            If (Me.CompleteUploadOperationCompleted Is Nothing) Then
                Me.CompleteUploadOperationCompleted = AddressOf Me.OnCompleteUploadOperationCompleted
            End If
            ' The argument order must match the blocking CompleteUpload call.
            Me.InvokeAsync("CompleteUpload", New Object() {filename, identifier, additionalPara, uploadScriptResult}, Me.CompleteUploadOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompleteUploadOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the completion is discarded.
            If (Not (Me.CompleteUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompleteUploadCompleted(Me, New CompleteUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sites.google.com/site/kyodllhome/products/multiplefileuploader/CompleteUploadT"& _ 
            "oNewVersion", RequestNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", ResponseNamespace:="http://sites.google.com/site/kyodllhome/products/multiplefileuploader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompleteUploadToNewVersion(ByVal dId As Long, ByVal identifier As String) As System.Xml.XmlNode
            ' dId is sent as a Long next to the identifier string. The reply is returned as an
            ' XmlNode.
            Dim results() As Object = Me.Invoke("CompleteUploadToNewVersion", New Object() {dId, identifier})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompleteUploadToNewVersionAsync(ByVal dId As Long, ByVal identifier As String)
            ' Forwards with Nothing as user state.
            Me.CompleteUploadToNewVersionAsync(dId, identifier, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompleteUploadToNewVersionAsync(ByVal dId As Long, ByVal identifier As String, ByVal userState As Object)
            ' Creates the callback lazily, like the other operations.
            If (Me.CompleteUploadToNewVersionOperationCompleted Is Nothing) Then
                Me.CompleteUploadToNewVersionOperationCompleted = AddressOf Me.OnCompleteUploadToNewVersionOperationCompleted
            End If
            ' Starts the request in the background. The XmlNode reply reaches handlers through
            ' CompleteUploadToNewVersionCompleted.
            Me.InvokeAsync("CompleteUploadToNewVersion", New Object() {dId, identifier}, Me.CompleteUploadToNewVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompleteUploadToNewVersionOperationCompleted(ByVal arg As Object)
            ' The event fires only when there are handlers.
            If (Not (Me.CompleteUploadToNewVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompleteUploadToNewVersionCompleted(Me, New CompleteUploadToNewVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes straight to the base class. userState must be the same object that was given
            ' to the matching Async overload. Calls started without user state have Nothing as
            ' their key.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as local only when its host is localhost, ignoring case, and its port is
        ''' 1024 or higher. For example, localhost on port 8080 is true, localhost on port 80 is
        ''' false, and any other host is false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' Nothing and String.Empty return False before parsing. A relative or malformed string
            ' that gets past this point makes the Uri constructor throw.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            ' Both conditions must hold. A loopback address written as an IP rather than the name
            ' localhost does not match.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadChunkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw reply array from the service. Element 0 is the return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only the proxy's completion handler creates these arguments. The error and cancellation
        ''' state go to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any result is read if the call failed or was cancelled. The base
                ' class wraps a stored error in a TargetInvocationException and reports
                ' cancellation with an InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelUploadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as UploadChunkCompletedEventArgs. Element 0 is the reply string.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception, the cancellation flag and the user state. Only
            ' the results are kept here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failed or cancelled call throws instead of returning a
                ' value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CompleteUploadClientCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array. Its first element is the XmlNode return value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the completion state to the base class before storing the results.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Checks for an error or cancellation first, so a failed call never yields a node.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CompleteUploadClientWithPreviewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds a two-element reply array: the XmlNode return value at index 0 and the preview
        ''' bytes at index 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes error, cancellation and user state to the base class, and keeps the reply
            ' array here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Like every Result property here, it throws if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property previewContent() As Byte()
            Get
                ' Makes the same failure check as Result, so neither value can be read from a
                ' failed call.
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds the output bytes for previewContent, the same element the blocking
                ' call copies back into its ByRef argument.
                Return CType(Me.results(1),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CompleteUploadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array. Element 0 is the string returned by CompleteUpload.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the completion state in the base class and the results here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on a stored error or on cancellation before casting the first element.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CompleteUploadToNewVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array. Element 0 is the XmlNode returned by CompleteUploadToNewVersion.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands error, cancellation and user state to the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A failed or cancelled call throws here instead of returning a node.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
End Namespace
