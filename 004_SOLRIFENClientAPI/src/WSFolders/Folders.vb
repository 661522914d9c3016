' Exposes a remote SOAP service for folders, folder passwords, watermarks and folder access
' through one client class, Folders, built on SoapHttpClientProtocol. Each remote operation comes
' as a blocking method that passes its arguments to Invoke and casts the first result. Each also
' has two async overloads that start InvokeAsync with a lazily created callback, and a private
' handler that turns the completion into a public Completed event. The constructor reads the
' endpoint from application settings. The shadowed Url and UseDefaultCredentials properties share
' one flag that decides whether moving off a localhost endpoint also switches default credentials
' off. Async calls of one operation share a single cached callback and are told apart only by
' their userState object.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSFolders
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding this client speaks. DebuggerStepThrough makes
    ''' the debugger step over these members instead of into them. Serialization, HTTP transport,
    ''' the Url and credential settings, Invoke, InvokeAsync and CancelAsync all come from the
    ''' SoapHttpClientProtocol base. This class adds only the typed wrappers and the localhost
    ''' credential rule.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FoldersSoap", [Namespace]:="http://www.nordatra.example/3.0")>  _
    Public Class Folders
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one completion-delegate field per remote operation. Each stays Nothing until
        ''' the first call of its XxxAsync overload that takes userState, which points it at the
        ''' matching private On...OperationCompleted handler. The delegate is then reused for every
        ''' later async call of that operation. Overlapping calls of the same operation therefore
        ''' all report through one handler and are distinguished only by the userState carried in
        ''' their results.
        ''' </summary>
        Private GetFoldersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFolderByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFolderFullPathOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFolderByPathOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFolderByFullPathOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' CreateFolderCloudWithType and CreateFolderCloud keep separate delegate fields although
        ''' their handlers look alike, because each handler raises a different event with a
        ''' different EventArgs type.
        ''' </summary>
        Private CreateFolderCloudWithTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateFolderCloudOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateFolderScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateFolderWithTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreatePersonalFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateRootFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFolderCloudOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateRootFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFolderV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFolderScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three password-related delegates work like the others. Their blocking counterparts
        ''' return String, String and Boolean instead of an XmlNode, but the handlers pass the raw
        ''' results array on either way.
        ''' </summary>
        Private SetFolderPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyFolderPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsProtectedFolderUnlockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyFolderTemplateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSysFoldersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQuotaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllWatermarksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddWatermarkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateWatermarkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteWatermarkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFolderAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFolderAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateFoldersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is True when the credential choice should be left alone: after any assignment
        ''' to the shadowed UseDefaultCredentials, or when the constructor found a non-local
        ''' endpoint. It is False only in the one state where the constructor itself switched
        ''' default credentials on for a localhost endpoint. The Url setter reads it to decide
        ''' whether it may undo that automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds a client pointed at the endpoint stored in settings and applies the localhost
        ''' credential rule. Nothing in this constructor sends a request.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url rather than MyBase.Url sends the settings value through the
            ' shadowed setter, so its credential check runs even here. The flag still holds its
            ' default, False, at this point.
            Me.Url = My.MySettings.Default.Nordatra_ClientAPI_WSFolders_Folders
            ' IsLocalFileSystemWebService builds a Uri from the URL, so a non-absolute settings
            ' value makes this line throw out of the constructor. With host localhost and port
            ' 8080 the test is True. With host localhost on port 80, or with any other host name,
            ' it is False.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets the flag to True as a side effect,
                ' which is why the next line has to run after this one.
                Me.UseDefaultCredentials = true
                ' Puts the flag back to False so the credentials count as automatic, and a later
                ' Url change to a non-local endpoint will switch them off again. Swapping these
                ' two lines would leave the flag True and the credentials stuck on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the base credential setting is not touched. Because the
                ' flag is now True and only the constructor ever sets it False, no later Url
                ' assignment will change UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code that holds this object
        ''' through a SoapHttpClientProtocol or other base-typed reference reaches the base Url
        ''' directly and skips the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The reset needs all three tests: the current endpoint is local, the constructor
                ' switched credentials on automatically, and the new endpoint is not local.
                ' Example: a client built with a localhost port-8080 endpoint and then pointed at
                ' a remote host passes all three, so default credentials go off. Moved to a
                ' localhost port-9000 endpoint instead, it fails the third test and they stay on.
                ' AndAlso stops at the first failed test, so the new URL is parsed only when the
                ' first two pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the flag stays False. Once the stored URL is no
                    ' longer local, the first test fails on every later assignment, so pointing
                    ' back at localhost does not switch default credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check because the first test has to see the old URL still
                ' held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this property hides the base one. An assignment made through a base-typed
        ''' reference changes the credentials without setting the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, counts as the caller's own choice, and from then
                ' on the Url setter leaves the credentials alone. Example: set to False right
                ' after construction with a localhost endpoint, the value stays False when the
                ' client later moves to a remote endpoint.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only from its private On...OperationCompleted handler
        ''' after the matching XxxAsync call finishes, with this client as sender. It is raised only
        ''' if a handler is attached at that moment. The blocking methods never raise these events.
        ''' </summary>
        Public Event GetFoldersCompleted As GetFoldersCompletedEventHandler
        
        Public Event GetFolderByIdCompleted As GetFolderByIdCompletedEventHandler
        
        Public Event GetFolderFullPathCompleted As GetFolderFullPathCompletedEventHandler
        
        Public Event GetFolderByPathCompleted As GetFolderByPathCompletedEventHandler
        
        Public Event GetFolderByFullPathCompleted As GetFolderByFullPathCompletedEventHandler
        
        Public Event CreateFolderCloudWithTypeCompleted As CreateFolderCloudWithTypeCompletedEventHandler
        
        Public Event CreateFolderCloudCompleted As CreateFolderCloudCompletedEventHandler
        
        Public Event CreateFolderScriptCompleted As CreateFolderScriptCompletedEventHandler
        
        Public Event CreateFolderWithTypeCompleted As CreateFolderWithTypeCompletedEventHandler
        
        Public Event CreatePersonalFolderCompleted As CreatePersonalFolderCompletedEventHandler
        
        Public Event CreateFolderCompleted As CreateFolderCompletedEventHandler
        
        Public Event CreateRootFolderCompleted As CreateRootFolderCompletedEventHandler
        
        Public Event UpdateFolderCloudCompleted As UpdateFolderCloudCompletedEventHandler
        
        Public Event UpdateRootFolderCompleted As UpdateRootFolderCompletedEventHandler
        
        Public Event UpdateFolderCompleted As UpdateFolderCompletedEventHandler
        
        Public Event UpdateFolderV2Completed As UpdateFolderV2CompletedEventHandler
        
        Public Event UpdateFolderScriptCompleted As UpdateFolderScriptCompletedEventHandler
        
        Public Event SetFolderPasswordCompleted As SetFolderPasswordCompletedEventHandler
        
        Public Event VerifyFolderPasswordCompleted As VerifyFolderPasswordCompletedEventHandler
        
        Public Event IsProtectedFolderUnlockCompleted As IsProtectedFolderUnlockCompletedEventHandler
        
        Public Event MoveFolderCompleted As MoveFolderCompletedEventHandler
        
        Public Event CopyFolderCompleted As CopyFolderCompletedEventHandler
        
        Public Event CopyFolderTemplateCompleted As CopyFolderTemplateCompletedEventHandler
        
        Public Event DeleteFolderCompleted As DeleteFolderCompletedEventHandler
        
        Public Event GetSysFoldersCompleted As GetSysFoldersCompletedEventHandler
        
        Public Event GetQuotaCompleted As GetQuotaCompletedEventHandler
        
        Public Event GetAllWatermarksCompleted As GetAllWatermarksCompletedEventHandler
        
        Public Event AddWatermarkCompleted As AddWatermarkCompletedEventHandler
        
        Public Event UpdateWatermarkCompleted As UpdateWatermarkCompletedEventHandler
        
        Public Event DeleteWatermarkCompleted As DeleteWatermarkCompletedEventHandler
        
        Public Event GetFolderAccessCompleted As GetFolderAccessCompletedEventHandler
        
        Public Event UpdateFolderAccessCompleted As UpdateFolderAccessCompletedEventHandler
        
        Public Event GetTemplateFoldersCompleted As GetTemplateFoldersCompletedEventHandler
        
        ''' <summary>
        ''' The binding is document/literal wrapped. The request is one element named GetFolders in
        ''' the service namespace, with child elements named after the parameters (fId, offset,
        ''' count), and the SOAPAction header carries the first string. Renaming a parameter
        ''' therefore changes the XML sent, even though every caller would still compile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetFolders", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolders(ByVal fId As Long, ByVal offset As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' match the method name exactly. It maps the object array onto the parameters by
            ' position. GetFolders(12, 0, 50) sends fId 12, offset 0 and count 50 and blocks the
            ' calling thread until the reply arrives. Faults and transport errors come back as
            ' exceptions, not as a result.
            Dim results() As Object = Me.Invoke("GetFolders", New Object() {fId, offset, count})
            ' results(0) holds the operation's single return value. CType only casts it: a value
            ' that is not an XmlNode raises InvalidCastException, and Nothing is returned to the
            ' caller as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The state-less overload passes Nothing as userState. A call started this way carries no
        ''' state for its Completed handler or for CancelAsync to match on.
        ''' </summary>
        Public Overloads Sub GetFoldersAsync(ByVal fId As Long, ByVal offset As Integer, ByVal count As Integer)
            Me.GetFoldersAsync(fId, offset, count, Nothing)
        End Sub
        
        Public Overloads Sub GetFoldersAsync(ByVal fId As Long, ByVal offset As Integer, ByVal count As Integer, ByVal userState As Object)
            ' The callback is created once and cached in GetFoldersOperationCompleted. Testing for
            ' Nothing first avoids building a delegate on every call and keeps one handler for all
            ' GetFolders async calls.
            If (Me.GetFoldersOperationCompleted Is Nothing) Then
                Me.GetFoldersOperationCompleted = AddressOf Me.OnGetFoldersOperationCompleted
            End If
            ' Takes the same argument array as the blocking call. InvokeAsync returns at once and
            ' later passes an InvokeCompletedEventArgs, holding the caller's userState, to the
            ' cached callback.
            Me.InvokeAsync("GetFolders", New Object() {fId, offset, count}, Me.GetFoldersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes Object because SendOrPostCallback has one Object parameter. The cast below assumes
        ''' the base hands over an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetFoldersOperationCompleted(ByVal arg As Object)
            ' GetFoldersCompletedEvent is the hidden delegate field Visual Basic declares behind
            ' the GetFoldersCompleted event. It is Nothing while no handler is attached, and then
            ' the results and any Error from the call are dropped without notice.
            If (Not (Me.GetFoldersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four parts go into the event args, so a handler can test Error and Cancelled
                ' before it touches the result. The args object is built only when someone is
                ' listening.
                RaiseEvent GetFoldersCompleted(Me, New GetFoldersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation has a single parameter, so the GetFolderById wrapper element has one
        ''' child, fId, serialized from a Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetFolderById", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderById(ByVal fId As Long) As System.Xml.XmlNode
            ' GetFolderById(42) builds the one-element array {42}. The array's length and order
            ' have to stay in step with the parameter list, because Invoke reads it by position.
            Dim results() As Object = Me.Invoke("GetFolderById", New Object() {fId})
            ' Hands back the reply content as an XmlNode, or Nothing when results(0) is Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetFolderByIdAsync(ByVal fId As Long)
            ' Forwards with Nothing as state. Overlapping calls started this way all report with
            ' the same Nothing state, so a handler cannot tell their results apart by state.
            Me.GetFolderByIdAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub GetFolderByIdAsync(ByVal fId As Long, ByVal userState As Object)
            ' After the first call, the field keeps the delegate for the life of the client, and
            ' later calls skip this assignment.
            If (Me.GetFolderByIdOperationCompleted Is Nothing) Then
                Me.GetFolderByIdOperationCompleted = AddressOf Me.OnGetFolderByIdOperationCompleted
            End If
            ' Passes the cached delegate and the caller's state. OnGetFolderByIdOperationCompleted
            ' runs when the base class reports completion.
            Me.InvokeAsync("GetFolderById", New Object() {fId}, Me.GetFolderByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFolderByIdOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the node fetched by this call is discarded, so
            ' GetFolderByIdCompleted has to be attached before the call completes.
            If (Not (Me.GetFolderByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetFolderByIdCompletedEventArgs from the whole results array rather than
                ' only results(0), so reading the typed result happens inside that args type.
                RaiseEvent GetFolderByIdCompleted(Me, New GetFolderByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has the same one-Long shape as GetFolderById but a distinct SOAPAction and
        ''' wrapper element, so the service treats it as a separate operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetFolderFullPath", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderFullPath(ByVal fId As Long) As System.Xml.XmlNode
            ' Sends only fId. The answer is typed XmlNode, not String, so callers read it from the
            ' returned node.
            Dim results() As Object = Me.Invoke("GetFolderFullPath", New Object() {fId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Delegates to the two-argument overload with Nothing as state.
        ''' </summary>
        Public Overloads Sub GetFolderFullPathAsync(ByVal fId As Long)
            Me.GetFolderFullPathAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub GetFolderFullPathAsync(ByVal fId As Long, ByVal userState As Object)
            ' Binds GetFolderFullPathOperationCompleted to its handler the first time any
            ' GetFolderFullPath async call runs.
            If (Me.GetFolderFullPathOperationCompleted Is Nothing) Then
                Me.GetFolderFullPathOperationCompleted = AddressOf Me.OnGetFolderFullPathOperationCompleted
            End If
            ' The single-element argument array matches the blocking call exactly, so both paths
            ' send identical requests.
            Me.InvokeAsync("GetFolderFullPath", New Object() {fId}, Me.GetFolderFullPathOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFolderFullPathOperationCompleted(ByVal arg As Object)
            ' RaiseEvent alone would already do nothing without subscribers. Testing the backing
            ' field first also skips the cast and the args allocation in that case.
            If (Not (Me.GetFolderFullPathCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args keep the caller's userState, which is the only way to match this
                ' completion to the call that started it when several are in flight.
                RaiseEvent GetFolderFullPathCompleted(Me, New GetFolderFullPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries rootFolderId and path as two sibling elements, in that order, inside
        ''' a GetFolderByPath wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetFolderByPath", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderByPath(ByVal rootFolderId As Long, ByVal path As String) As System.Xml.XmlNode
            ' GetFolderByPath(7, "Archive") builds {7, "Archive"}. The Long and the String must
            ' keep the declared order, since Invoke pairs values with parameters by position.
            Dim results() As Object = Me.Invoke("GetFolderByPath", New Object() {rootFolderId, path})
            ' A reply that holds no node gives Nothing here, so callers need a Nothing check
            ' before navigating the result.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The state-less form of GetFolderByPathAsync forwards both arguments unchanged and adds
        ''' Nothing as state.
        ''' </summary>
        Public Overloads Sub GetFolderByPathAsync(ByVal rootFolderId As Long, ByVal path As String)
            Me.GetFolderByPathAsync(rootFolderId, path, Nothing)
        End Sub
        
        Public Overloads Sub GetFolderByPathAsync(ByVal rootFolderId As Long, ByVal path As String, ByVal userState As Object)
            ' Caches the delegate on first use, as the other async methods do.
            If (Me.GetFolderByPathOperationCompleted Is Nothing) Then
                Me.GetFolderByPathOperationCompleted = AddressOf Me.OnGetFolderByPathOperationCompleted
            End If
            ' rootFolderId and path are placed in the same positions as in the blocking call.
            Me.InvokeAsync("GetFolderByPath", New Object() {rootFolderId, path}, Me.GetFolderByPathOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFolderByPathOperationCompleted(ByVal arg As Object)
            ' Without a GetFolderByPathCompleted subscriber, even a failed lookup passes
            ' unnoticed, because the Error is never surfaced.
            If (Not (Me.GetFolderByPathCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event synchronously inside this handler, so a slow subscriber delays
                ' whatever the base class does after calling back.
                RaiseEvent GetFolderByPathCompleted(Me, New GetFolderByPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes only a path string and no root id, unlike GetFolderByPath. The
        ''' request holds a single path element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetFolderByFullPath", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderByFullPath(ByVal path As String) As System.Xml.XmlNode
            ' GetFolderByFullPath("Archive") sends the one-element array {"Archive"}.
            Dim results() As Object = Me.Invoke("GetFolderByFullPath", New Object() {path})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as the state for callers that do not need to match completions.
        ''' </summary>
        Public Overloads Sub GetFolderByFullPathAsync(ByVal path As String)
            Me.GetFolderByFullPathAsync(path, Nothing)
        End Sub
        
        Public Overloads Sub GetFolderByFullPathAsync(ByVal path As String, ByVal userState As Object)
            ' Creates the GetFolderByFullPath callback only once per client instance.
            If (Me.GetFolderByFullPathOperationCompleted Is Nothing) Then
                Me.GetFolderByFullPathOperationCompleted = AddressOf Me.OnGetFolderByFullPathOperationCompleted
            End If
            ' Uses the same wrapper element and SOAPAction as the blocking method, because both
            ' take them from the attribute on GetFolderByFullPath.
            Me.InvokeAsync("GetFolderByFullPath", New Object() {path}, Me.GetFolderByFullPathOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFolderByFullPathOperationCompleted(ByVal arg As Object)
            ' Fires only for calls started through GetFolderByFullPathAsync. Calls through the
            ' blocking method return their node directly.
            If (Not (Me.GetFolderByFullPathCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, Error, Cancelled flag and userState are passed through
                ' untouched into GetFolderByFullPathCompletedEventArgs.
                RaiseEvent GetFolderByFullPathCompleted(Me, New GetFolderByFullPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has seven elements. The first six mirror CreateFolderCloud and folderType,
        ''' an Integer, is appended last, so the two operations differ on the wire only by that
        ''' element and their SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CreateFolderCloudWithType", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateFolderCloudWithType(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean, ByVal folderType As Integer) As System.Xml.XmlNode
            ' Example: CreateFolderCloudWithType(10, 3, "Reports", "Quarterly", "name", True, 2)
            ' sends {10, 3, "Reports", "Quarterly", "name", True, 2}. Strings and Booleans are
            ' serialized in the positions shown.
            Dim results() As Object = Me.Invoke("CreateFolderCloudWithType", New Object() {fId, iId, name, desc, sortField, sortMethod, folderType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards all seven arguments and adds Nothing as state.
        ''' </summary>
        Public Overloads Sub CreateFolderCloudWithTypeAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean, ByVal folderType As Integer)
            Me.CreateFolderCloudWithTypeAsync(fId, iId, name, desc, sortField, sortMethod, folderType, Nothing)
        End Sub
        
        Public Overloads Sub CreateFolderCloudWithTypeAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean, ByVal folderType As Integer, ByVal userState As Object)
            ' This delegate is separate from the one used by CreateFolderCloudAsync, so each
            ' operation's completion reaches its own event.
            If (Me.CreateFolderCloudWithTypeOperationCompleted Is Nothing) Then
                Me.CreateFolderCloudWithTypeOperationCompleted = AddressOf Me.OnCreateFolderCloudWithTypeOperationCompleted
            End If
            ' The argument order must match the blocking call's array element for element. A
            ' change made in one place only would send mismatched requests.
            Me.InvokeAsync("CreateFolderCloudWithType", New Object() {fId, iId, name, desc, sortField, sortMethod, folderType}, Me.CreateFolderCloudWithTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateFolderCloudWithTypeOperationCompleted(ByVal arg As Object)
            ' When nothing listens, the created folder's node is lost for this async call.
            If (Not (Me.CreateFolderCloudWithTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds CreateFolderCloudWithTypeCompletedEventArgs from the base completion
                ' data, with this client as sender.
                RaiseEvent CreateFolderCloudWithTypeCompleted(Me, New CreateFolderCloudWithTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has six elements: fId, iId, name, desc, sortField and the Boolean
        ''' sortMethod.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CreateFolderCloud", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateFolderCloud(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean) As System.Xml.XmlNode
            ' The name and desc arguments are both String, so swapping them still compiles and
            ' sends the values in the wrong elements.
            Dim results() As Object = Me.Invoke("CreateFolderCloud", New Object() {fId, iId, name, desc, sortField, sortMethod})
            ' The created folder comes back as an XmlNode, or Nothing if results(0) is Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards the six arguments with Nothing as the state object.
        ''' </summary>
        Public Overloads Sub CreateFolderCloudAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean)
            Me.CreateFolderCloudAsync(fId, iId, name, desc, sortField, sortMethod, Nothing)
        End Sub
        
        Public Overloads Sub CreateFolderCloudAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean, ByVal userState As Object)
            ' Lazily wires CreateFolderCloudOperationCompleted to
            ' OnCreateFolderCloudOperationCompleted.
            If (Me.CreateFolderCloudOperationCompleted Is Nothing) Then
                Me.CreateFolderCloudOperationCompleted = AddressOf Me.OnCreateFolderCloudOperationCompleted
            End If
            ' Starts the call and returns at once. Results reach CreateFolderCloudCompleted
            ' subscribers later through the handler below.
            Me.InvokeAsync("CreateFolderCloud", New Object() {fId, iId, name, desc, sortField, sortMethod}, Me.CreateFolderCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateFolderCloudOperationCompleted(ByVal arg As Object)
            ' The backing-field test keeps a completion with no listeners from allocating event
            ' args.
            If (Not (Me.CreateFolderCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive Cancelled and Error alongside the results, and should check
                ' them before reading any folder data.
                RaiseEvent CreateFolderCloudCompleted(Me, New CreateFolderCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has fifteen elements. The last one, props, is an XmlNode and is written into
        ''' the request as XML under a props element rather than as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CreateFolderScript", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateFolderScript(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal props As System.Xml.XmlNode) As System.Xml.XmlNode
            ' Four of these parameters (maxMajorVersion, maxMinorVersion, qsId, ruleId) are
            ' String. Reordering any of them here still compiles but sends each value under the
            ' wrong element name.
            Dim results() As Object = Me.Invoke("CreateFolderScript", New Object() {fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, props})
            ' Casts the reply to XmlNode; the CreateFolderScript result is not parsed further
            ' here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The sixteen-parameter overload is reached with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateFolderScriptAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal props As System.Xml.XmlNode)
            Me.CreateFolderScriptAsync(fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, props, Nothing)
        End Sub
        
        Public Overloads Sub CreateFolderScriptAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal props As System.Xml.XmlNode, ByVal userState As Object)
            ' Caches the CreateFolderScript callback the first time it is needed.
            If (Me.CreateFolderScriptOperationCompleted Is Nothing) Then
                Me.CreateFolderScriptOperationCompleted = AddressOf Me.OnCreateFolderScriptOperationCompleted
            End If
            ' The XmlNode in props is passed by reference into the argument array, and the base
            ' class serializes it when the request is written.
            Me.InvokeAsync("CreateFolderScript", New Object() {fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, props}, Me.CreateFolderScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateFolderScriptOperationCompleted(ByVal arg As Object)
            ' No subscriber means both the result and any fault from this script-style creation
            ' are dropped.
            If (Not (Me.CreateFolderScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Creates CreateFolderScriptCompletedEventArgs from the four completion values.
                RaiseEvent CreateFolderScriptCompleted(Me, New CreateFolderScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has seventeen elements. folderType and defaultFormId sit right after desc
        ''' and before sortField, which differs from the CreateFolder order, so argument lists
        ''' cannot be copied between the two unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CreateFolderWithType", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateFolderWithType(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal folderType As Integer, ByVal defaultFormId As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal da As String) As System.Xml.XmlNode
            ' Example positions: folderType is index 4 and defaultFormId index 5 in this array,
            ' while sortField is index 4 in CreateFolder's array.
            Dim results() As Object = Me.Invoke("CreateFolderWithType", New Object() {fId, iId, name, desc, folderType, defaultFormId, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, da})
            ' Returns the new folder node from results(0).
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The state-less form passes all seventeen arguments along and adds Nothing.
        ''' </summary>
        Public Overloads Sub CreateFolderWithTypeAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal folderType As Integer, ByVal defaultFormId As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal da As String)
            Me.CreateFolderWithTypeAsync(fId, iId, name, desc, folderType, defaultFormId, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, da, Nothing)
        End Sub
        
        Public Overloads Sub CreateFolderWithTypeAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal folderType As Integer, ByVal defaultFormId As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal da As String, ByVal userState As Object)
            ' First use assigns the delegate. Later CreateFolderWithType async calls reuse it.
            If (Me.CreateFolderWithTypeOperationCompleted Is Nothing) Then
                Me.CreateFolderWithTypeOperationCompleted = AddressOf Me.OnCreateFolderWithTypeOperationCompleted
            End If
            ' Must list the same seventeen values in the same order as the blocking call above.
            Me.InvokeAsync("CreateFolderWithType", New Object() {fId, iId, name, desc, folderType, defaultFormId, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, da}, Me.CreateFolderWithTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateFolderWithTypeOperationCompleted(ByVal arg As Object)
            ' Completion is silently ignored while CreateFolderWithTypeCompleted has no handlers.
            If (Not (Me.CreateFolderWithTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries the results array and error state of the finished call to
                ' subscribers.
                RaiseEvent CreateFolderWithTypeCompleted(Me, New CreateFolderWithTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the smallest creation request, with three elements: fId, iId and name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CreatePersonalFolder", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreatePersonalFolder(ByVal fId As Long, ByVal iId As Long, ByVal name As String) As System.Xml.XmlNode
            ' CreatePersonalFolder(10, 3, "Notes") sends {10, 3, "Notes"}.
            Dim results() As Object = Me.Invoke("CreatePersonalFolder", New Object() {fId, iId, name})
            ' Hands the caller the reply node, or Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing as state and forwards to the four-argument overload.
        ''' </summary>
        Public Overloads Sub CreatePersonalFolderAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String)
            Me.CreatePersonalFolderAsync(fId, iId, name, Nothing)
        End Sub
        
        Public Overloads Sub CreatePersonalFolderAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal userState As Object)
            ' Sets up the CreatePersonalFolder completion delegate once.
            If (Me.CreatePersonalFolderOperationCompleted Is Nothing) Then
                Me.CreatePersonalFolderOperationCompleted = AddressOf Me.OnCreatePersonalFolderOperationCompleted
            End If
            ' The three values go out in the same positions as in the blocking call.
            Me.InvokeAsync("CreatePersonalFolder", New Object() {fId, iId, name}, Me.CreatePersonalFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreatePersonalFolderOperationCompleted(ByVal arg As Object)
            ' Skips all work when CreatePersonalFolderCompleted has no listeners.
            If (Not (Me.CreatePersonalFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data on with this instance as sender.
                RaiseEvent CreatePersonalFolderCompleted(Me, New CreatePersonalFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has fifteen elements. The first fourteen match CreateFolderScript, and the
        ''' last is wmId as a String instead of props as an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CreateFolder", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateFolder(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String) As System.Xml.XmlNode
            ' Every element from fId through ruleId sits at the same index as in
            ' CreateFolderScript, and only index 14 differs in name and type.
            Dim results() As Object = Me.Invoke("CreateFolder", New Object() {fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId})
            ' The resulting folder node is returned uncast beyond XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState on the caller's behalf.
        ''' </summary>
        Public Overloads Sub CreateFolderAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String)
            Me.CreateFolderAsync(fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId, Nothing)
        End Sub
        
        Public Overloads Sub CreateFolderAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String, ByVal userState As Object)
            ' Caches the CreateFolder callback on the first async call.
            If (Me.CreateFolderOperationCompleted Is Nothing) Then
                Me.CreateFolderOperationCompleted = AddressOf Me.OnCreateFolderOperationCompleted
            End If
            ' The array must keep wmId in last place to line up with the fifteenth parameter.
            Me.InvokeAsync("CreateFolder", New Object() {fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId}, Me.CreateFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateFolderOperationCompleted(ByVal arg As Object)
            ' Returns quietly if nobody has attached to CreateFolderCompleted.
            If (Not (Me.CreateFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds CreateFolderCompletedEventArgs so subscribers see Error and Cancelled
                ' with the results.
                RaiseEvent CreateFolderCompleted(Me, New CreateFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The signature is identical to CreateFolder and only the operation name and SOAPAction
        ''' differ, so calling one in place of the other compiles without complaint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CreateRootFolder", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateRootFolder(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String) As System.Xml.XmlNode
            ' The argument array matches CreateFolder's element for element; the wrapper element
            ' name, CreateRootFolder, is what changes.
            Dim results() As Object = Me.Invoke("CreateRootFolder", New Object() {fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId})
            ' The root folder node is returned from results(0).
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards fifteen arguments and Nothing.
        ''' </summary>
        Public Overloads Sub CreateRootFolderAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String)
            Me.CreateRootFolderAsync(fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId, Nothing)
        End Sub
        
        Public Overloads Sub CreateRootFolderAsync(ByVal fId As Long, ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String, ByVal userState As Object)
            ' Binds the CreateRootFolder handler on first use.
            If (Me.CreateRootFolderOperationCompleted Is Nothing) Then
                Me.CreateRootFolderOperationCompleted = AddressOf Me.OnCreateRootFolderOperationCompleted
            End If
            ' Starts the root-folder creation without blocking the caller.
            Me.InvokeAsync("CreateRootFolder", New Object() {fId, iId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId}, Me.CreateRootFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateRootFolderOperationCompleted(ByVal arg As Object)
            ' Without a CreateRootFolderCompleted subscriber, the outcome of this call is not
            ' observable.
            If (Not (Me.CreateRootFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreateRootFolderCompleted with the completed call's data.
                RaiseEvent CreateRootFolderCompleted(Me, New CreateRootFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The update request has five elements and no iId, unlike the creation calls. fId
        ''' identifies the folder to change.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/UpdateFolderCloud", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFolderCloud(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean) As System.Xml.XmlNode
            ' UpdateFolderCloud(10, "Reports", "Quarterly", "name", False) sends {10, "Reports",
            ' "Quarterly", "name", False}.
            Dim results() As Object = Me.Invoke("UpdateFolderCloud", New Object() {fId, name, desc, sortField, sortMethod})
            ' Returns the service's reply node for the update.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as state for the five-argument form.
        ''' </summary>
        Public Overloads Sub UpdateFolderCloudAsync(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean)
            Me.UpdateFolderCloudAsync(fId, name, desc, sortField, sortMethod, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFolderCloudAsync(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortMethod As Boolean, ByVal userState As Object)
            ' Assigns the UpdateFolderCloud delegate once.
            If (Me.UpdateFolderCloudOperationCompleted Is Nothing) Then
                Me.UpdateFolderCloudOperationCompleted = AddressOf Me.OnUpdateFolderCloudOperationCompleted
            End If
            ' The argument positions are shared with the blocking method and must change together
            ' with it.
            Me.InvokeAsync("UpdateFolderCloud", New Object() {fId, name, desc, sortField, sortMethod}, Me.UpdateFolderCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFolderCloudOperationCompleted(ByVal arg As Object)
            ' Drops the completion when no UpdateFolderCloudCompleted handler is attached.
            If (Not (Me.UpdateFolderCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the results and error state into UpdateFolderCloudCompletedEventArgs.
                RaiseEvent UpdateFolderCloudCompleted(Me, New UpdateFolderCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has fourteen elements: CreateRootFolder's list without iId, with fId first
        ''' and wmId last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/UpdateRootFolder", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRootFolder(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String) As System.Xml.XmlNode
            ' Index 0 is fId and index 13 is wmId; everything between follows the declared order.
            Dim results() As Object = Me.Invoke("UpdateRootFolder", New Object() {fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId})
            ' The updated root folder comes back as an XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateRootFolderAsync(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String)
            Me.UpdateRootFolderAsync(fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId, Nothing)
        End Sub
        
        Public Overloads Sub UpdateRootFolderAsync(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String, ByVal userState As Object)
            ' Creates the UpdateRootFolder callback the first time it is needed.
            If (Me.UpdateRootFolderOperationCompleted Is Nothing) Then
                Me.UpdateRootFolderOperationCompleted = AddressOf Me.OnUpdateRootFolderOperationCompleted
            End If
            ' Uses the same fourteen-element array shape as the blocking call.
            Me.InvokeAsync("UpdateRootFolder", New Object() {fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId}, Me.UpdateRootFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRootFolderOperationCompleted(ByVal arg As Object)
            ' Ignores completion when no handler listens for UpdateRootFolderCompleted.
            If (Not (Me.UpdateRootFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the completed call's results.
                RaiseEvent UpdateRootFolderCompleted(Me, New UpdateRootFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has thirteen elements: UpdateRootFolder's list without wmId, ending at
        ''' ruleId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/UpdateFolder", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFolder(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String) As System.Xml.XmlNode
            ' UpdateFolder sends no watermark element at all, so a wmId cannot be changed through
            ' this method.
            Dim results() As Object = Me.Invoke("UpdateFolder", New Object() {fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId})
            ' Returns the reply node for the updated folder.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards the thirteen arguments with Nothing.
        ''' </summary>
        Public Overloads Sub UpdateFolderAsync(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String)
            Me.UpdateFolderAsync(fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFolderAsync(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal userState As Object)
            ' Lazily creates the UpdateFolder delegate.
            If (Me.UpdateFolderOperationCompleted Is Nothing) Then
                Me.UpdateFolderOperationCompleted = AddressOf Me.OnUpdateFolderOperationCompleted
            End If
            ' The positional array must stay aligned with the thirteen declared parameters.
            Me.InvokeAsync("UpdateFolder", New Object() {fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId}, Me.UpdateFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFolderOperationCompleted(ByVal arg As Object)
            ' No listeners means the update's result and any Error vanish.
            If (Not (Me.UpdateFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands UpdateFolderCompleted the finished call's data.
                RaiseEvent UpdateFolderCompleted(Me, New UpdateFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is UpdateFolder's thirteen elements plus defaultAccess, a String, as the
        ''' fourteenth, sent under its own UpdateFolderV2 wrapper and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/UpdateFolderV2", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFolderV2(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal defaultAccess As String) As System.Xml.XmlNode
            ' defaultAccess is the last array element, at index 13.
            Dim results() As Object = Me.Invoke("UpdateFolderV2", New Object() {fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, defaultAccess})
            ' The reply node is returned as-is.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Nothing is appended as the state argument.
        ''' </summary>
        Public Overloads Sub UpdateFolderV2Async(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal defaultAccess As String)
            Me.UpdateFolderV2Async(fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, defaultAccess, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFolderV2Async(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal defaultAccess As String, ByVal userState As Object)
            ' Sets the UpdateFolderV2 callback on first async use.
            If (Me.UpdateFolderV2OperationCompleted Is Nothing) Then
                Me.UpdateFolderV2OperationCompleted = AddressOf Me.OnUpdateFolderV2OperationCompleted
            End If
            ' The fourteen values go in the same order as in the blocking UpdateFolderV2.
            Me.InvokeAsync("UpdateFolderV2", New Object() {fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, defaultAccess}, Me.UpdateFolderV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFolderV2OperationCompleted(ByVal arg As Object)
            ' Exits early when UpdateFolderV2Completed has no subscribers.
            If (Not (Me.UpdateFolderV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args carry Results, Error, Cancelled and the caller's state.
                RaiseEvent UpdateFolderV2Completed(Me, New UpdateFolderV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has sixteen elements and the two trailing parameters, props and da, are
        ''' XmlNode values. Both are written into the request as XML fragments rather than strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/UpdateFolderScript", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFolderScript(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String, ByVal props As System.Xml.XmlNode, ByVal da As System.Xml.XmlNode) As System.Xml.XmlNode
            ' wmId sits at index 13, props at 14 and da at 15; mixing up the two XmlNode arguments
            ' still compiles.
            Dim results() As Object = Me.Invoke("UpdateFolderScript", New Object() {fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId, props, da})
            ' Returns the reply node for the scripted update.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing after the sixteen arguments.
        ''' </summary>
        Public Overloads Sub UpdateFolderScriptAsync(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String, ByVal props As System.Xml.XmlNode, ByVal da As System.Xml.XmlNode)
            Me.UpdateFolderScriptAsync(fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId, props, da, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFolderScriptAsync(ByVal fId As Long, ByVal name As String, ByVal desc As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal isFilterByOwner As Boolean, ByVal enableMinorVersion As Boolean, ByVal maxMajorVersion As String, ByVal maxMinorVersion As String, ByVal showPageCount As Boolean, ByVal isPropagateIndex As Boolean, ByVal qsId As String, ByVal ruleId As String, ByVal wmId As String, ByVal props As System.Xml.XmlNode, ByVal da As System.Xml.XmlNode, ByVal userState As Object)
            ' Caches the UpdateFolderScript callback.
            If (Me.UpdateFolderScriptOperationCompleted Is Nothing) Then
                Me.UpdateFolderScriptOperationCompleted = AddressOf Me.OnUpdateFolderScriptOperationCompleted
            End If
            ' Both XmlNode arguments go into the array by reference and are serialized when the
            ' request is sent.
            Me.InvokeAsync("UpdateFolderScript", New Object() {fId, name, desc, sortField, sortAsc, isFilterByOwner, enableMinorVersion, maxMajorVersion, maxMinorVersion, showPageCount, isPropagateIndex, qsId, ruleId, wmId, props, da}, Me.UpdateFolderScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFolderScriptOperationCompleted(ByVal arg As Object)
            ' Completion is discarded when nobody handles UpdateFolderScriptCompleted.
            If (Not (Me.UpdateFolderScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the completion event with the call's outcome.
                RaiseEvent UpdateFolderScriptCompleted(Me, New UpdateFolderScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation returns a String rather than an XmlNode, and the request carries fId and
        ''' three password strings in the order old, new, confirm.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/SetFolderPassword", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetFolderPassword(ByVal fId As Long, ByVal oldPassword As String, ByVal newPassword As String, ByVal newPasswordConfirm As String) As String
            ' The client does not compare newPassword with newPasswordConfirm; both go to the
            ' service as given.
            Dim results() As Object = Me.Invoke("SetFolderPassword", New Object() {fId, oldPassword, newPassword, newPasswordConfirm})
            ' CType to String gives the reply text, or Nothing when results(0) is Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the four arguments with Nothing as state.
        ''' </summary>
        Public Overloads Sub SetFolderPasswordAsync(ByVal fId As Long, ByVal oldPassword As String, ByVal newPassword As String, ByVal newPasswordConfirm As String)
            Me.SetFolderPasswordAsync(fId, oldPassword, newPassword, newPasswordConfirm, Nothing)
        End Sub
        
        Public Overloads Sub SetFolderPasswordAsync(ByVal fId As Long, ByVal oldPassword As String, ByVal newPassword As String, ByVal newPasswordConfirm As String, ByVal userState As Object)
            ' Creates the SetFolderPassword delegate once per client.
            If (Me.SetFolderPasswordOperationCompleted Is Nothing) Then
                Me.SetFolderPasswordOperationCompleted = AddressOf Me.OnSetFolderPasswordOperationCompleted
            End If
            ' The argument order matches the blocking call, so old and new passwords cannot be
            ' swapped without changing both places.
            Me.InvokeAsync("SetFolderPassword", New Object() {fId, oldPassword, newPassword, newPasswordConfirm}, Me.SetFolderPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetFolderPasswordOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the service's answer is never seen.
            If (Not (Me.SetFolderPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SetFolderPasswordCompletedEventArgs from the results array rather than a
                ' typed String.
                RaiseEvent SetFolderPasswordCompleted(Me, New SetFolderPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries two elements, fId and password, and the reply is a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/VerifyFolderPassword", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyFolderPassword(ByVal fId As Long, ByVal password As String) As String
            ' VerifyFolderPassword(10, value) sends {10, value} and blocks until the service
            ' answers.
            Dim results() As Object = Me.Invoke("VerifyFolderPassword", New Object() {fId, password})
            ' Returns the reply text; its meaning is decided by the service.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The state-less overload adds Nothing.
        ''' </summary>
        Public Overloads Sub VerifyFolderPasswordAsync(ByVal fId As Long, ByVal password As String)
            Me.VerifyFolderPasswordAsync(fId, password, Nothing)
        End Sub
        
        Public Overloads Sub VerifyFolderPasswordAsync(ByVal fId As Long, ByVal password As String, ByVal userState As Object)
            ' Binds the VerifyFolderPassword callback on first use.
            If (Me.VerifyFolderPasswordOperationCompleted Is Nothing) Then
                Me.VerifyFolderPasswordOperationCompleted = AddressOf Me.OnVerifyFolderPasswordOperationCompleted
            End If
            ' Starts the verification without waiting for the answer.
            Me.InvokeAsync("VerifyFolderPassword", New Object() {fId, password}, Me.VerifyFolderPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnVerifyFolderPasswordOperationCompleted(ByVal arg As Object)
            ' Skips raising when no one subscribes to VerifyFolderPasswordCompleted.
            If (Not (Me.VerifyFolderPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome on to subscribers.
                RaiseEvent VerifyFolderPasswordCompleted(Me, New VerifyFolderPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the only operation here whose blocking form returns a Boolean. The request
        ''' carries just fId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/IsProtectedFolderUnlock", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsProtectedFolderUnlock(ByVal fId As Long) As Boolean
            ' IsProtectedFolderUnlock(10) sends {10}.
            Dim results() As Object = Me.Invoke("IsProtectedFolderUnlock", New Object() {fId})
            ' results(0) is converted to Boolean by CType, so the reply must deserialize as a
            ' Boolean or the conversion throws.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards fId with Nothing as state.
        ''' </summary>
        Public Overloads Sub IsProtectedFolderUnlockAsync(ByVal fId As Long)
            Me.IsProtectedFolderUnlockAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub IsProtectedFolderUnlockAsync(ByVal fId As Long, ByVal userState As Object)
            ' Sets the IsProtectedFolderUnlock delegate the first time.
            If (Me.IsProtectedFolderUnlockOperationCompleted Is Nothing) Then
                Me.IsProtectedFolderUnlockOperationCompleted = AddressOf Me.OnIsProtectedFolderUnlockOperationCompleted
            End If
            ' Same single-element array as the blocking call.
            Me.InvokeAsync("IsProtectedFolderUnlock", New Object() {fId}, Me.IsProtectedFolderUnlockOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsProtectedFolderUnlockOperationCompleted(ByVal arg As Object)
            ' The Boolean answer is lost when no handler is attached.
            If (Not (Me.IsProtectedFolderUnlockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises IsProtectedFolderUnlockCompleted with the raw results array.
                RaiseEvent IsProtectedFolderUnlockCompleted(Me, New IsProtectedFolderUnlockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The third parameter is an RDSecuMoveOption value, which XmlSerializer writes into the
        ''' request under a para element after fId and newParentId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/MoveFolder", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MoveFolder(ByVal fId As Long, ByVal newParentId As Long, ByVal para As RDSecuMoveOption) As System.Xml.XmlNode
            ' MoveFolder(10, 20, option) sends {10, 20, option}; the option object is serialized
            ' when the request is written.
            Dim results() As Object = Me.Invoke("MoveFolder", New Object() {fId, newParentId, para})
            ' Returns the reply node for the moved folder.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing after the three arguments.
        ''' </summary>
        Public Overloads Sub MoveFolderAsync(ByVal fId As Long, ByVal newParentId As Long, ByVal para As RDSecuMoveOption)
            Me.MoveFolderAsync(fId, newParentId, para, Nothing)
        End Sub
        
        Public Overloads Sub MoveFolderAsync(ByVal fId As Long, ByVal newParentId As Long, ByVal para As RDSecuMoveOption, ByVal userState As Object)
            ' Caches the MoveFolder completion delegate.
            If (Me.MoveFolderOperationCompleted Is Nothing) Then
                Me.MoveFolderOperationCompleted = AddressOf Me.OnMoveFolderOperationCompleted
            End If
            ' The move option keeps position 2 in the array, matching the parameter list.
            Me.InvokeAsync("MoveFolder", New Object() {fId, newParentId, para}, Me.MoveFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnMoveFolderOperationCompleted(ByVal arg As Object)
            ' No MoveFolderCompleted handler means the move's outcome goes unreported.
            If (Not (Me.MoveFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the event args from the completion data.
                RaiseEvent MoveFolderCompleted(Me, New MoveFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has two Long elements, fId and newParentId, and no option argument, unlike
        ''' MoveFolder.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CopyFolder", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyFolder(ByVal fId As Long, ByVal newParentId As Long) As System.Xml.XmlNode
            ' CopyFolder(10, 20) sends {10, 20}.
            Dim results() As Object = Me.Invoke("CopyFolder", New Object() {fId, newParentId})
            ' Returns the reply node for the copy.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards both ids and Nothing.
        ''' </summary>
        Public Overloads Sub CopyFolderAsync(ByVal fId As Long, ByVal newParentId As Long)
            Me.CopyFolderAsync(fId, newParentId, Nothing)
        End Sub
        
        Public Overloads Sub CopyFolderAsync(ByVal fId As Long, ByVal newParentId As Long, ByVal userState As Object)
            ' Binds the CopyFolder callback once.
            If (Me.CopyFolderOperationCompleted Is Nothing) Then
                Me.CopyFolderOperationCompleted = AddressOf Me.OnCopyFolderOperationCompleted
            End If
            ' Both ids go in the same order as in the blocking call.
            Me.InvokeAsync("CopyFolder", New Object() {fId, newParentId}, Me.CopyFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyFolderOperationCompleted(ByVal arg As Object)
            ' Completion is ignored when CopyFolderCompleted has no subscribers.
            If (Not (Me.CopyFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the copy's outcome.
                RaiseEvent CopyFolderCompleted(Me, New CopyFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first parameter is tId rather than fId, followed by newParentId and an XmlNode named
        ''' paras, written as XML into the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/CopyFolderTemplate", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyFolderTemplate(ByVal tId As Long, ByVal newParentId As Long, ByVal paras As System.Xml.XmlNode) As System.Xml.XmlNode
            ' CopyFolderTemplate(5, 20, node) sends {5, 20, node}.
            Dim results() As Object = Me.Invoke("CopyFolderTemplate", New Object() {tId, newParentId, paras})
            ' Returns the reply node from results(0).
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub CopyFolderTemplateAsync(ByVal tId As Long, ByVal newParentId As Long, ByVal paras As System.Xml.XmlNode)
            Me.CopyFolderTemplateAsync(tId, newParentId, paras, Nothing)
        End Sub
        
        Public Overloads Sub CopyFolderTemplateAsync(ByVal tId As Long, ByVal newParentId As Long, ByVal paras As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the CopyFolderTemplate delegate on first use.
            If (Me.CopyFolderTemplateOperationCompleted Is Nothing) Then
                Me.CopyFolderTemplateOperationCompleted = AddressOf Me.OnCopyFolderTemplateOperationCompleted
            End If
            ' paras keeps the third position to match the declared parameters.
            Me.InvokeAsync("CopyFolderTemplate", New Object() {tId, newParentId, paras}, Me.CopyFolderTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyFolderTemplateOperationCompleted(ByVal arg As Object)
            ' The result is discarded without a CopyFolderTemplateCompleted handler.
            If (Not (Me.CopyFolderTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completed call's data to subscribers.
                RaiseEvent CopyFolderTemplateCompleted(Me, New CopyFolderTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries only fId and the reply is a String rather than a node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/DeleteFolder", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteFolder(ByVal fId As Long) As String
            ' DeleteFolder(10) sends {10} and blocks until the service answers.
            Dim results() As Object = Me.Invoke("DeleteFolder", New Object() {fId})
            ' Returns the reply text, or Nothing when results(0) is Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as state.
        ''' </summary>
        Public Overloads Sub DeleteFolderAsync(ByVal fId As Long)
            Me.DeleteFolderAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteFolderAsync(ByVal fId As Long, ByVal userState As Object)
            ' Caches the DeleteFolder callback.
            If (Me.DeleteFolderOperationCompleted Is Nothing) Then
                Me.DeleteFolderOperationCompleted = AddressOf Me.OnDeleteFolderOperationCompleted
            End If
            ' Starts the delete and returns immediately.
            Me.InvokeAsync("DeleteFolder", New Object() {fId}, Me.DeleteFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFolderOperationCompleted(ByVal arg As Object)
            ' No DeleteFolderCompleted subscriber means a failed delete passes unnoticed.
            If (Not (Me.DeleteFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the completion with the delete's results.
                RaiseEvent DeleteFolderCompleted(Me, New DeleteFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no parameters, so the GetSysFolders wrapper element has no
        ''' children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetSysFolders", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSysFolders() As System.Xml.XmlNode
            ' New Object(-1) {} declares an upper bound of -1, which makes a zero-length array,
            ' the argument list Invoke expects for a parameterless method.
            Dim results() As Object = Me.Invoke("GetSysFolders", New Object(-1) {})
            ' Returns the reply node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The only argument left to supply is Nothing as state.
        ''' </summary>
        Public Overloads Sub GetSysFoldersAsync()
            Me.GetSysFoldersAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetSysFoldersAsync(ByVal userState As Object)
            ' Creates the GetSysFolders delegate once.
            If (Me.GetSysFoldersOperationCompleted Is Nothing) Then
                Me.GetSysFoldersOperationCompleted = AddressOf Me.OnGetSysFoldersOperationCompleted
            End If
            ' Passes the same empty argument array as the blocking call.
            Me.InvokeAsync("GetSysFolders", New Object(-1) {}, Me.GetSysFoldersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSysFoldersOperationCompleted(ByVal arg As Object)
            ' Exits when no handler listens to GetSysFoldersCompleted.
            If (Not (Me.GetSysFoldersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no request arguments, userState is the only thing that distinguishes
                ' overlapping GetSysFolders calls here.
                RaiseEvent GetSysFoldersCompleted(Me, New GetSysFoldersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries a single fId element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetQuota", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQuota(ByVal fId As Long) As System.Xml.XmlNode
            ' GetQuota(10) sends {10}.
            Dim results() As Object = Me.Invoke("GetQuota", New Object() {fId})
            ' Returns the reply node from results(0).
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing as state.
        ''' </summary>
        Public Overloads Sub GetQuotaAsync(ByVal fId As Long)
            Me.GetQuotaAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub GetQuotaAsync(ByVal fId As Long, ByVal userState As Object)
            ' Sets up the GetQuota callback on first use.
            If (Me.GetQuotaOperationCompleted Is Nothing) Then
                Me.GetQuotaOperationCompleted = AddressOf Me.OnGetQuotaOperationCompleted
            End If
            ' Sends the same one-element array as the blocking call.
            Me.InvokeAsync("GetQuota", New Object() {fId}, Me.GetQuotaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQuotaOperationCompleted(ByVal arg As Object)
            ' The quota result is dropped when GetQuotaCompleted has no handlers.
            If (Not (Me.GetQuotaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the finished call's data.
                RaiseEvent GetQuotaCompleted(Me, New GetQuotaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here offset and count are Long, where GetFolders uses Integer, so they are serialized
        ''' with the Long schema type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetAllWatermarks", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllWatermarks(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' GetAllWatermarks("text", 0, 25, "name", True) sends {"text", 0, 25, "name", True};
            ' the numbers are boxed as Long because of the parameter types.
            Dim results() As Object = Me.Invoke("GetAllWatermarks", New Object() {expression, offset, count, sortField, sortAsc})
            ' Returns the reply node for the requested page.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards five arguments with Nothing.
        ''' </summary>
        Public Overloads Sub GetAllWatermarksAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetAllWatermarksAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        Public Overloads Sub GetAllWatermarksAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Caches the GetAllWatermarks delegate.
            If (Me.GetAllWatermarksOperationCompleted Is Nothing) Then
                Me.GetAllWatermarksOperationCompleted = AddressOf Me.OnGetAllWatermarksOperationCompleted
            End If
            ' Keeps expression first and sortAsc last, as in the blocking call.
            Me.InvokeAsync("GetAllWatermarks", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetAllWatermarksOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllWatermarksOperationCompleted(ByVal arg As Object)
            ' Ignores completion when no one subscribes to GetAllWatermarksCompleted.
            If (Not (Me.GetAllWatermarksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results on to subscribers.
                RaiseEvent GetAllWatermarksCompleted(Me, New GetAllWatermarksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has four elements, and maxResolution is declared String here while
        ''' UpdateWatermark declares it Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/AddWatermark", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddWatermark(ByVal text As String, ByVal transparency As Integer, ByVal numOfLine As Integer, ByVal maxResolution As String) As System.Xml.XmlNode
            ' AddWatermark("Draft", 50, 3, "300") sends {"Draft", 50, 3, "300"}.
            Dim results() As Object = Me.Invoke("AddWatermark", New Object() {text, transparency, numOfLine, maxResolution})
            ' Returns the reply node for the added watermark.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub AddWatermarkAsync(ByVal text As String, ByVal transparency As Integer, ByVal numOfLine As Integer, ByVal maxResolution As String)
            Me.AddWatermarkAsync(text, transparency, numOfLine, maxResolution, Nothing)
        End Sub
        
        Public Overloads Sub AddWatermarkAsync(ByVal text As String, ByVal transparency As Integer, ByVal numOfLine As Integer, ByVal maxResolution As String, ByVal userState As Object)
            ' Creates the AddWatermark callback once.
            If (Me.AddWatermarkOperationCompleted Is Nothing) Then
                Me.AddWatermarkOperationCompleted = AddressOf Me.OnAddWatermarkOperationCompleted
            End If
            ' The four values keep the declared order.
            Me.InvokeAsync("AddWatermark", New Object() {text, transparency, numOfLine, maxResolution}, Me.AddWatermarkOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddWatermarkOperationCompleted(ByVal arg As Object)
            ' Discards the completion when AddWatermarkCompleted has no handlers.
            If (Not (Me.AddWatermarkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the call's outcome.
                RaiseEvent AddWatermarkCompleted(Me, New AddWatermarkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has five elements, starting with wmId as a Long, with maxResolution sent as
        ''' an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/UpdateWatermark", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateWatermark(ByVal wmId As Long, ByVal text As String, ByVal transparency As Integer, ByVal numOfLine As Integer, ByVal maxResolution As Integer) As System.Xml.XmlNode
            ' UpdateWatermark(4, "Draft", 50, 3, 300) sends {4, "Draft", 50, 3, 300}.
            Dim results() As Object = Me.Invoke("UpdateWatermark", New Object() {wmId, text, transparency, numOfLine, maxResolution})
            ' Returns the reply node for the updated watermark.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing as state.
        ''' </summary>
        Public Overloads Sub UpdateWatermarkAsync(ByVal wmId As Long, ByVal text As String, ByVal transparency As Integer, ByVal numOfLine As Integer, ByVal maxResolution As Integer)
            Me.UpdateWatermarkAsync(wmId, text, transparency, numOfLine, maxResolution, Nothing)
        End Sub
        
        Public Overloads Sub UpdateWatermarkAsync(ByVal wmId As Long, ByVal text As String, ByVal transparency As Integer, ByVal numOfLine As Integer, ByVal maxResolution As Integer, ByVal userState As Object)
            ' Binds the UpdateWatermark delegate on first use.
            If (Me.UpdateWatermarkOperationCompleted Is Nothing) Then
                Me.UpdateWatermarkOperationCompleted = AddressOf Me.OnUpdateWatermarkOperationCompleted
            End If
            ' Uses the same five-element array as the blocking call.
            Me.InvokeAsync("UpdateWatermark", New Object() {wmId, text, transparency, numOfLine, maxResolution}, Me.UpdateWatermarkOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateWatermarkOperationCompleted(ByVal arg As Object)
            ' The outcome is lost when no UpdateWatermarkCompleted handler is attached.
            If (Not (Me.UpdateWatermarkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds UpdateWatermarkCompletedEventArgs from the completion data.
                RaiseEvent UpdateWatermarkCompleted(Me, New UpdateWatermarkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries wmId alone and the reply is a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/DeleteWatermark", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteWatermark(ByVal wmId As Long) As String
            ' DeleteWatermark(4) sends {4}.
            Dim results() As Object = Me.Invoke("DeleteWatermark", New Object() {wmId})
            ' Returns the reply text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as state.
        ''' </summary>
        Public Overloads Sub DeleteWatermarkAsync(ByVal wmId As Long)
            Me.DeleteWatermarkAsync(wmId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteWatermarkAsync(ByVal wmId As Long, ByVal userState As Object)
            ' Caches the DeleteWatermark callback.
            If (Me.DeleteWatermarkOperationCompleted Is Nothing) Then
                Me.DeleteWatermarkOperationCompleted = AddressOf Me.OnDeleteWatermarkOperationCompleted
            End If
            ' Starts the delete without waiting.
            Me.InvokeAsync("DeleteWatermark", New Object() {wmId}, Me.DeleteWatermarkOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteWatermarkOperationCompleted(ByVal arg As Object)
            ' Without a DeleteWatermarkCompleted subscriber, the result is dropped.
            If (Not (Me.DeleteWatermarkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the delete's outcome.
                RaiseEvent DeleteWatermarkCompleted(Me, New DeleteWatermarkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries one fId element and the reply is a node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetFolderAccess", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderAccess(ByVal fId As Long) As System.Xml.XmlNode
            ' GetFolderAccess(10) sends {10}.
            Dim results() As Object = Me.Invoke("GetFolderAccess", New Object() {fId})
            ' Returns the reply node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing as state.
        ''' </summary>
        Public Overloads Sub GetFolderAccessAsync(ByVal fId As Long)
            Me.GetFolderAccessAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub GetFolderAccessAsync(ByVal fId As Long, ByVal userState As Object)
            ' Sets the GetFolderAccess delegate once.
            If (Me.GetFolderAccessOperationCompleted Is Nothing) Then
                Me.GetFolderAccessOperationCompleted = AddressOf Me.OnGetFolderAccessOperationCompleted
            End If
            ' Same single-element array as the blocking call.
            Me.InvokeAsync("GetFolderAccess", New Object() {fId}, Me.GetFolderAccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFolderAccessOperationCompleted(ByVal arg As Object)
            ' No GetFolderAccessCompleted handler means the reply is not seen.
            If (Not (Me.GetFolderAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the completed call's data.
                RaiseEvent GetFolderAccessCompleted(Me, New GetFolderAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here props is a String, whereas the script-style folder methods take props as an
        ''' XmlNode, so it is sent as element text rather than as nested XML. The reply is a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/UpdateFolderAccess", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFolderAccess(ByVal fId As Long, ByVal props As String) As String
            ' UpdateFolderAccess(10, text) sends {10, text}.
            Dim results() As Object = Me.Invoke("UpdateFolderAccess", New Object() {fId, props})
            ' Returns the reply text, or Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards fId and props with Nothing as state.
        ''' </summary>
        Public Overloads Sub UpdateFolderAccessAsync(ByVal fId As Long, ByVal props As String)
            Me.UpdateFolderAccessAsync(fId, props, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFolderAccessAsync(ByVal fId As Long, ByVal props As String, ByVal userState As Object)
            ' Creates the UpdateFolderAccess callback on first use.
            If (Me.UpdateFolderAccessOperationCompleted Is Nothing) Then
                Me.UpdateFolderAccessOperationCompleted = AddressOf Me.OnUpdateFolderAccessOperationCompleted
            End If
            ' Keeps fId before props, matching the blocking call.
            Me.InvokeAsync("UpdateFolderAccess", New Object() {fId, props}, Me.UpdateFolderAccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFolderAccessOperationCompleted(ByVal arg As Object)
            ' Drops the completion when UpdateFolderAccessCompleted has no handlers.
            If (Not (Me.UpdateFolderAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome on to subscribers.
                RaiseEvent UpdateFolderAccessCompleted(Me, New UpdateFolderAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is a second parameterless operation; its request wrapper is GetTemplateFolders with
        ''' no child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.example/3.0/GetTemplateFolders", RequestNamespace:="http://www.nordatra.example/3.0", ResponseNamespace:="http://www.nordatra.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateFolders() As System.Xml.XmlNode
            ' The zero-length array again tells Invoke there are no arguments to serialize.
            Dim results() As Object = Me.Invoke("GetTemplateFolders", New Object(-1) {})
            ' Returns the reply node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Adds Nothing as state.
        ''' </summary>
        Public Overloads Sub GetTemplateFoldersAsync()
            Me.GetTemplateFoldersAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateFoldersAsync(ByVal userState As Object)
            ' Caches the GetTemplateFolders delegate.
            If (Me.GetTemplateFoldersOperationCompleted Is Nothing) Then
                Me.GetTemplateFoldersOperationCompleted = AddressOf Me.OnGetTemplateFoldersOperationCompleted
            End If
            ' Sends the same empty argument array.
            Me.InvokeAsync("GetTemplateFolders", New Object(-1) {}, Me.GetTemplateFoldersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateFoldersOperationCompleted(ByVal arg As Object)
            ' Ignores completion without a GetTemplateFoldersCompleted handler.
            If (Not (Me.GetTemplateFoldersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the finished call's data.
                RaiseEvent GetTemplateFoldersCompleted(Me, New GetTemplateFoldersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base CancelAsync, which picks the pending call by the state object given
        ''' to its XxxAsync call. Calls started through a state-less overload carry Nothing as that
        ''' state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a service on the local machine. The constructor and the
        ''' Url setter use the result to switch default credentials on and off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before any parsing, so an unset endpoint is treated as
            ' not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws on a string that is not an absolute URI. That exception
            ' leaves this method and its caller, the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass: a port of 1024 or higher and a host equal to localhost,
            ' ignoring case. LOCALHOST on port 8080 gives True. localhost on port 80 gives False,
            ' and so does a numeric loopback address on port 8080, because only the host name is
            ' compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
