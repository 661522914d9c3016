' Wraps a remote SOAP web service so the rest of the program can call its operations like local
' methods. The Web class sends every request over HTTP through the base SoapHttpClientProtocol. A
' synchronous method hands the operation name and its arguments to Invoke and casts the first
' result. Each Async pair starts InvokeAsync with a cached completion delegate, which raises a
' typed Completed event once the reply arrives. The endpoint comes from application settings in
' the constructor. A shared flag records whether default credentials were switched on
' automatically for a localhost endpoint or chosen by the caller, so that changing Url undoes only
' the automatic choice.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWeb
    
    ''' <summary>
    ''' The attributes bind the proxy to the service binding named WebSoap in the service's XML
    ''' namespace, make the debugger step over its members rather than into them, and stop the
    ''' designer from treating the class as a visual component. Inheriting SoapHttpClientProtocol
    ''' supplies Invoke, InvokeAsync, Url, credentials, Timeout and cancellation, and every member
    ''' below relies on them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class Web
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one cached completion callback. It is created on the first
        ''' asynchronous call of that operation, reused afterwards, and passed to InvokeAsync as the
        ''' routine to run when the reply, an error or a cancellation arrives. The fields start as
        ''' Nothing, so an operation that is only called synchronously never allocates one.
        ''' </summary>
        Private EncryptUrlStringOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DecryptIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EncryptIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelTempFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTempLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetViewerMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServerVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetXmlFromSrvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReloadConfigurationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllCustWebPartOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteCustWebPartOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllResWebPartOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateCustWebPartOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCustomSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLanguageListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDashboardForOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContentBySIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContentByvIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocuSignLoginUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocuSignSendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocuSignEmbeddedSignOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProjectCodeByTeamOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompleteUploadFormTempOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MailToInternalEncryptUrlStringOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendPreviewAlertEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetColumnPositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllTableForColumnPositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetColumnDefaultPositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateColumnPositionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the last callback slot. Adding an operation means adding a slot, an event, a
        ''' completion routine and a synchronous method, all tied together by the same operation
        ''' name string.
        ''' </summary>
        Private ResetColumnPositionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds True once the caller has chosen credentials through the shadowed
        ''' UseDefaultCredentials setter, or when the initial endpoint was not local. It holds False
        ''' only while default credentials were switched on automatically for a localhost endpoint.
        ''' The Url setter reads it to decide whether it may switch them back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from the application's settings and chooses credentials from it. For
        ''' a local endpoint, default credentials are switched on and the flag is left False, which
        ''' marks that choice as automatic. For any other endpoint the flag is set True, so a later
        ''' Url change never alters credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter below, not straight to the base property, so
            ' the credential logic there runs for the initial address too.
            Me.Url = My.MySettings.Default.SOLRIFEN_ClientAPI_WSWeb_Web
            ' Checks the same address again. A host named localhost on port 1024 or higher counts
            ' as local. A setting value that is not an absolute URI makes the Uri constructor
            ' inside the check throw, so construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property flips the flag to True as a side effect, so the
                ' next line has to come after it to mark the choice as automatic. If the two lines
                ' were swapped, the flag would stay True and the Url setter would never clear
                ' these credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Non-local or empty endpoint: the credential setting keeps the base default and
                ' counts as already decided, so later Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving the proxy away from a localhost endpoint can undo
        ''' credentials that the constructor switched on by itself.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit-choice flag stays False.
                    ' Moving back to localhost later does not switch the credentials on again,
                    ' because only the constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored in every case, local or not. Only the credential setting
                ' depends on the check above.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment by the caller, True or False, is
        ''' remembered as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set after the value is applied. From then on the Url setter never changes
                ' credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' There is one public event per operation, raised when the matching Async call finishes.
        ''' Handlers receive an args object that carries the results array, any error, the cancelled
        ''' flag and the caller's userState. VB keeps subscribers in a hidden field named after the
        ''' event with Event appended, and the completion routines test that field before raising.
        ''' </summary>
        Public Event EncryptUrlStringCompleted As EncryptUrlStringCompletedEventHandler
        
        Public Event DecryptIdCompleted As DecryptIdCompletedEventHandler
        
        Public Event EncryptIdCompleted As EncryptIdCompletedEventHandler
        
        Public Event CancelTempFileCompleted As CancelTempFileCompletedEventHandler
        
        Public Event GetTempLinkCompleted As GetTempLinkCompletedEventHandler
        
        Public Event GetViewerMessageCompleted As GetViewerMessageCompletedEventHandler
        
        Public Event GetServerVersionCompleted As GetServerVersionCompletedEventHandler
        
        Public Event GetXmlFromSrvCompleted As GetXmlFromSrvCompletedEventHandler
        
        Public Event ReloadConfigurationCompleted As ReloadConfigurationCompletedEventHandler
        
        Public Event GetAllCustWebPartCompleted As GetAllCustWebPartCompletedEventHandler
        
        Public Event DeleteCustWebPartCompleted As DeleteCustWebPartCompletedEventHandler
        
        Public Event GetAllResWebPartCompleted As GetAllResWebPartCompletedEventHandler
        
        Public Event CreateCustWebPartCompleted As CreateCustWebPartCompletedEventHandler
        
        Public Event GetCustomSettingCompleted As GetCustomSettingCompletedEventHandler
        
        Public Event SaveCustomSettingCompleted As SaveCustomSettingCompletedEventHandler
        
        Public Event GetLanguageListCompleted As GetLanguageListCompletedEventHandler
        
        Public Event GetDashboardForCompleted As GetDashboardForCompletedEventHandler
        
        Public Event GetContentBySIdCompleted As GetContentBySIdCompletedEventHandler
        
        Public Event GetContentByvIdCompleted As GetContentByvIdCompletedEventHandler
        
        Public Event GetDocuSignLoginUrlCompleted As GetDocuSignLoginUrlCompletedEventHandler
        
        Public Event DocuSignSendCompleted As DocuSignSendCompletedEventHandler
        
        Public Event DocuSignEmbeddedSignCompleted As DocuSignEmbeddedSignCompletedEventHandler
        
        Public Event GetProjectCodeByTeamCompleted As GetProjectCodeByTeamCompletedEventHandler
        
        Public Event CompleteUploadFormTempCompleted As CompleteUploadFormTempCompletedEventHandler
        
        Public Event MailToInternalEncryptUrlStringCompleted As MailToInternalEncryptUrlStringCompletedEventHandler
        
        Public Event SendPreviewAlertEmailCompleted As SendPreviewAlertEmailCompletedEventHandler
        
        Public Event GetColumnPositionCompleted As GetColumnPositionCompletedEventHandler
        
        Public Event GetAllTableForColumnPositionCompleted As GetAllTableForColumnPositionCompletedEventHandler
        
        Public Event GetColumnDefaultPositionCompleted As GetColumnDefaultPositionCompletedEventHandler
        
        Public Event UpdateColumnPositionCompleted As UpdateColumnPositionCompletedEventHandler
        
        ''' <summary>
        ''' These events fire only for asynchronous calls. The synchronous methods return or throw
        ''' directly and never touch them.
        ''' </summary>
        Public Event ResetColumnPositionCompleted As ResetColumnPositionCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call to the EncryptUrlString operation. The attribute fixes the SOAPAction
        ''' header, wraps the arguments in an element named after the operation in the service
        ''' namespace, and writes them as literal XML. The parameter names val, location and
        ''' clipboard therefore become the child element names the server reads, and renaming a
        ''' parameter changes the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/EncryptUrlString", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EncryptUrlString(ByVal val As String, ByVal location As String, ByVal clipboard As Boolean) As String
            ' Invoke looks up this method's SOAP metadata by the name string, serializes the array
            ' in the order given, and blocks until the response is parsed. A SOAP fault surfaces
            ' as a SoapException and a transport failure as a WebException. The string must stay
            ' equal to the method name, and the array order must match the parameter list.
            Dim results() As Object = Me.Invoke("EncryptUrlString", New Object() {val, location, clipboard})
            ' The wrapped response carries one return value, so the results array has a single
            ' element, and CType converts it to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call without a userState. The result arrives
        ''' through EncryptUrlStringCompleted.
        ''' </summary>
        Public Overloads Sub EncryptUrlStringAsync(ByVal val As String, ByVal location As String, ByVal clipboard As Boolean)
            Me.EncryptUrlStringAsync(val, location, clipboard, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request without blocking and returns at once. The completion delegate is
        ''' created on first use and stored for reuse. userState comes back in the completion args
        ''' and is the key CancelAsync uses, so callers running several of these at once need
        ''' distinct state objects to tell the replies apart or to cancel just one.
        ''' </summary>
        Public Overloads Sub EncryptUrlStringAsync(ByVal val As String, ByVal location As String, ByVal clipboard As Boolean, ByVal userState As Object)
            If (Me.EncryptUrlStringOperationCompleted Is Nothing) Then
                Me.EncryptUrlStringOperationCompleted = AddressOf Me.OnEncryptUrlStringOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so in a UI application
            ' the completion routine runs on the thread that started the call and handlers can
            ' touch controls directly.
            Me.InvokeAsync("EncryptUrlString", New Object() {val, location, clipboard}, Me.EncryptUrlStringOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the request finishes, fails or is cancelled. If no handler is attached it does
        ''' nothing, so a reply nobody listens for is dropped without error. Otherwise it builds the
        ''' operation's own args type and passes on the raw results array, the error, the cancelled
        ''' flag and userState unchanged. Reading a typed result from that array is left to the args
        ''' type.
        ''' </summary>
        Private Sub OnEncryptUrlStringOperationCompleted(ByVal arg As Object)
            ' VB's Not binds more loosely than Is, so this reads as "the hidden event field is not
            ' Nothing", meaning at least one handler is subscribed.
            If (Not (Me.EncryptUrlStringCompletedEvent) Is Nothing) Then
                ' SendOrPostCallback types its argument as Object. The base hands it an
                ' InvokeCompletedEventArgs, and this cast recovers it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EncryptUrlStringCompleted(Me, New EncryptUrlStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call to DecryptId. It sends id and passcode as two string elements in that
        ''' order and returns the server's string reply. Any transformation of the values happens on
        ''' the server, and this method only carries them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DecryptId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DecryptId(ByVal id As String, ByVal passcode As String) As String
            ' Two-element argument array. Invoke pairs values with parameters by position, so
            ' swapping id and passcode here would send each value under the wrong element name.
            Dim results() As Object = Me.Invoke("DecryptId", New Object() {id, passcode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorter form for callers that do not need to match a reply to a particular request.
        ''' </summary>
        Public Overloads Sub DecryptIdAsync(ByVal id As String, ByVal passcode As String)
            Me.DecryptIdAsync(id, passcode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the DecryptId delegate only when its field is still Nothing. After that the same
        ''' delegate goes with every call from this instance.
        ''' </summary>
        Public Overloads Sub DecryptIdAsync(ByVal id As String, ByVal passcode As String, ByVal userState As Object)
            If (Me.DecryptIdOperationCompleted Is Nothing) Then
                Me.DecryptIdOperationCompleted = AddressOf Me.OnDecryptIdOperationCompleted
            End If
            Me.InvokeAsync("DecryptId", New Object() {id, passcode}, Me.DecryptIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DecryptIdCompleted only when a handler is attached. A failure arrives in the
        ''' args' Error rather than as a thrown exception, so handlers need to check Error and
        ''' Cancelled before reading the result.
        ''' </summary>
        Private Sub OnDecryptIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.DecryptIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DecryptIdCompleted(Me, New DecryptIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call to EncryptId, with the same two string parameters in the same order as
        ''' DecryptId, returning a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/EncryptId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EncryptId(ByVal id As String, ByVal passcode As String) As String
            Dim results() As Object = Me.Invoke("EncryptId", New Object() {id, passcode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts EncryptId with no state object, and the completion args then report userState as
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub EncryptIdAsync(ByVal id As String, ByVal passcode As String)
            Me.EncryptIdAsync(id, passcode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the EncryptId delegate after it is first created. Each call builds a fresh
        ''' two-element array, so every request carries the values passed to that call.
        ''' </summary>
        Public Overloads Sub EncryptIdAsync(ByVal id As String, ByVal passcode As String, ByVal userState As Object)
            If (Me.EncryptIdOperationCompleted Is Nothing) Then
                Me.EncryptIdOperationCompleted = AddressOf Me.OnEncryptIdOperationCompleted
            End If
            Me.InvokeAsync("EncryptId", New Object() {id, passcode}, Me.EncryptIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the EncryptId outcome to its event, with the results array passed on as received
        ''' from the base.
        ''' </summary>
        Private Sub OnEncryptIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.EncryptIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EncryptIdCompleted(Me, New EncryptIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends one uuId string. The return type is Object, so the value is
        ''' whatever the XML serializer built for an untyped element, and callers need to check its
        ''' runtime type before using it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CancelTempFile", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelTempFile(ByVal uuId As String) As Object
            Dim results() As Object = Me.Invoke("CancelTempFile", New Object() {uuId})
            ' A CType to Object converts nothing; the deserialized element is returned as it is.
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub CancelTempFileAsync(ByVal uuId As String)
            Me.CancelTempFileAsync(uuId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup, here for CancelTempFile. The uuId goes as the single array
        ''' element.
        ''' </summary>
        Public Overloads Sub CancelTempFileAsync(ByVal uuId As String, ByVal userState As Object)
            If (Me.CancelTempFileOperationCompleted Is Nothing) Then
                Me.CancelTempFileOperationCompleted = AddressOf Me.OnCancelTempFileOperationCompleted
            End If
            Me.InvokeAsync("CancelTempFile", New Object() {uuId}, Me.CancelTempFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CancelTempFileCompleted. Its results array holds the same untyped value that the
        ''' synchronous form returns.
        ''' </summary>
        Private Sub OnCancelTempFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelTempFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelTempFileCompleted(Me, New CancelTempFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string element named data and returns the server's string. Neither string is
        ''' inspected on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTempLink", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTempLink(ByVal data As String) As String
            Dim results() As Object = Me.Invoke("GetTempLink", New Object() {data})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTempLinkAsync(ByVal data As String)
            Me.GetTempLinkAsync(data, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetTempLink asynchronously. Passing the same non-null userState for two calls
        ''' still pending is rejected by the base class.
        ''' </summary>
        Public Overloads Sub GetTempLinkAsync(ByVal data As String, ByVal userState As Object)
            If (Me.GetTempLinkOperationCompleted Is Nothing) Then
                Me.GetTempLinkOperationCompleted = AddressOf Me.OnGetTempLinkOperationCompleted
            End If
            Me.InvokeAsync("GetTempLink", New Object() {data}, Me.GetTempLinkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion routine for GetTempLink. With no subscriber the reply is discarded.
        ''' </summary>
        Private Sub OnGetTempLinkOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTempLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTempLinkCompleted(Me, New GetTempLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a Long sId, written as an XML long, and returns a string. The value stays 64-bit
        ''' on this side, so identifiers beyond Integer range are sent as they are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetViewerMessage", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViewerMessage(ByVal sId As Long) As String
            Dim results() As Object = Me.Invoke("GetViewerMessage", New Object() {sId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetViewerMessageAsync(ByVal sId As Long)
            Me.GetViewerMessageAsync(sId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Long is boxed into the Object array. Serialization still uses the declared Long
        ''' parameter type taken from the method metadata.
        ''' </summary>
        Public Overloads Sub GetViewerMessageAsync(ByVal sId As Long, ByVal userState As Object)
            If (Me.GetViewerMessageOperationCompleted Is Nothing) Then
                Me.GetViewerMessageOperationCompleted = AddressOf Me.OnGetViewerMessageOperationCompleted
            End If
            Me.InvokeAsync("GetViewerMessage", New Object() {sId}, Me.GetViewerMessageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetViewerMessageCompleted with the boxed results array from the base.
        ''' </summary>
        Private Sub OnGetViewerMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViewerMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViewerMessageCompleted(Me, New GetViewerMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation. The request carries an empty wrapper element, and the single
        ''' string from the reply is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetServerVersion", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerVersion() As String
            ' New Object(-1) {} declares an upper bound of -1, which gives a zero-length array
            ' matching the empty parameter list.
            Dim results() As Object = Me.Invoke("GetServerVersion", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetServerVersionAsync()
            Me.GetServerVersionAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same empty array for the asynchronous form. Only the callback and userState differ from
        ''' the synchronous call.
        ''' </summary>
        Public Overloads Sub GetServerVersionAsync(ByVal userState As Object)
            If (Me.GetServerVersionOperationCompleted Is Nothing) Then
                Me.GetServerVersionOperationCompleted = AddressOf Me.OnGetServerVersionOperationCompleted
            End If
            Me.InvokeAsync("GetServerVersion", New Object(-1) {}, Me.GetServerVersionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetServerVersionCompleted once the reply, a fault or a cancellation arrives.
        ''' </summary>
        Private Sub OnGetServerVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetServerVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServerVersionCompleted(Me, New GetServerVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a file name string and returns the reply as an XmlNode, so the caller gets the
        ''' server's XML as a node tree rather than as text and has to walk it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetXmlFromSrv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXmlFromSrv(ByVal fname As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetXmlFromSrv", New Object() {fname})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetXmlFromSrvAsync(ByVal fname As String)
            Me.GetXmlFromSrvAsync(fname, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetXmlFromSrv asynchronously. The node is delivered inside the results array of
        ''' the completion args.
        ''' </summary>
        Public Overloads Sub GetXmlFromSrvAsync(ByVal fname As String, ByVal userState As Object)
            If (Me.GetXmlFromSrvOperationCompleted Is Nothing) Then
                Me.GetXmlFromSrvOperationCompleted = AddressOf Me.OnGetXmlFromSrvOperationCompleted
            End If
            Me.InvokeAsync("GetXmlFromSrv", New Object() {fname}, Me.GetXmlFromSrvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetXmlFromSrvCompleted. The results array still holds the node as deserialized,
        ''' and the args type exposes it.
        ''' </summary>
        Private Sub OnGetXmlFromSrvOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetXmlFromSrvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetXmlFromSrvCompleted(Me, New GetXmlFromSrvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call that returns the server's string reply. Like every synchronous method
        ''' here it blocks for the whole round trip, up to the base Timeout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ReloadConfiguration", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReloadConfiguration() As String
            Dim results() As Object = Me.Invoke("ReloadConfiguration", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReloadConfigurationAsync()
            Me.ReloadConfigurationAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of ReloadConfiguration with an empty argument array.
        ''' </summary>
        Public Overloads Sub ReloadConfigurationAsync(ByVal userState As Object)
            If (Me.ReloadConfigurationOperationCompleted Is Nothing) Then
                Me.ReloadConfigurationOperationCompleted = AddressOf Me.OnReloadConfigurationOperationCompleted
            End If
            Me.InvokeAsync("ReloadConfiguration", New Object(-1) {}, Me.ReloadConfigurationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ReloadConfigurationCompleted when the call ends, whether it succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnReloadConfigurationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReloadConfigurationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReloadConfigurationCompleted(Me, New ReloadConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call whose reply is returned as an XmlNode. The structure of that XML is
        ''' defined by the server, not here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllCustWebPart", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllCustWebPart() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetAllCustWebPart", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllCustWebPartAsync()
            Me.GetAllCustWebPartAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetAllCustWebPart without arguments. The node arrives later in the completion
        ''' args.
        ''' </summary>
        Public Overloads Sub GetAllCustWebPartAsync(ByVal userState As Object)
            If (Me.GetAllCustWebPartOperationCompleted Is Nothing) Then
                Me.GetAllCustWebPartOperationCompleted = AddressOf Me.OnGetAllCustWebPartOperationCompleted
            End If
            Me.InvokeAsync("GetAllCustWebPart", New Object(-1) {}, Me.GetAllCustWebPartOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAllCustWebPartCompleted for subscribed handlers only.
        ''' </summary>
        Private Sub OnGetAllCustWebPartOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllCustWebPartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllCustWebPartCompleted(Me, New GetAllCustWebPartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a single name string and returns the server's string reply. Whether a missing name
        ''' counts as an error is decided by the server, and it shows up either as a fault or in
        ''' that reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteCustWebPart", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCustWebPart(ByVal name As String) As String
            Dim results() As Object = Me.Invoke("DeleteCustWebPart", New Object() {name})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteCustWebPartAsync(ByVal name As String)
            Me.DeleteCustWebPartAsync(name, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous DeleteCustWebPart. The name is captured in the argument array when this
        ''' method is called.
        ''' </summary>
        Public Overloads Sub DeleteCustWebPartAsync(ByVal name As String, ByVal userState As Object)
            If (Me.DeleteCustWebPartOperationCompleted Is Nothing) Then
                Me.DeleteCustWebPartOperationCompleted = AddressOf Me.OnDeleteCustWebPartOperationCompleted
            End If
            Me.InvokeAsync("DeleteCustWebPart", New Object() {name}, Me.DeleteCustWebPartOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteCustWebPartCompleted with the reply string or the error.
        ''' </summary>
        Private Sub OnDeleteCustWebPartOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCustWebPartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCustWebPartCompleted(Me, New DeleteCustWebPartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call returning an XmlNode, handled the same way as GetAllCustWebPart but
        ''' under its own operation name and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllResWebPart", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllResWebPart() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetAllResWebPart", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllResWebPartAsync()
            Me.GetAllResWebPartAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetAllResWebPart asynchronously with an empty argument array.
        ''' </summary>
        Public Overloads Sub GetAllResWebPartAsync(ByVal userState As Object)
            If (Me.GetAllResWebPartOperationCompleted Is Nothing) Then
                Me.GetAllResWebPartOperationCompleted = AddressOf Me.OnGetAllResWebPartOperationCompleted
            End If
            Me.InvokeAsync("GetAllResWebPart", New Object(-1) {}, Me.GetAllResWebPartOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAllResWebPartCompleted.
        ''' </summary>
        Private Sub OnGetAllResWebPartOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllResWebPartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllResWebPartCompleted(Me, New GetAllResWebPartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five parameters travel in declaration order: type and processName as strings, sId and
        ''' icId as XML longs, then fieldIdList as one string. Any list format inside fieldIdList is
        ''' the server's concern, because this side passes it as plain text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateCustWebPart", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustWebPart(ByVal type As String, ByVal processName As String, ByVal sId As Long, ByVal icId As Long, ByVal fieldIdList As String) As String
            ' The array order has to match the five parameters exactly. Because sId and icId are
            ' both Long, swapping them would compile and still send wrong values.
            Dim results() As Object = Me.Invoke("CreateCustWebPart", New Object() {type, processName, sId, icId, fieldIdList})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CreateCustWebPartAsync(ByVal type As String, ByVal processName As String, ByVal sId As Long, ByVal icId As Long, ByVal fieldIdList As String)
            Me.CreateCustWebPartAsync(type, processName, sId, icId, fieldIdList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous CreateCustWebPart, with the same five values in the same order plus the
        ''' caller's userState.
        ''' </summary>
        Public Overloads Sub CreateCustWebPartAsync(ByVal type As String, ByVal processName As String, ByVal sId As Long, ByVal icId As Long, ByVal fieldIdList As String, ByVal userState As Object)
            If (Me.CreateCustWebPartOperationCompleted Is Nothing) Then
                Me.CreateCustWebPartOperationCompleted = AddressOf Me.OnCreateCustWebPartOperationCompleted
            End If
            Me.InvokeAsync("CreateCustWebPart", New Object() {type, processName, sId, icId, fieldIdList}, Me.CreateCustWebPartOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreateCustWebPartCompleted with the string the server returned.
        ''' </summary>
        Private Sub OnCreateCustWebPartOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateCustWebPartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateCustWebPartCompleted(Me, New CreateCustWebPartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one keys string and returns the matching settings as an XmlNode. How several keys
        ''' are combined in that string is left to the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetCustomSetting", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomSetting(ByVal keys As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetCustomSetting", New Object() {keys})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetCustomSettingAsync(ByVal keys As String)
            Me.GetCustomSettingAsync(keys, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetCustomSetting asynchronously. The node reaches handlers through the completion
        ''' args.
        ''' </summary>
        Public Overloads Sub GetCustomSettingAsync(ByVal keys As String, ByVal userState As Object)
            If (Me.GetCustomSettingOperationCompleted Is Nothing) Then
                Me.GetCustomSettingOperationCompleted = AddressOf Me.OnGetCustomSettingOperationCompleted
            End If
            Me.InvokeAsync("GetCustomSetting", New Object() {keys}, Me.GetCustomSettingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCustomSettingCompleted.
        ''' </summary>
        Private Sub OnGetCustomSettingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomSettingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomSettingCompleted(Me, New GetCustomSettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends propsText as one string and returns an XmlNode reply. This side parses nothing
        ''' inside propsText.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SaveCustomSetting", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCustomSetting(ByVal propsText As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("SaveCustomSetting", New Object() {propsText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub SaveCustomSettingAsync(ByVal propsText As String)
            Me.SaveCustomSettingAsync(propsText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous SaveCustomSetting. The XmlNode reply is delivered in the completion args.
        ''' </summary>
        Public Overloads Sub SaveCustomSettingAsync(ByVal propsText As String, ByVal userState As Object)
            If (Me.SaveCustomSettingOperationCompleted Is Nothing) Then
                Me.SaveCustomSettingOperationCompleted = AddressOf Me.OnSaveCustomSettingOperationCompleted
            End If
            Me.InvokeAsync("SaveCustomSetting", New Object() {propsText}, Me.SaveCustomSettingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveCustomSettingCompleted to subscribed handlers.
        ''' </summary>
        Private Sub OnSaveCustomSettingOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCustomSettingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCustomSettingCompleted(Me, New SaveCustomSettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call returning a single string. Splitting it into separate languages is up
        ''' to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLanguageList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLanguageList() As String
            Dim results() As Object = Me.Invoke("GetLanguageList", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLanguageListAsync()
            Me.GetLanguageListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetLanguageList asynchronously with an empty argument array.
        ''' </summary>
        Public Overloads Sub GetLanguageListAsync(ByVal userState As Object)
            If (Me.GetLanguageListOperationCompleted Is Nothing) Then
                Me.GetLanguageListOperationCompleted = AddressOf Me.OnGetLanguageListOperationCompleted
            End If
            Me.InvokeAsync("GetLanguageList", New Object(-1) {}, Me.GetLanguageListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetLanguageListCompleted.
        ''' </summary>
        Private Sub OnGetLanguageListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLanguageListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLanguageListCompleted(Me, New GetLanguageListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one Long rId and returns the server's string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetDashboardFor", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDashboardFor(ByVal rId As Long) As String
            Dim results() As Object = Me.Invoke("GetDashboardFor", New Object() {rId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDashboardForAsync(ByVal rId As Long)
            Me.GetDashboardForAsync(rId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetDashboardFor. The boxed rId is the only array element.
        ''' </summary>
        Public Overloads Sub GetDashboardForAsync(ByVal rId As Long, ByVal userState As Object)
            If (Me.GetDashboardForOperationCompleted Is Nothing) Then
                Me.GetDashboardForOperationCompleted = AddressOf Me.OnGetDashboardForOperationCompleted
            End If
            Me.InvokeAsync("GetDashboardFor", New Object() {rId}, Me.GetDashboardForOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDashboardForCompleted with the reply or the error.
        ''' </summary>
        Private Sub OnGetDashboardForOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDashboardForCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDashboardForCompleted(Me, New GetDashboardForCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a Long sId and returns an untyped Object, as CancelTempFile does, so the caller
        ''' has to inspect what was deserialized.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetContentBySId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContentBySId(ByVal sId As Long) As Object
            Dim results() As Object = Me.Invoke("GetContentBySId", New Object() {sId})
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub GetContentBySIdAsync(ByVal sId As Long)
            Me.GetContentBySIdAsync(sId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetContentBySId asynchronously. The untyped result comes back in the results
        ''' array.
        ''' </summary>
        Public Overloads Sub GetContentBySIdAsync(ByVal sId As Long, ByVal userState As Object)
            If (Me.GetContentBySIdOperationCompleted Is Nothing) Then
                Me.GetContentBySIdOperationCompleted = AddressOf Me.OnGetContentBySIdOperationCompleted
            End If
            Me.InvokeAsync("GetContentBySId", New Object() {sId}, Me.GetContentBySIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetContentBySIdCompleted.
        ''' </summary>
        Private Sub OnGetContentBySIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetContentBySIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetContentBySIdCompleted(Me, New GetContentBySIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetContentBySId but with a separate operation and a vId parameter. The two
        ''' are not interchangeable, because the operation name and the element name both differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetContentByvId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContentByvId(ByVal vId As Long) As Object
            Dim results() As Object = Me.Invoke("GetContentByvId", New Object() {vId})
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub GetContentByvIdAsync(ByVal vId As Long)
            Me.GetContentByvIdAsync(vId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetContentByvId asynchronously, with its own cached delegate distinct from the
        ''' sId variant.
        ''' </summary>
        Public Overloads Sub GetContentByvIdAsync(ByVal vId As Long, ByVal userState As Object)
            If (Me.GetContentByvIdOperationCompleted Is Nothing) Then
                Me.GetContentByvIdOperationCompleted = AddressOf Me.OnGetContentByvIdOperationCompleted
            End If
            Me.InvokeAsync("GetContentByvId", New Object() {vId}, Me.GetContentByvIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetContentByvIdCompleted.
        ''' </summary>
        Private Sub OnGetContentByvIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetContentByvIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetContentByvIdCompleted(Me, New GetContentByvIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call that returns a string from the server. This side neither checks nor
        ''' opens it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetDocuSignLoginUrl", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocuSignLoginUrl() As String
            Dim results() As Object = Me.Invoke("GetDocuSignLoginUrl", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDocuSignLoginUrlAsync()
            Me.GetDocuSignLoginUrlAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetDocuSignLoginUrl asynchronously.
        ''' </summary>
        Public Overloads Sub GetDocuSignLoginUrlAsync(ByVal userState As Object)
            If (Me.GetDocuSignLoginUrlOperationCompleted Is Nothing) Then
                Me.GetDocuSignLoginUrlOperationCompleted = AddressOf Me.OnGetDocuSignLoginUrlOperationCompleted
            End If
            Me.InvokeAsync("GetDocuSignLoginUrl", New Object(-1) {}, Me.GetDocuSignLoginUrlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDocuSignLoginUrlCompleted.
        ''' </summary>
        Private Sub OnGetDocuSignLoginUrlOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocuSignLoginUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocuSignLoginUrlCompleted(Me, New GetDocuSignLoginUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a Long sId, then email and subject strings, in that order, and returns the
        ''' server's string reply. Nothing is validated on this side, so an empty email travels as
        ''' it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DocuSignSend", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocuSignSend(ByVal sId As Long, ByVal email As String, ByVal subject As String) As String
            Dim results() As Object = Me.Invoke("DocuSignSend", New Object() {sId, email, subject})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DocuSignSendAsync(ByVal sId As Long, ByVal email As String, ByVal subject As String)
            Me.DocuSignSendAsync(sId, email, subject, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous DocuSignSend with the same three values plus userState.
        ''' </summary>
        Public Overloads Sub DocuSignSendAsync(ByVal sId As Long, ByVal email As String, ByVal subject As String, ByVal userState As Object)
            If (Me.DocuSignSendOperationCompleted Is Nothing) Then
                Me.DocuSignSendOperationCompleted = AddressOf Me.OnDocuSignSendOperationCompleted
            End If
            Me.InvokeAsync("DocuSignSend", New Object() {sId, email, subject}, Me.DocuSignSendOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DocuSignSendCompleted.
        ''' </summary>
        Private Sub OnDocuSignSendOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocuSignSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DocuSignSendCompleted(Me, New DocuSignSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a Long sId and returns an XmlNode. Callers read whatever elements the server puts
        ''' in that node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DocuSignEmbeddedSign", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocuSignEmbeddedSign(ByVal sId As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("DocuSignEmbeddedSign", New Object() {sId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub DocuSignEmbeddedSignAsync(ByVal sId As Long)
            Me.DocuSignEmbeddedSignAsync(sId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts DocuSignEmbeddedSign asynchronously with the boxed sId.
        ''' </summary>
        Public Overloads Sub DocuSignEmbeddedSignAsync(ByVal sId As Long, ByVal userState As Object)
            If (Me.DocuSignEmbeddedSignOperationCompleted Is Nothing) Then
                Me.DocuSignEmbeddedSignOperationCompleted = AddressOf Me.OnDocuSignEmbeddedSignOperationCompleted
            End If
            Me.InvokeAsync("DocuSignEmbeddedSign", New Object() {sId}, Me.DocuSignEmbeddedSignOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DocuSignEmbeddedSignCompleted.
        ''' </summary>
        Private Sub OnDocuSignEmbeddedSignOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocuSignEmbeddedSignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DocuSignEmbeddedSignCompleted(Me, New DocuSignEmbeddedSignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call returning an XmlNode. No team value is sent, so any selection has to
        ''' be made by the server, for example from the request's credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetProjectCodeByTeam", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProjectCodeByTeam() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetProjectCodeByTeam", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetProjectCodeByTeamAsync()
            Me.GetProjectCodeByTeamAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetProjectCodeByTeam asynchronously.
        ''' </summary>
        Public Overloads Sub GetProjectCodeByTeamAsync(ByVal userState As Object)
            If (Me.GetProjectCodeByTeamOperationCompleted Is Nothing) Then
                Me.GetProjectCodeByTeamOperationCompleted = AddressOf Me.OnGetProjectCodeByTeamOperationCompleted
            End If
            Me.InvokeAsync("GetProjectCodeByTeam", New Object(-1) {}, Me.GetProjectCodeByTeamOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetProjectCodeByTeamCompleted.
        ''' </summary>
        Private Sub OnGetProjectCodeByTeamOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProjectCodeByTeamCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProjectCodeByTeamCompleted(Me, New GetProjectCodeByTeamCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four values go in order: fileName, guId and indexData as strings, then folderID as an
        ''' XML long. The server's string reply is returned. The guId is passed as text and is not
        ''' checked for format here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CompleteUploadFormTemp", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompleteUploadFormTemp(ByVal fileName As String, ByVal guId As String, ByVal indexData As String, ByVal folderID As Long) As String
            Dim results() As Object = Me.Invoke("CompleteUploadFormTemp", New Object() {fileName, guId, indexData, folderID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CompleteUploadFormTempAsync(ByVal fileName As String, ByVal guId As String, ByVal indexData As String, ByVal folderID As Long)
            Me.CompleteUploadFormTempAsync(fileName, guId, indexData, folderID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous CompleteUploadFormTemp with the same four values. A mistaken argument order
        ''' would only show up on the server.
        ''' </summary>
        Public Overloads Sub CompleteUploadFormTempAsync(ByVal fileName As String, ByVal guId As String, ByVal indexData As String, ByVal folderID As Long, ByVal userState As Object)
            If (Me.CompleteUploadFormTempOperationCompleted Is Nothing) Then
                Me.CompleteUploadFormTempOperationCompleted = AddressOf Me.OnCompleteUploadFormTempOperationCompleted
            End If
            Me.InvokeAsync("CompleteUploadFormTemp", New Object() {fileName, guId, indexData, folderID}, Me.CompleteUploadFormTempOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CompleteUploadFormTempCompleted.
        ''' </summary>
        Private Sub OnCompleteUploadFormTempOperationCompleted(ByVal arg As Object)
            If (Not (Me.CompleteUploadFormTempCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompleteUploadFormTempCompleted(Me, New CompleteUploadFormTempCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters and types as EncryptUrlString, but a separate operation with its own
        ''' SOAPAction, so the server handles the two calls independently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MailToInternalEncryptUrlString", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MailToInternalEncryptUrlString(ByVal val As String, ByVal location As String, ByVal clipboard As Boolean) As String
            Dim results() As Object = Me.Invoke("MailToInternalEncryptUrlString", New Object() {val, location, clipboard})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MailToInternalEncryptUrlStringAsync(ByVal val As String, ByVal location As String, ByVal clipboard As Boolean)
            Me.MailToInternalEncryptUrlStringAsync(val, location, clipboard, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous MailToInternalEncryptUrlString, with its own delegate and event separate
        ''' from EncryptUrlString.
        ''' </summary>
        Public Overloads Sub MailToInternalEncryptUrlStringAsync(ByVal val As String, ByVal location As String, ByVal clipboard As Boolean, ByVal userState As Object)
            If (Me.MailToInternalEncryptUrlStringOperationCompleted Is Nothing) Then
                Me.MailToInternalEncryptUrlStringOperationCompleted = AddressOf Me.OnMailToInternalEncryptUrlStringOperationCompleted
            End If
            Me.InvokeAsync("MailToInternalEncryptUrlString", New Object() {val, location, clipboard}, Me.MailToInternalEncryptUrlStringOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MailToInternalEncryptUrlStringCompleted.
        ''' </summary>
        Private Sub OnMailToInternalEncryptUrlStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.MailToInternalEncryptUrlStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MailToInternalEncryptUrlStringCompleted(Me, New MailToInternalEncryptUrlStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a Long dId and an action string and returns the server's string. Which action
        ''' values are accepted is decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SendPreviewAlertEmail", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendPreviewAlertEmail(ByVal dId As Long, ByVal action As String) As String
            Dim results() As Object = Me.Invoke("SendPreviewAlertEmail", New Object() {dId, action})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendPreviewAlertEmailAsync(ByVal dId As Long, ByVal action As String)
            Me.SendPreviewAlertEmailAsync(dId, action, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts SendPreviewAlertEmail asynchronously.
        ''' </summary>
        Public Overloads Sub SendPreviewAlertEmailAsync(ByVal dId As Long, ByVal action As String, ByVal userState As Object)
            If (Me.SendPreviewAlertEmailOperationCompleted Is Nothing) Then
                Me.SendPreviewAlertEmailOperationCompleted = AddressOf Me.OnSendPreviewAlertEmailOperationCompleted
            End If
            Me.InvokeAsync("SendPreviewAlertEmail", New Object() {dId, action}, Me.SendPreviewAlertEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendPreviewAlertEmailCompleted.
        ''' </summary>
        Private Sub OnSendPreviewAlertEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendPreviewAlertEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendPreviewAlertEmailCompleted(Me, New SendPreviewAlertEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends gridIds and a PositionType. The XML serializer writes enum values by their member
        ''' names, so those names have to match the service's schema, and renaming an enum member
        ''' breaks the call. The reply comes back as an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetColumnPosition", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetColumnPosition(ByVal gridIds As String, ByVal positionType As PositionType) As System.Xml.XmlNode
            ' The enum is boxed into the array and serialized through the declared PositionType
            ' parameter type.
            Dim results() As Object = Me.Invoke("GetColumnPosition", New Object() {gridIds, positionType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetColumnPositionAsync(ByVal gridIds As String, ByVal positionType As PositionType)
            Me.GetColumnPositionAsync(gridIds, positionType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetColumnPosition asynchronously with gridIds and the enum value.
        ''' </summary>
        Public Overloads Sub GetColumnPositionAsync(ByVal gridIds As String, ByVal positionType As PositionType, ByVal userState As Object)
            If (Me.GetColumnPositionOperationCompleted Is Nothing) Then
                Me.GetColumnPositionOperationCompleted = AddressOf Me.OnGetColumnPositionOperationCompleted
            End If
            Me.InvokeAsync("GetColumnPosition", New Object() {gridIds, positionType}, Me.GetColumnPositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetColumnPositionCompleted.
        ''' </summary>
        Private Sub OnGetColumnPositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetColumnPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetColumnPositionCompleted(Me, New GetColumnPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call that returns an XmlNode listing what the server provides for column
        ''' positions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllTableForColumnPosition", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllTableForColumnPosition() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetAllTableForColumnPosition", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllTableForColumnPositionAsync()
            Me.GetAllTableForColumnPositionAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetAllTableForColumnPosition asynchronously.
        ''' </summary>
        Public Overloads Sub GetAllTableForColumnPositionAsync(ByVal userState As Object)
            If (Me.GetAllTableForColumnPositionOperationCompleted Is Nothing) Then
                Me.GetAllTableForColumnPositionOperationCompleted = AddressOf Me.OnGetAllTableForColumnPositionOperationCompleted
            End If
            Me.InvokeAsync("GetAllTableForColumnPosition", New Object(-1) {}, Me.GetAllTableForColumnPositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAllTableForColumnPositionCompleted.
        ''' </summary>
        Private Sub OnGetAllTableForColumnPositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllTableForColumnPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllTableForColumnPositionCompleted(Me, New GetAllTableForColumnPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a singular gridId, unlike the plural gridIds of GetColumnPosition. The element
        ''' name follows the parameter, so the two are not interchangeable. Returns an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetColumnDefaultPosition", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetColumnDefaultPosition(ByVal gridId As String, ByVal positionType As PositionType) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetColumnDefaultPosition", New Object() {gridId, positionType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetColumnDefaultPositionAsync(ByVal gridId As String, ByVal positionType As PositionType)
            Me.GetColumnDefaultPositionAsync(gridId, positionType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetColumnDefaultPosition asynchronously.
        ''' </summary>
        Public Overloads Sub GetColumnDefaultPositionAsync(ByVal gridId As String, ByVal positionType As PositionType, ByVal userState As Object)
            If (Me.GetColumnDefaultPositionOperationCompleted Is Nothing) Then
                Me.GetColumnDefaultPositionOperationCompleted = AddressOf Me.OnGetColumnDefaultPositionOperationCompleted
            End If
            Me.InvokeAsync("GetColumnDefaultPosition", New Object() {gridId, positionType}, Me.GetColumnDefaultPositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetColumnDefaultPositionCompleted.
        ''' </summary>
        Private Sub OnGetColumnDefaultPositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetColumnDefaultPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetColumnDefaultPositionCompleted(Me, New GetColumnDefaultPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four values in order: gridId and columnIds as strings, the PositionType enum, then the
        ''' isShowAbstract Boolean written as an XML boolean. Returns the server's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateColumnPosition", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateColumnPosition(ByVal gridId As String, ByVal columnIds As String, ByVal positionType As PositionType, ByVal isShowAbstract As Boolean) As String
            ' The order here has to match the signature, and the base pairs each value with its
            ' parameter by position.
            Dim results() As Object = Me.Invoke("UpdateColumnPosition", New Object() {gridId, columnIds, positionType, isShowAbstract})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateColumnPositionAsync(ByVal gridId As String, ByVal columnIds As String, ByVal positionType As PositionType, ByVal isShowAbstract As Boolean)
            Me.UpdateColumnPositionAsync(gridId, columnIds, positionType, isShowAbstract, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous UpdateColumnPosition with the same four values plus userState.
        ''' </summary>
        Public Overloads Sub UpdateColumnPositionAsync(ByVal gridId As String, ByVal columnIds As String, ByVal positionType As PositionType, ByVal isShowAbstract As Boolean, ByVal userState As Object)
            If (Me.UpdateColumnPositionOperationCompleted Is Nothing) Then
                Me.UpdateColumnPositionOperationCompleted = AddressOf Me.OnUpdateColumnPositionOperationCompleted
            End If
            Me.InvokeAsync("UpdateColumnPosition", New Object() {gridId, columnIds, positionType, isShowAbstract}, Me.UpdateColumnPositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateColumnPositionCompleted.
        ''' </summary>
        Private Sub OnUpdateColumnPositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateColumnPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateColumnPositionCompleted(Me, New UpdateColumnPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends gridId and a PositionType and returns the server's string reply, the counterpart
        ''' to UpdateColumnPosition for the same grid and type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ResetColumnPosition", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResetColumnPosition(ByVal gridId As String, ByVal positionType As PositionType) As String
            Dim results() As Object = Me.Invoke("ResetColumnPosition", New Object() {gridId, positionType})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ResetColumnPositionAsync(ByVal gridId As String, ByVal positionType As PositionType)
            Me.ResetColumnPositionAsync(gridId, positionType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ResetColumnPosition asynchronously.
        ''' </summary>
        Public Overloads Sub ResetColumnPositionAsync(ByVal gridId As String, ByVal positionType As PositionType, ByVal userState As Object)
            If (Me.ResetColumnPositionOperationCompleted Is Nothing) Then
                Me.ResetColumnPositionOperationCompleted = AddressOf Me.OnResetColumnPositionOperationCompleted
            End If
            Me.InvokeAsync("ResetColumnPosition", New Object() {gridId, positionType}, Me.ResetColumnPositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ResetColumnPositionCompleted, the last of the per-operation completion routines.
        ''' </summary>
        Private Sub OnResetColumnPositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResetColumnPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResetColumnPositionCompleted(Me, New ResetColumnPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base cancellation available publicly for a pending Async call identified by
        ''' userState. A cancelled call still ends through its completion routine with Cancelled set
        ''' to True, so the matching Completed event fires in that case too.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address is not local and returns before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Only absolute URIs parse. A relative or malformed string throws UriFormatException
            ' here, and the exception propagates to the constructor or the Url setter that called
            ' this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port fills in the scheme's default when none is written, so an address with no
            ' explicit port is judged by 80 for http or 443 for https and never counts as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
