' Wraps a SOAP authentication web service so the application can call each of its 24 operations in
' two ways: as a blocking method, or through the event-based asynchronous pattern. Every operation
' has four parts. A blocking function passes its arguments to the base class's Invoke and casts
' the first result. Two ...Async overloads start InvokeAsync with a completion callback that is
' created on first use. A private handler turns the base class's InvokeCompletedEventArgs into the
' matching ...Completed event. The constructor reads the endpoint URL from application settings,
' and a private flag shared with the shadowed Url and UseDefaultCredentials properties decides
' whether default credentials switched on for a local endpoint are cleared when the URL later
' moves elsewhere.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml

Namespace WSAuth
    
    ''' <summary>
    ''' Binds the proxy to the SOAP binding named AuthSoap in the service's XML namespace; every
    ''' operation attribute below uses the same namespace for request and response.
    ''' DebuggerStepThrough makes the debugger step over these members, and the designer category
    ''' makes the class open as code rather than in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="AuthSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class Auth
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion delegate for the asynchronous RestoreSession calls. It starts as
        ''' Nothing and is filled on the first RestoreSessionAsync call, then reused by every later
        ''' call on this instance. Each of the other OperationCompleted fields below does the same
        ''' for its own operation.
        ''' </summary>
        Private RestoreSessionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for LoginedAsync, created on first use.
        ''' </summary>
        Private LoginedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllDomainsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginSSOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSSOInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginWithOneTimePasscodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for AuthorizeOperationAsync; the doubled "Operation" in the name
        ''' comes from the operation name plus the common suffix.
        ''' </summary>
        Private AuthorizeOperationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginWithPasscodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginWithDomainOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginWithMobileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginWithDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginWithNewPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdminLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogoffOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSessionPasscodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLoginedSessionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServiceSessionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveSessionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMobileControlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateMobileControlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateMobileControlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteMobileControlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateUserDeviceTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as chosen by the caller. The constructor
        ''' sets it to True for a non-local endpoint, and to False when it turns default credentials
        ''' on itself for a local endpoint. Any later assignment through the shadowed
        ''' UseDefaultCredentials property sets it back to True. The Url setter only clears default
        ''' credentials while this flag is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at the URL stored in the application settings. When that URL is on
        ''' localhost with a port of 1024 or above, it also turns on default credentials, but
        ''' without marking them as the caller's choice.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter, so the local-to-remote check runs here too.
            ' The check only clears credentials when the old base URL was itself local, so this
            ' first assignment does not change UseDefaultCredentials.
            Me.Url = My.MySettings.Default.Nordatra_ClientAPI_Auth_Auth
            ' IsLocalFileSystemWebService parses the URL with System.Uri, so a malformed or
            ' relative URL in the settings makes the constructor throw before the flag is set.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property, whose setter marks the flag
                ' True as a side effect.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the credentials setting is left alone, and the flag is set
                ' to True so that later URL changes never touch it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url. Code that holds this object through a
        ''' SoapHttpClientProtocol or other base-typed reference sets the base property directly and
        ''' skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base class; the getter adds no behaviour.
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when all three conditions hold: the current URL
                ' is local, the flag is False, and the new URL is not local. Example: with the
                ' constructor having set a localhost URL on port 8080 and switched credentials on,
                ' assigning a URL on another host gives True, False, False for the three tests, so
                ' credentials are cleared. Assigning a localhost URL on port 80 also counts as not
                ' local, because of the port test in IsLocalFileSystemWebService.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than the shadowed one, so the flag
                    ' stays False. If the URL later moves back to localhost, nothing turns the
                    ' credentials on again; only the constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is assigned after the check, because the check needs the old URL in
                ' MyBase.Url to compare against the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by the caller is recorded. Assigning
        ''' False counts as well, so once a caller sets this property in either direction, the Url
        ''' setter no longer changes it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once for each RestoreSessionAsync call, including calls that failed or were
        ''' cancelled, with the outcome carried in the event arguments. Each Completed event below
        ''' is raised only by its private On...OperationCompleted handler.
        ''' </summary>
        Public Event RestoreSessionCompleted As RestoreSessionCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a LoginedAsync call finishes; the event arguments are built from the base
        ''' class's completion data.
        ''' </summary>
        Public Event LoginedCompleted As LoginedCompletedEventHandler
        
        Public Event GetAllDomainsCompleted As GetAllDomainsCompletedEventHandler
        
        Public Event LoginSSOCompleted As LoginSSOCompletedEventHandler
        
        Public Event GetSSOInfoCompleted As GetSSOInfoCompletedEventHandler
        
        Public Event LoginWithOneTimePasscodeCompleted As LoginWithOneTimePasscodeCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an AuthorizeOperationAsync call finishes.
        ''' </summary>
        Public Event AuthorizeOperationCompleted As AuthorizeOperationCompletedEventHandler
        
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        Public Event LoginWithPasscodeCompleted As LoginWithPasscodeCompletedEventHandler
        
        Public Event LoginWithDomainCompleted As LoginWithDomainCompletedEventHandler
        
        Public Event LoginWithMobileCompleted As LoginWithMobileCompletedEventHandler
        
        Public Event LoginWithDetailCompleted As LoginWithDetailCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a LoginWithNewPasswordAsync call finishes.
        ''' </summary>
        Public Event LoginWithNewPasswordCompleted As LoginWithNewPasswordCompletedEventHandler
        
        Public Event AdminLoginCompleted As AdminLoginCompletedEventHandler
        
        Public Event LogoffCompleted As LogoffCompletedEventHandler
        
        Public Event GetSessionPasscodeCompleted As GetSessionPasscodeCompletedEventHandler
        
        Public Event GetLoginedSessionsCompleted As GetLoginedSessionsCompletedEventHandler
        
        Public Event GetServiceSessionsCompleted As GetServiceSessionsCompletedEventHandler
        
        Public Event RemoveSessionCompleted As RemoveSessionCompletedEventHandler
        
        Public Event GetMobileControlCompleted As GetMobileControlCompletedEventHandler
        
        Public Event CreateMobileControlCompleted As CreateMobileControlCompletedEventHandler
        
        Public Event UpdateMobileControlCompleted As UpdateMobileControlCompletedEventHandler
        
        Public Event DeleteMobileControlCompleted As DeleteMobileControlCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an UpdateUserDeviceTokenAsync call finishes, the last of the 24 completion
        ''' events.
        ''' </summary>
        Public Event UpdateUserDeviceTokenCompleted As UpdateUserDeviceTokenCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call to the RestoreSession operation. The attribute fixes the SOAPAction and
        ''' namespaces, and with literal, wrapped parameters the two strings are sent as child
        ''' elements named passcode and verification inside one RestoreSession element. Invoke finds
        ''' this attribute by looking up the proxy method named in its first argument, so that
        ''' string must keep matching the method's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RestoreSession", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RestoreSession(ByVal passcode As String, ByVal verification As String) As String
            ' The array must list the arguments in the same order as the method's parameters,
            ' because Invoke pairs array slots with parameters by position. A SOAP fault or
            ' transport error comes out of this call as an exception, not as a return value.
            Dim results() As Object = Me.Invoke("RestoreSession", New Object() {passcode, verification})
            ' With a wrapped response the single return element is results(0). A missing or nil
            ' element arrives as Nothing, which CType leaves as Nothing for a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload that passes Nothing as userState; the rules for userState on the three-argument
        ''' overload apply.
        ''' </summary>
        Public Overloads Sub RestoreSessionAsync(ByVal passcode As String, ByVal verification As String)
            Me.RestoreSessionAsync(passcode, verification, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts RestoreSession without blocking and returns at once; the outcome arrives later
        ''' through RestoreSessionCompleted. The base class keys pending calls by userState, so
        ''' calls that overlap need distinct userState objects, and two overlapping calls that both
        ''' pass Nothing clash as well. The same object is what CancelAsync needs to cancel this
        ''' call.
        ''' </summary>
        Public Overloads Sub RestoreSessionAsync(ByVal passcode As String, ByVal verification As String, ByVal userState As Object)
            ' The delegate is created only once per instance and reused, so repeated async calls
            ' do not allocate a new one each time.
            If (Me.RestoreSessionOperationCompleted Is Nothing) Then
                Me.RestoreSessionOperationCompleted = AddressOf Me.OnRestoreSessionOperationCompleted
            End If
            ' InvokeAsync posts the callback back through the synchronization context that was
            ' current when the call started. In a Windows Forms or WPF application,
            ' RestoreSessionCompleted is therefore raised on the thread that started the call.
            Me.InvokeAsync("RestoreSession", New Object() {passcode, verification}, Me.RestoreSessionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an async RestoreSession call ends, whether it succeeded, failed or was
        ''' cancelled. arg is the completion object the base class hands to the delegate registered
        ''' above.
        ''' </summary>
        Private Sub OnRestoreSessionOperationCompleted(ByVal arg As Object)
            ' RestoreSessionCompletedEvent is the hidden backing field Visual Basic creates for
            ' the RestoreSessionCompleted event. It is Nothing while no handler is attached, and
            ' in that case the result is dropped without being wrapped.
            If (Not (Me.RestoreSessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw result array, any error, the cancelled flag and the caller's
                ' userState on to the event arguments. A failed call still raises the event, with
                ' Error set instead of an exception being thrown.
                RaiseEvent RestoreSessionCompleted(Me, New RestoreSessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call to Logined, which takes no arguments and returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Logined", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Logined() As Boolean
            ' New Object(-1) {} is an empty array, so the request element has no children; passing
            ' Nothing here instead of an empty array would be a different argument.
            Dim results() As Object = Me.Invoke("Logined", New Object(-1) {})
            ' CType of a Nothing result to Boolean gives False in Visual Basic, so a missing
            ' return element reads the same as a real False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' No-state overload of LoginedAsync.
        ''' </summary>
        Public Overloads Sub LoginedAsync()
            Me.LoginedAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts Logined without blocking. The answer reaches LoginedCompleted handlers together
        ''' with this userState.
        ''' </summary>
        Public Overloads Sub LoginedAsync(ByVal userState As Object)
            ' Creates the Logined completion delegate on the first asynchronous call only.
            If (Me.LoginedOperationCompleted Is Nothing) Then
                Me.LoginedOperationCompleted = AddressOf Me.OnLoginedOperationCompleted
            End If
            ' Sends the same empty argument array as the blocking version.
            Me.InvokeAsync("Logined", New Object(-1) {}, Me.LoginedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion data for Logined into a LoginedCompleted event.
        ''' </summary>
        Private Sub OnLoginedOperationCompleted(ByVal arg As Object)
            ' Skips the cast and the event-argument allocation when no one listens to
            ' LoginedCompleted.
            If (Not (Me.LoginedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean is not unpacked here; it stays in the Results array handed to the
                ' event arguments.
                RaiseEvent LoginedCompleted(Me, New LoginedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call to GetAllDomains. The response body is returned as an XmlNode rather than
        ''' a typed object, so callers read the domain data by walking the XML themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllDomains", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllDomains() As System.Xml.XmlNode
            ' No arguments are sent; the empty array keeps the call shape the same as for the
            ' other operations.
            Dim results() As Object = Me.Invoke("GetAllDomains", New Object(-1) {})
            ' The cast succeeds only if the serializer produced an XmlNode for the return element,
            ' which is what the method's declared return type asks it to do.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts GetAllDomains with no user state.
        ''' </summary>
        Public Overloads Sub GetAllDomainsAsync()
            Me.GetAllDomainsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetAllDomains; the XmlNode result is delivered through
        ''' GetAllDomainsCompleted.
        ''' </summary>
        Public Overloads Sub GetAllDomainsAsync(ByVal userState As Object)
            ' Lazy creation of the GetAllDomains callback, shared by all later calls on this
            ' proxy.
            If (Me.GetAllDomainsOperationCompleted Is Nothing) Then
                Me.GetAllDomainsOperationCompleted = AddressOf Me.OnGetAllDomainsOperationCompleted
            End If
            ' The method name string here must match the blocking method's name, because the base
            ' class looks up the attribute and return type through it.
            Me.InvokeAsync("GetAllDomains", New Object(-1) {}, Me.GetAllDomainsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetAllDomains.
        ''' </summary>
        Private Sub OnGetAllDomainsOperationCompleted(ByVal arg As Object)
            ' Without subscribers the XmlNode result is discarded.
            If (Not (Me.GetAllDomainsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in GetAllDomainsCompletedEventArgs and raises the event with
                ' this proxy as sender.
                RaiseEvent GetAllDomainsCompleted(Me, New GetAllDomainsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking LoginSSO call. The single Integer parameter is sent as a channel element and
        ''' the service's string reply is returned unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/LoginSSO", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginSSO(ByVal channel As Integer) As String
            ' The Integer is boxed into the argument array; the serializer writes it as an int
            ' element in the request.
            Dim results() As Object = Me.Invoke("LoginSSO", New Object() {channel})
            ' results(0) holds the single return element of the wrapped response.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' LoginSSOAsync without user state.
        ''' </summary>
        Public Overloads Sub LoginSSOAsync(ByVal channel As Integer)
            Me.LoginSSOAsync(channel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous LoginSSO; pass a distinct userState per overlapping call so results can be
        ''' told apart in LoginSSOCompleted.
        ''' </summary>
        Public Overloads Sub LoginSSOAsync(ByVal channel As Integer, ByVal userState As Object)
            ' Builds the LoginSSO callback once per proxy instance.
            If (Me.LoginSSOOperationCompleted Is Nothing) Then
                Me.LoginSSOOperationCompleted = AddressOf Me.OnLoginSSOOperationCompleted
            End If
            ' Same argument array as the blocking version; only the delivery of the result
            ' differs.
            Me.InvokeAsync("LoginSSO", New Object() {channel}, Me.LoginSSOOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoginSSO.
        ''' </summary>
        Private Sub OnLoginSSOOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so the work is skipped when nothing is subscribed.
            If (Not (Me.LoginSSOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises LoginSSOCompleted with the raw results, error, cancellation flag and user
                ' state.
                RaiseEvent LoginSSOCompleted(Me, New LoginSSOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking GetSSOInfo call with no arguments and a string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSSOInfo", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSSOInfo() As String
            ' Empty argument array: the request element carries no children.
            Dim results() As Object = Me.Invoke("GetSSOInfo", New Object(-1) {})
            ' Returns the reply string, or Nothing if the response element was empty or nil.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetSSOInfoAsync with no user state.
        ''' </summary>
        Public Overloads Sub GetSSOInfoAsync()
            Me.GetSSOInfoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetSSOInfo; the string arrives through GetSSOInfoCompleted.
        ''' </summary>
        Public Overloads Sub GetSSOInfoAsync(ByVal userState As Object)
            ' Creates the GetSSOInfo completion delegate on first use.
            If (Me.GetSSOInfoOperationCompleted Is Nothing) Then
                Me.GetSSOInfoOperationCompleted = AddressOf Me.OnGetSSOInfoOperationCompleted
            End If
            ' Starts the request; this method returns before any reply is received.
            Me.InvokeAsync("GetSSOInfo", New Object(-1) {}, Me.GetSSOInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetSSOInfo.
        ''' </summary>
        Private Sub OnGetSSOInfoOperationCompleted(ByVal arg As Object)
            ' No listeners means no event-argument object is built.
            If (Not (Me.GetSSOInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data as GetSSOInfoCompletedEventArgs.
                RaiseEvent GetSSOInfoCompleted(Me, New GetSSOInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking LoginWithOneTimePasscode call. It sends a string token and an Integer channel,
        ''' in that order, and returns the service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/LoginWithOneTimePasscode", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginWithOneTimePasscode(ByVal token As String, ByVal channel As Integer) As String
            ' Argument order token then channel must match the parameter list, since the array is
            ' paired with the parameters by position.
            Dim results() As Object = Me.Invoke("LoginWithOneTimePasscode", New Object() {token, channel})
            ' The first and only result element is the reply string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' LoginWithOneTimePasscodeAsync without user state.
        ''' </summary>
        Public Overloads Sub LoginWithOneTimePasscodeAsync(ByVal token As String, ByVal channel As Integer)
            Me.LoginWithOneTimePasscodeAsync(token, channel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of LoginWithOneTimePasscode; the reply arrives through
        ''' LoginWithOneTimePasscodeCompleted with this userState.
        ''' </summary>
        Public Overloads Sub LoginWithOneTimePasscodeAsync(ByVal token As String, ByVal channel As Integer, ByVal userState As Object)
            ' One delegate per instance, created the first time this overload runs.
            If (Me.LoginWithOneTimePasscodeOperationCompleted Is Nothing) Then
                Me.LoginWithOneTimePasscodeOperationCompleted = AddressOf Me.OnLoginWithOneTimePasscodeOperationCompleted
            End If
            ' Sends token and channel in the same order as the blocking call.
            Me.InvokeAsync("LoginWithOneTimePasscode", New Object() {token, channel}, Me.LoginWithOneTimePasscodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoginWithOneTimePasscode.
        ''' </summary>
        Private Sub OnLoginWithOneTimePasscodeOperationCompleted(ByVal arg As Object)
            ' Returns early when nothing is subscribed to LoginWithOneTimePasscodeCompleted.
            If (Not (Me.LoginWithOneTimePasscodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event; any SOAP fault from the service shows up in the Error of the
                ' event arguments.
                RaiseEvent LoginWithOneTimePasscodeCompleted(Me, New LoginWithOneTimePasscodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking AuthorizeOperation call with five arguments: two strings, a Long domain, a
        ''' string code and an Integer ticket. Each becomes a child element named after its
        ''' parameter, and the string reply is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AuthorizeOperation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeOperation(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal code As String, ByVal ticket As Integer) As String
            ' The five values must stay in parameter order. The Long and Integer are boxed, and
            ' their declared types decide the XML types they are written as.
            Dim results() As Object = Me.Invoke("AuthorizeOperation", New Object() {username, password, domain, code, ticket})
            ' Returns the string reply taken from the first result slot.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' AuthorizeOperationAsync with user state Nothing.
        ''' </summary>
        Public Overloads Sub AuthorizeOperationAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal code As String, ByVal ticket As Integer)
            Me.AuthorizeOperationAsync(username, password, domain, code, ticket, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous AuthorizeOperation. Overlapping calls need distinct userState objects,
        ''' which also come back in AuthorizeOperationCompleted so each reply can be matched to its
        ''' request.
        ''' </summary>
        Public Overloads Sub AuthorizeOperationAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal code As String, ByVal ticket As Integer, ByVal userState As Object)
            ' The field name repeats "Operation" because the operation name already ends in it; it
            ' works like every other callback field.
            If (Me.AuthorizeOperationOperationCompleted Is Nothing) Then
                Me.AuthorizeOperationOperationCompleted = AddressOf Me.OnAuthorizeOperationOperationCompleted
            End If
            ' Same five-element argument array as the blocking version.
            Me.InvokeAsync("AuthorizeOperation", New Object() {username, password, domain, code, ticket}, Me.AuthorizeOperationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AuthorizeOperation.
        ''' </summary>
        Private Sub OnAuthorizeOperationOperationCompleted(ByVal arg As Object)
            ' AuthorizeOperationCompletedEvent is the event's backing field; Nothing means no
            ' subscribers.
            If (Not (Me.AuthorizeOperationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome as AuthorizeOperationCompletedEventArgs.
                RaiseEvent AuthorizeOperationCompleted(Me, New AuthorizeOperationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking Login with just a user name and password; compare LoginWithDomain and the other
        ''' Login variants, which send more fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Login", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal username As String, ByVal password As String) As String
            ' Two-element argument array, username first.
            Dim results() As Object = Me.Invoke("Login", New Object() {username, password})
            ' Returns the string reply from the service.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' LoginAsync without user state.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal username As String, ByVal password As String)
            Me.LoginAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous Login; the reply arrives through LoginCompleted.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Creates the Login callback the first time an async login runs.
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' Begins the request and returns before the service replies.
            Me.InvokeAsync("Login", New Object() {username, password}, Me.LoginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Login.
        ''' </summary>
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            ' Drops the result when LoginCompleted has no handlers.
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises LoginCompleted with the completion data, errors included.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking LoginWithPasscode, the widest call in this class with seven parameters. It
        ''' sends username, password, domain, newpassword, passcode, rememberMe and channel, in that
        ''' order, as elements of the same names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/LoginWithPasscode", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginWithPasscode(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal passcode As String, ByVal rememberMe As Boolean, ByVal channel As Integer) As String
            ' The seven-element array must match the parameter order exactly; a swapped pair of
            ' strings would still serialize, only under the wrong element names.
            Dim results() As Object = Me.Invoke("LoginWithPasscode", New Object() {username, password, domain, newpassword, passcode, rememberMe, channel})
            ' Returns the single string result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' LoginWithPasscodeAsync with user state Nothing.
        ''' </summary>
        Public Overloads Sub LoginWithPasscodeAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal passcode As String, ByVal rememberMe As Boolean, ByVal channel As Integer)
            Me.LoginWithPasscodeAsync(username, password, domain, newpassword, passcode, rememberMe, channel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous LoginWithPasscode; the reply is delivered through
        ''' LoginWithPasscodeCompleted with the given userState.
        ''' </summary>
        Public Overloads Sub LoginWithPasscodeAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal passcode As String, ByVal rememberMe As Boolean, ByVal channel As Integer, ByVal userState As Object)
            ' Lazily creates the LoginWithPasscode callback.
            If (Me.LoginWithPasscodeOperationCompleted Is Nothing) Then
                Me.LoginWithPasscodeOperationCompleted = AddressOf Me.OnLoginWithPasscodeOperationCompleted
            End If
            ' Same seven arguments, in the same order, as the blocking call.
            Me.InvokeAsync("LoginWithPasscode", New Object() {username, password, domain, newpassword, passcode, rememberMe, channel}, Me.LoginWithPasscodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoginWithPasscode.
        ''' </summary>
        Private Sub OnLoginWithPasscodeOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.LoginWithPasscodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancellation flag and user state on to
                ' LoginWithPasscodeCompletedEventArgs.
                RaiseEvent LoginWithPasscodeCompleted(Me, New LoginWithPasscodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking LoginWithDomain: Login's two strings plus a Long domain.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/LoginWithDomain", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginWithDomain(ByVal username As String, ByVal password As String, ByVal domain As Long) As String
            ' The domain Long is boxed as the third element, after username and password.
            Dim results() As Object = Me.Invoke("LoginWithDomain", New Object() {username, password, domain})
            ' Returns the string reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' LoginWithDomainAsync without user state.
        ''' </summary>
        Public Overloads Sub LoginWithDomainAsync(ByVal username As String, ByVal password As String, ByVal domain As Long)
            Me.LoginWithDomainAsync(username, password, domain, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous LoginWithDomain; the reply arrives through LoginWithDomainCompleted.
        ''' </summary>
        Public Overloads Sub LoginWithDomainAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal userState As Object)
            ' Builds the LoginWithDomain callback on first use.
            If (Me.LoginWithDomainOperationCompleted Is Nothing) Then
                Me.LoginWithDomainOperationCompleted = AddressOf Me.OnLoginWithDomainOperationCompleted
            End If
            ' Starts the request with the same three arguments as the blocking call.
            Me.InvokeAsync("LoginWithDomain", New Object() {username, password, domain}, Me.LoginWithDomainOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoginWithDomain.
        ''' </summary>
        Private Sub OnLoginWithDomainOperationCompleted(ByVal arg As Object)
            ' Nothing to do if no one subscribed.
            If (Not (Me.LoginWithDomainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises LoginWithDomainCompleted with the completion data.
                RaiseEvent LoginWithDomainCompleted(Me, New LoginWithDomainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking LoginWithMobile: username, password, Long domain and a deviceId string,
        ''' returning a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/LoginWithMobile", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginWithMobile(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal deviceId As String) As String
            ' deviceId is the fourth element; the order matches the parameters.
            Dim results() As Object = Me.Invoke("LoginWithMobile", New Object() {username, password, domain, deviceId})
            ' Returns the string reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' LoginWithMobileAsync with no user state.
        ''' </summary>
        Public Overloads Sub LoginWithMobileAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal deviceId As String)
            Me.LoginWithMobileAsync(username, password, domain, deviceId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous LoginWithMobile; the reply arrives through LoginWithMobileCompleted.
        ''' </summary>
        Public Overloads Sub LoginWithMobileAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal deviceId As String, ByVal userState As Object)
            ' The completion delegate is created once and kept in its field.
            If (Me.LoginWithMobileOperationCompleted Is Nothing) Then
                Me.LoginWithMobileOperationCompleted = AddressOf Me.OnLoginWithMobileOperationCompleted
            End If
            ' Sends the four arguments in parameter order.
            Me.InvokeAsync("LoginWithMobile", New Object() {username, password, domain, deviceId}, Me.LoginWithMobileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoginWithMobile.
        ''' </summary>
        Private Sub OnLoginWithMobileOperationCompleted(ByVal arg As Object)
            ' Returns when LoginWithMobileCompleted has no handlers.
            If (Not (Me.LoginWithMobileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the base class's completion data.
                RaiseEvent LoginWithMobileCompleted(Me, New LoginWithMobileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking LoginWithDetail. It takes the same six arguments as LoginWithNewPassword, but
        ''' it is the only operation here whose reply is deserialized into a LoginResult instead of
        ''' a string or an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/LoginWithDetail", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginWithDetail(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal rememberMe As Boolean, ByVal channel As Integer) As LoginResult
            ' Six arguments in parameter order: username, password, domain, newpassword,
            ' rememberMe, channel.
            Dim results() As Object = Me.Invoke("LoginWithDetail", New Object() {username, password, domain, newpassword, rememberMe, channel})
            ' The serializer builds the LoginResult from the response element because the method's
            ' declared return type is LoginResult; the cast only unboxes that object.
            Return CType(results(0),LoginResult)
        End Function
        
        ''' <summary>
        ''' LoginWithDetailAsync with user state Nothing.
        ''' </summary>
        Public Overloads Sub LoginWithDetailAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal rememberMe As Boolean, ByVal channel As Integer)
            Me.LoginWithDetailAsync(username, password, domain, newpassword, rememberMe, channel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous LoginWithDetail; the LoginResult stays in the Results array passed to
        ''' LoginWithDetailCompleted.
        ''' </summary>
        Public Overloads Sub LoginWithDetailAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal rememberMe As Boolean, ByVal channel As Integer, ByVal userState As Object)
            ' Creates the LoginWithDetail callback once per proxy.
            If (Me.LoginWithDetailOperationCompleted Is Nothing) Then
                Me.LoginWithDetailOperationCompleted = AddressOf Me.OnLoginWithDetailOperationCompleted
            End If
            ' Same six arguments as the blocking call.
            Me.InvokeAsync("LoginWithDetail", New Object() {username, password, domain, newpassword, rememberMe, channel}, Me.LoginWithDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoginWithDetail.
        ''' </summary>
        Private Sub OnLoginWithDetailOperationCompleted(ByVal arg As Object)
            ' Skipped when nothing listens.
            If (Not (Me.LoginWithDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to LoginWithDetailCompletedEventArgs.
                RaiseEvent LoginWithDetailCompleted(Me, New LoginWithDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking LoginWithNewPassword; its parameter list matches LoginWithDetail, but the reply
        ''' comes back as a plain string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/LoginWithNewPassword", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginWithNewPassword(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal rememberMe As Boolean, ByVal channel As Integer) As String
            ' Six arguments, in the same order as the parameters.
            Dim results() As Object = Me.Invoke("LoginWithNewPassword", New Object() {username, password, domain, newpassword, rememberMe, channel})
            ' Returns the string reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' LoginWithNewPasswordAsync without user state.
        ''' </summary>
        Public Overloads Sub LoginWithNewPasswordAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal rememberMe As Boolean, ByVal channel As Integer)
            Me.LoginWithNewPasswordAsync(username, password, domain, newpassword, rememberMe, channel, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous LoginWithNewPassword; the reply is delivered through
        ''' LoginWithNewPasswordCompleted.
        ''' </summary>
        Public Overloads Sub LoginWithNewPasswordAsync(ByVal username As String, ByVal password As String, ByVal domain As Long, ByVal newpassword As String, ByVal rememberMe As Boolean, ByVal channel As Integer, ByVal userState As Object)
            ' Builds the callback on the first asynchronous call.
            If (Me.LoginWithNewPasswordOperationCompleted Is Nothing) Then
                Me.LoginWithNewPasswordOperationCompleted = AddressOf Me.OnLoginWithNewPasswordOperationCompleted
            End If
            ' Starts the request with the six arguments.
            Me.InvokeAsync("LoginWithNewPassword", New Object() {username, password, domain, newpassword, rememberMe, channel}, Me.LoginWithNewPasswordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for LoginWithNewPassword.
        ''' </summary>
        Private Sub OnLoginWithNewPasswordOperationCompleted(ByVal arg As Object)
            ' No handlers means no event.
            If (Not (Me.LoginWithNewPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises LoginWithNewPasswordCompleted with errors and cancellation passed along.
                RaiseEvent LoginWithNewPasswordCompleted(Me, New LoginWithNewPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking AdminLogin; its parameters have the same shape as Login, but it goes to a
        ''' separate SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AdminLogin", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AdminLogin(ByVal username As String, ByVal password As String) As String
            ' Two-element argument array: username, then password.
            Dim results() As Object = Me.Invoke("AdminLogin", New Object() {username, password})
            ' Returns the string reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' AdminLoginAsync with no user state.
        ''' </summary>
        Public Overloads Sub AdminLoginAsync(ByVal username As String, ByVal password As String)
            Me.AdminLoginAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous AdminLogin; the reply arrives through AdminLoginCompleted.
        ''' </summary>
        Public Overloads Sub AdminLoginAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' The AdminLogin callback is created lazily.
            If (Me.AdminLoginOperationCompleted Is Nothing) Then
                Me.AdminLoginOperationCompleted = AddressOf Me.OnAdminLoginOperationCompleted
            End If
            ' Sends the request and returns at once.
            Me.InvokeAsync("AdminLogin", New Object() {username, password}, Me.AdminLoginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AdminLogin.
        ''' </summary>
        Private Sub OnAdminLoginOperationCompleted(ByVal arg As Object)
            ' Returns when AdminLoginCompleted has no subscribers.
            If (Not (Me.AdminLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises AdminLoginCompleted with the completion data.
                RaiseEvent AdminLoginCompleted(Me, New AdminLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking Logoff with no arguments; the service's string reply is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Logoff", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Logoff() As String
            ' An empty argument array, as for the other operations without parameters.
            Dim results() As Object = Me.Invoke("Logoff", New Object(-1) {})
            ' Returns the reply string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' LogoffAsync without user state.
        ''' </summary>
        Public Overloads Sub LogoffAsync()
            Me.LogoffAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous Logoff; completion is reported through LogoffCompleted.
        ''' </summary>
        Public Overloads Sub LogoffAsync(ByVal userState As Object)
            ' Creates the Logoff callback once.
            If (Me.LogoffOperationCompleted Is Nothing) Then
                Me.LogoffOperationCompleted = AddressOf Me.OnLogoffOperationCompleted
            End If
            ' Starts the request with no arguments.
            Me.InvokeAsync("Logoff", New Object(-1) {}, Me.LogoffOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Logoff.
        ''' </summary>
        Private Sub OnLogoffOperationCompleted(ByVal arg As Object)
            ' Skipped when nothing listens.
            If (Not (Me.LogoffCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises LogoffCompleted with the base class's completion data.
                RaiseEvent LogoffCompleted(Me, New LogoffCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking GetSessionPasscode with no arguments and a string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSessionPasscode", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSessionPasscode() As String
            ' The request carries no parameters.
            Dim results() As Object = Me.Invoke("GetSessionPasscode", New Object(-1) {})
            ' Returns the string result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetSessionPasscodeAsync without user state.
        ''' </summary>
        Public Overloads Sub GetSessionPasscodeAsync()
            Me.GetSessionPasscodeAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetSessionPasscode; the string arrives through GetSessionPasscodeCompleted.
        ''' </summary>
        Public Overloads Sub GetSessionPasscodeAsync(ByVal userState As Object)
            ' The callback is built on first use.
            If (Me.GetSessionPasscodeOperationCompleted Is Nothing) Then
                Me.GetSessionPasscodeOperationCompleted = AddressOf Me.OnGetSessionPasscodeOperationCompleted
            End If
            ' Begins the request.
            Me.InvokeAsync("GetSessionPasscode", New Object(-1) {}, Me.GetSessionPasscodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetSessionPasscode.
        ''' </summary>
        Private Sub OnGetSessionPasscodeOperationCompleted(ByVal arg As Object)
            ' No event when there are no handlers.
            If (Not (Me.GetSessionPasscodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data as GetSessionPasscodeCompletedEventArgs.
                RaiseEvent GetSessionPasscodeCompleted(Me, New GetSessionPasscodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking GetLoginedSessions with five arguments: a filter expression string, Long offset
        ''' and count, a sortField name and a sortAsc flag. The result comes back as raw XML;
        ''' GetMobileControl uses the same parameter shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLoginedSessions", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLoginedSessions(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' offset and count are Long and are sent as such; the values are passed on without any
            ' range check in this method.
            Dim results() As Object = Me.Invoke("GetLoginedSessions", New Object() {expression, offset, count, sortField, sortAsc})
            ' Returns the response body as an XmlNode for the caller to walk.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' GetLoginedSessionsAsync with user state Nothing.
        ''' </summary>
        Public Overloads Sub GetLoginedSessionsAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetLoginedSessionsAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetLoginedSessions; when fetching several pages at once, give each call its
        ''' own userState so the pages can be matched in GetLoginedSessionsCompleted.
        ''' </summary>
        Public Overloads Sub GetLoginedSessionsAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.GetLoginedSessionsOperationCompleted Is Nothing) Then
                Me.GetLoginedSessionsOperationCompleted = AddressOf Me.OnGetLoginedSessionsOperationCompleted
            End If
            ' Sends the five arguments in parameter order.
            Me.InvokeAsync("GetLoginedSessions", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetLoginedSessionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetLoginedSessions.
        ''' </summary>
        Private Sub OnGetLoginedSessionsOperationCompleted(ByVal arg As Object)
            ' Nothing happens without subscribers.
            If (Not (Me.GetLoginedSessionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetLoginedSessionsCompleted with the XmlNode still inside the results
                ' array.
                RaiseEvent GetLoginedSessionsCompleted(Me, New GetLoginedSessionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking GetServiceSessions with no arguments; the reply is returned as an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetServiceSessions", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServiceSessions() As System.Xml.XmlNode
            ' Empty argument array.
            Dim results() As Object = Me.Invoke("GetServiceSessions", New Object(-1) {})
            ' Casts the single result to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' GetServiceSessionsAsync without user state.
        ''' </summary>
        Public Overloads Sub GetServiceSessionsAsync()
            Me.GetServiceSessionsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetServiceSessions; the XML arrives through GetServiceSessionsCompleted.
        ''' </summary>
        Public Overloads Sub GetServiceSessionsAsync(ByVal userState As Object)
            ' Lazy creation of the callback delegate.
            If (Me.GetServiceSessionsOperationCompleted Is Nothing) Then
                Me.GetServiceSessionsOperationCompleted = AddressOf Me.OnGetServiceSessionsOperationCompleted
            End If
            ' Starts the request.
            Me.InvokeAsync("GetServiceSessions", New Object(-1) {}, Me.GetServiceSessionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetServiceSessions.
        ''' </summary>
        Private Sub OnGetServiceSessionsOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is attached.
            If (Not (Me.GetServiceSessionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetServiceSessionsCompleted.
                RaiseEvent GetServiceSessionsCompleted(Me, New GetServiceSessionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking RemoveSession, taking a Long sId and returning the service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveSession", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveSession(ByVal sId As Long) As String
            ' The single Long is boxed into the argument array.
            Dim results() As Object = Me.Invoke("RemoveSession", New Object() {sId})
            ' Returns the reply string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' RemoveSessionAsync with no user state.
        ''' </summary>
        Public Overloads Sub RemoveSessionAsync(ByVal sId As Long)
            Me.RemoveSessionAsync(sId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous RemoveSession; its outcome is reported through RemoveSessionCompleted.
        ''' </summary>
        Public Overloads Sub RemoveSessionAsync(ByVal sId As Long, ByVal userState As Object)
            ' Creates the callback once.
            If (Me.RemoveSessionOperationCompleted Is Nothing) Then
                Me.RemoveSessionOperationCompleted = AddressOf Me.OnRemoveSessionOperationCompleted
            End If
            ' Sends sId and returns at once.
            Me.InvokeAsync("RemoveSession", New Object() {sId}, Me.RemoveSessionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for RemoveSession.
        ''' </summary>
        Private Sub OnRemoveSessionOperationCompleted(ByVal arg As Object)
            ' Returns if no one subscribed.
            If (Not (Me.RemoveSessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RemoveSessionCompleted with the completion data.
                RaiseEvent RemoveSessionCompleted(Me, New RemoveSessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking GetMobileControl; it has the same five-argument paging and sorting shape as
        ''' GetLoginedSessions and returns raw XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMobileControl", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMobileControl(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The arguments go in parameter order: expression, offset, count, sortField, sortAsc.
            Dim results() As Object = Me.Invoke("GetMobileControl", New Object() {expression, offset, count, sortField, sortAsc})
            ' Returns the XmlNode reply.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' GetMobileControlAsync with user state Nothing.
        ''' </summary>
        Public Overloads Sub GetMobileControlAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetMobileControlAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetMobileControl; the XML arrives through GetMobileControlCompleted.
        ''' </summary>
        Public Overloads Sub GetMobileControlAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Creates the callback on first use.
            If (Me.GetMobileControlOperationCompleted Is Nothing) Then
                Me.GetMobileControlOperationCompleted = AddressOf Me.OnGetMobileControlOperationCompleted
            End If
            ' Begins the request with the five arguments.
            Me.InvokeAsync("GetMobileControl", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetMobileControlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetMobileControl.
        ''' </summary>
        Private Sub OnGetMobileControlOperationCompleted(ByVal arg As Object)
            ' Without handlers the result is dropped.
            If (Not (Me.GetMobileControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetMobileControlCompleted.
                RaiseEvent GetMobileControlCompleted(Me, New GetMobileControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking CreateMobileControl: name, desc, deviceId and an allow flag, with the reply
        ''' returned as an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateMobileControl", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateMobileControl(ByVal name As String, ByVal desc As String, ByVal deviceId As String, ByVal allow As Boolean) As System.Xml.XmlNode
            ' Four arguments in parameter order; allow is the only non-string one.
            Dim results() As Object = Me.Invoke("CreateMobileControl", New Object() {name, desc, deviceId, allow})
            ' Returns the XML reply.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' CreateMobileControlAsync without user state.
        ''' </summary>
        Public Overloads Sub CreateMobileControlAsync(ByVal name As String, ByVal desc As String, ByVal deviceId As String, ByVal allow As Boolean)
            Me.CreateMobileControlAsync(name, desc, deviceId, allow, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous CreateMobileControl; the reply arrives through
        ''' CreateMobileControlCompleted.
        ''' </summary>
        Public Overloads Sub CreateMobileControlAsync(ByVal name As String, ByVal desc As String, ByVal deviceId As String, ByVal allow As Boolean, ByVal userState As Object)
            ' Builds the callback once.
            If (Me.CreateMobileControlOperationCompleted Is Nothing) Then
                Me.CreateMobileControlOperationCompleted = AddressOf Me.OnCreateMobileControlOperationCompleted
            End If
            ' Sends the four arguments.
            Me.InvokeAsync("CreateMobileControl", New Object() {name, desc, deviceId, allow}, Me.CreateMobileControlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CreateMobileControl.
        ''' </summary>
        Private Sub OnCreateMobileControlOperationCompleted(ByVal arg As Object)
            ' Skipped when there are no subscribers.
            If (Not (Me.CreateMobileControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreateMobileControlCompleted.
                RaiseEvent CreateMobileControlCompleted(Me, New CreateMobileControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking UpdateMobileControl. It takes CreateMobileControl's four fields preceded by a
        ''' Long mcId, and returns XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateMobileControl", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMobileControl(ByVal mcId As Long, ByVal name As String, ByVal desc As String, ByVal deviceId As String, ByVal allow As Boolean) As System.Xml.XmlNode
            ' mcId goes first, ahead of the same four values that CreateMobileControl sends.
            Dim results() As Object = Me.Invoke("UpdateMobileControl", New Object() {mcId, name, desc, deviceId, allow})
            ' Returns the XmlNode reply.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' UpdateMobileControlAsync with no user state.
        ''' </summary>
        Public Overloads Sub UpdateMobileControlAsync(ByVal mcId As Long, ByVal name As String, ByVal desc As String, ByVal deviceId As String, ByVal allow As Boolean)
            Me.UpdateMobileControlAsync(mcId, name, desc, deviceId, allow, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous UpdateMobileControl; the reply arrives through
        ''' UpdateMobileControlCompleted.
        ''' </summary>
        Public Overloads Sub UpdateMobileControlAsync(ByVal mcId As Long, ByVal name As String, ByVal desc As String, ByVal deviceId As String, ByVal allow As Boolean, ByVal userState As Object)
            ' Lazily creates the callback.
            If (Me.UpdateMobileControlOperationCompleted Is Nothing) Then
                Me.UpdateMobileControlOperationCompleted = AddressOf Me.OnUpdateMobileControlOperationCompleted
            End If
            ' Sends the five arguments in parameter order.
            Me.InvokeAsync("UpdateMobileControl", New Object() {mcId, name, desc, deviceId, allow}, Me.UpdateMobileControlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UpdateMobileControl.
        ''' </summary>
        Private Sub OnUpdateMobileControlOperationCompleted(ByVal arg As Object)
            ' No event when nothing listens.
            If (Not (Me.UpdateMobileControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateMobileControlCompleted.
                RaiseEvent UpdateMobileControlCompleted(Me, New UpdateMobileControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking DeleteMobileControl by Long mcId, returning a string rather than XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteMobileControl", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteMobileControl(ByVal mcId As Long) As String
            ' The single argument is the Long mcId.
            Dim results() As Object = Me.Invoke("DeleteMobileControl", New Object() {mcId})
            ' Returns the reply string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DeleteMobileControlAsync without user state.
        ''' </summary>
        Public Overloads Sub DeleteMobileControlAsync(ByVal mcId As Long)
            Me.DeleteMobileControlAsync(mcId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous DeleteMobileControl; the reply arrives through
        ''' DeleteMobileControlCompleted.
        ''' </summary>
        Public Overloads Sub DeleteMobileControlAsync(ByVal mcId As Long, ByVal userState As Object)
            ' Creates the callback on first use.
            If (Me.DeleteMobileControlOperationCompleted Is Nothing) Then
                Me.DeleteMobileControlOperationCompleted = AddressOf Me.OnDeleteMobileControlOperationCompleted
            End If
            ' Starts the request.
            Me.InvokeAsync("DeleteMobileControl", New Object() {mcId}, Me.DeleteMobileControlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DeleteMobileControl.
        ''' </summary>
        Private Sub OnDeleteMobileControlOperationCompleted(ByVal arg As Object)
            ' Returns if there are no handlers.
            If (Not (Me.DeleteMobileControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteMobileControlCompleted.
                RaiseEvent DeleteMobileControlCompleted(Me, New DeleteMobileControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking UpdateUserDeviceToken with a single string, returning the service's string
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateUserDeviceToken", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUserDeviceToken(ByVal deviceToken As String) As String
            ' One-element argument array holding deviceToken.
            Dim results() As Object = Me.Invoke("UpdateUserDeviceToken", New Object() {deviceToken})
            ' Returns the reply string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' UpdateUserDeviceTokenAsync with no user state.
        ''' </summary>
        Public Overloads Sub UpdateUserDeviceTokenAsync(ByVal deviceToken As String)
            Me.UpdateUserDeviceTokenAsync(deviceToken, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous UpdateUserDeviceToken; the reply arrives through
        ''' UpdateUserDeviceTokenCompleted.
        ''' </summary>
        Public Overloads Sub UpdateUserDeviceTokenAsync(ByVal deviceToken As String, ByVal userState As Object)
            ' The callback is created once per proxy.
            If (Me.UpdateUserDeviceTokenOperationCompleted Is Nothing) Then
                Me.UpdateUserDeviceTokenOperationCompleted = AddressOf Me.OnUpdateUserDeviceTokenOperationCompleted
            End If
            ' Sends the token and returns at once.
            Me.InvokeAsync("UpdateUserDeviceToken", New Object() {deviceToken}, Me.UpdateUserDeviceTokenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UpdateUserDeviceToken.
        ''' </summary>
        Private Sub OnUpdateUserDeviceTokenOperationCompleted(ByVal arg As Object)
            ' Skips raising the event without subscribers.
            If (Not (Me.UpdateUserDeviceTokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateUserDeviceTokenCompleted with the completion data.
                RaiseEvent UpdateUserDeviceTokenCompleted(Me, New UpdateUserDeviceTokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending asynchronous call started with this same userState object. The
        ''' matching handler still runs and raises its Completed event, with Cancelled set. The
        ''' method adds nothing to the base behaviour; it only forwards the call.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Reports True only for an absolute URL whose host is localhost, compared without regard
        ''' to case, and whose port is 1024 or higher. Despite the name, no file system is checked.
        ''' The constructor and the Url setter use the answer to decide when default credentials are
        ''' turned on or cleared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A URL that is Nothing or empty counts as not local, and the method returns before
            ' Uri parsing is attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The System.Uri constructor throws UriFormatException for a relative or malformed
            ' string, and that exception reaches whichever caller passed the URL in.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
