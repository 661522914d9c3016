' Calls a SOAP web service over HTTP and exposes each remote operation in three forms: a blocking
' function, a pair of ...Async overloads, and a ...Completed event. The blocking form passes the
' operation name and an argument array to the inherited Invoke, then casts the returned array. The
' asynchronous form creates and caches one SendOrPostCallback per operation and starts InvokeAsync
' with it; that callback wraps the outcome in the matching CompletedEventArgs class and raises the
' event. The endpoint URL comes from an application setting at construction. The shadowed Url and
' UseDefaultCredentials properties share a flag, so default credentials that were turned on
' automatically for a localhost endpoint are turned off again when the URL moves elsewhere, unless
' the caller set them explicitly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSServices

    ''' <summary>
    ''' Each web method's SoapDocumentMethod attribute maps it to a literal, wrapped document
    ''' request in the service namespace. Invoke and InvokeAsync find that metadata from the
    ''' method-name string they receive, so each public function's name must match the string it
    ''' passes. The New Object() array must also list the arguments in the order of that function's
    ''' parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServicesSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class Services
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' One cached completion delegate per operation. Each stays Nothing until the first
        ''' ...Async call for its operation creates it; later calls reuse it instead of building a
        ''' new delegate.
        ''' </summary>
        Private GetAllServicesOperationCompleted As System.Threading.SendOrPostCallback

        Private RegisterServiceOperationCompleted As System.Threading.SendOrPostCallback

        Private StartServiceOperationCompleted As System.Threading.SendOrPostCallback

        Private StopServiceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetToBeOCRListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetToBeThumbnailListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetToBeThumbnailListAdvOperationCompleted As System.Threading.SendOrPostCallback

        Private GetFulltextQueueOperationCompleted As System.Threading.SendOrPostCallback

        Private GetContentByIdOperationCompleted As System.Threading.SendOrPostCallback

        Private GetRendtionByIdOperationCompleted As System.Threading.SendOrPostCallback

        Private AddRenditionOperationCompleted As System.Threading.SendOrPostCallback

        Private AddRenditionFileIdentifierOperationCompleted As System.Threading.SendOrPostCallback

        Private AddVersionOperationCompleted As System.Threading.SendOrPostCallback

        Private AddVersionFileIdentifierOperationCompleted As System.Threading.SendOrPostCallback

        Private AddThumbnailOperationCompleted As System.Threading.SendOrPostCallback

        Private AddErrMsgOperationCompleted As System.Threading.SendOrPostCallback

        Private AddThumbErrMsgOperationCompleted As System.Threading.SendOrPostCallback

        Private UnlockOperationCompleted As System.Threading.SendOrPostCallback

        Private ClearFulltextQueueOperationCompleted As System.Threading.SendOrPostCallback

        Private AddPreviewOperationCompleted As System.Threading.SendOrPostCallback

        Private AddPreviewStringToByteOperationCompleted As System.Threading.SendOrPostCallback

        Private AddPreviewFileIdentifierOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateIndexOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only when the constructor turned default credentials on by itself for a localhost
        ''' endpoint. It becomes True when the endpoint was not local at construction, or when any
        ''' code assigns UseDefaultCredentials through this class. The Url setter reads it to decide
        ''' whether it may undo the automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter below before any credential decision is made.
            ' If the setting is not an absolute URI, the Uri constructor inside
            ' IsLocalFileSystemWebService throws on the next line, so construction fails.
            Me.Url = My.MySettings.Default.SOLRIFEN_ClientAPI_ServiceWS_Services
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets useDefaultCredentialsSetExplicitly to
                ' True as a side effect. The next line must follow it to mark this choice as
                ' automatic, or the Url setter could never undo it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint keeps the inherited credential setting. The flag is still
                ' set to True, so a later Url change never alters credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows rather than overrides the base Url. The credential rule therefore runs only when
        ''' the property is set through a Services-typed reference; assigning through a base-class
        ''' reference uses the plain inherited setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Compares the old URL in MyBase.Url with the new value. Only the move from a
                ' local endpoint with automatic credentials to a non-local one turns default
                ' credentials off. A move from non-local to local never turns them on; only the
                ' constructor does that.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Assigning through
                    ' Me would mark the choice as explicit, and after that further URL changes
                    ' would not be checked.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned last so the check above still sees the previous endpoint. If the new
                ' value is not an absolute URI, the Uri constructor in the check throws and the
                ' URL is left unchanged.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any assignment through this class counts as an explicit choice, even one that writes the
        ''' current value. After that, the Url setter no longer switches default credentials off.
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
        ''' Raised by OnGetAllServicesOperationCompleted. The same pattern holds for every event
        ''' below: it fires only if a handler is attached when the call completes, and otherwise
        ''' nothing observes the outcome of the asynchronous call.
        ''' </summary>
        Public Event GetAllServicesCompleted As GetAllServicesCompletedEventHandler

        Public Event RegisterServiceCompleted As RegisterServiceCompletedEventHandler

        Public Event StartServiceCompleted As StartServiceCompletedEventHandler

        Public Event StopServiceCompleted As StopServiceCompletedEventHandler

        Public Event GetToBeOCRListCompleted As GetToBeOCRListCompletedEventHandler

        Public Event GetToBeThumbnailListCompleted As GetToBeThumbnailListCompletedEventHandler

        Public Event GetToBeThumbnailListAdvCompleted As GetToBeThumbnailListAdvCompletedEventHandler

        Public Event GetFulltextQueueCompleted As GetFulltextQueueCompletedEventHandler

        Public Event GetContentByIdCompleted As GetContentByIdCompletedEventHandler

        Public Event GetRendtionByIdCompleted As GetRendtionByIdCompletedEventHandler

        Public Event AddRenditionCompleted As AddRenditionCompletedEventHandler

        Public Event AddRenditionFileIdentifierCompleted As AddRenditionFileIdentifierCompletedEventHandler

        Public Event AddVersionCompleted As AddVersionCompletedEventHandler

        Public Event AddVersionFileIdentifierCompleted As AddVersionFileIdentifierCompletedEventHandler

        Public Event AddThumbnailCompleted As AddThumbnailCompletedEventHandler

        Public Event AddErrMsgCompleted As AddErrMsgCompletedEventHandler

        Public Event AddThumbErrMsgCompleted As AddThumbErrMsgCompletedEventHandler

        Public Event UnlockCompleted As UnlockCompletedEventHandler

        Public Event ClearFulltextQueueCompleted As ClearFulltextQueueCompletedEventHandler

        Public Event AddPreviewCompleted As AddPreviewCompletedEventHandler

        Public Event AddPreviewStringToByteCompleted As AddPreviewStringToByteCompletedEventHandler

        Public Event AddPreviewFileIdentifierCompleted As AddPreviewFileIdentifierCompletedEventHandler

        Public Event UpdateIndexCompleted As UpdateIndexCompletedEventHandler

        ''' <summary>
        ''' Blocks until the response arrives. The array with upper bound -1 is empty, so the
        ''' request carries no parameters. SOAP faults and transport failures come out of Invoke as
        ''' exceptions rather than as a return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllServices", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllServices() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetAllServices", New Object(-1) {})
            ' The wrapped response has one element, the XML result, which the serializer delivers
            ' as an XmlNode at index 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function

        ''' <summary>
        ''' Convenience overload that forwards a Nothing userState. Completion still arrives only
        ''' through the GetAllServicesCompleted event.
        ''' </summary>
        Public Overloads Sub GetAllServicesAsync()
            Me.GetAllServicesAsync(Nothing)
        End Sub

        Public Overloads Sub GetAllServicesAsync(ByVal userState As Object)
            ' The Nothing check makes the delegate a lazily created singleton for this instance:
            ' the first call creates it and every later call reuses it.
            If (Me.GetAllServicesOperationCompleted Is Nothing) Then
                Me.GetAllServicesOperationCompleted = AddressOf Me.OnGetAllServicesOperationCompleted
            End If
            ' Returns at once. When the call finishes, the base class calls back through the
            ' cached delegate, and userState travels unchanged into the event args so the caller
            ' can match the response to its request or cancel it with CancelAsync.
            Me.InvokeAsync("GetAllServices", New Object(-1) {}, Me.GetAllServicesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs from InvokeAsync typed as Object, which is the
        ''' SendOrPostCallback signature, so the handler casts it before use.
        ''' </summary>
        Private Sub OnGetAllServicesOperationCompleted(ByVal arg As Object)
            ' GetAllServicesCompletedEvent is the hidden backing field that Visual Basic declares
            ' for the GetAllServicesCompleted event. When it is Nothing, no args object is built
            ' and nothing is raised.
            If (Not (Me.GetAllServicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. An error
                ' becomes visible only when the handler reads Result, which throws.
                RaiseEvent GetAllServicesCompleted(Me, New GetAllServicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' type is sent as an Integer and the reply is read as a Long. Changing either .NET type
        ''' changes what the serializer writes and expects on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RegisterService", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterService(ByVal type As Integer, ByVal name As String, ByVal machineName As String) As Long
            ' The array order type, name, machineName follows the parameter list, and the
            ' serializer writes the request elements in that order.
            Dim results() As Object = Me.Invoke("RegisterService", New Object() {type, name, machineName})
            ' Unboxes the 64-bit reply at index 0. The same value is exposed asynchronously
            ' through RegisterServiceCompletedEventArgs.Result.
            Return CType(results(0),Long)
        End Function

        Public Overloads Sub RegisterServiceAsync(ByVal type As Integer, ByVal name As String, ByVal machineName As String)
            ' Forwards the three arguments unchanged and passes Nothing as userState.
            Me.RegisterServiceAsync(type, name, machineName, Nothing)
        End Sub

        Public Overloads Sub RegisterServiceAsync(ByVal type As Integer, ByVal name As String, ByVal machineName As String, ByVal userState As Object)
            If (Me.RegisterServiceOperationCompleted Is Nothing) Then
                Me.RegisterServiceOperationCompleted = AddressOf Me.OnRegisterServiceOperationCompleted
            End If
            ' The same three values, in the same order, as the synchronous form, so both paths
            ' produce the same request.
            Me.InvokeAsync("RegisterService", New Object() {type, name, machineName}, Me.RegisterServiceOperationCompleted, userState)
        End Sub

        Private Sub OnRegisterServiceOperationCompleted(ByVal arg As Object)
            ' Returns without building args when no RegisterServiceCompleted handler is attached.
            If (Not (Me.RegisterServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterServiceCompleted(Me, New RegisterServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends only siteId and returns the server's String reply without interpreting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/StartService", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartService(ByVal siteId As Long) As String
            Dim results() As Object = Me.Invoke("StartService", New Object() {siteId})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub StartServiceAsync(ByVal siteId As Long)
            ' No userState is given, so the event handler sees Nothing in UserState.
            Me.StartServiceAsync(siteId, Nothing)
        End Sub

        Public Overloads Sub StartServiceAsync(ByVal siteId As Long, ByVal userState As Object)
            If (Me.StartServiceOperationCompleted Is Nothing) Then
                Me.StartServiceOperationCompleted = AddressOf Me.OnStartServiceOperationCompleted
            End If
            ' siteId is boxed into the argument array. The completion path runs through
            ' OnStartServiceOperationCompleted.
            Me.InvokeAsync("StartService", New Object() {siteId}, Me.StartServiceOperationCompleted, userState)
        End Sub

        Private Sub OnStartServiceOperationCompleted(ByVal arg As Object)
            ' StartServiceCompletedEvent is the backing field of StartServiceCompleted; checking
            ' it avoids raising to an empty list.
            If (Not (Me.StartServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartServiceCompleted(Me, New StartServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same signature and reply type as StartService, but with its own SOAP action, cached
        ''' callback and event, so the two calls never share completion state.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/StopService", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StopService(ByVal siteId As Long) As String
            ' The operation name here must stay "StopService" to match the function name, because
            ' Invoke finds the method metadata by this string.
            Dim results() As Object = Me.Invoke("StopService", New Object() {siteId})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub StopServiceAsync(ByVal siteId As Long)
            Me.StopServiceAsync(siteId, Nothing)
        End Sub

        Public Overloads Sub StopServiceAsync(ByVal siteId As Long, ByVal userState As Object)
            If (Me.StopServiceOperationCompleted Is Nothing) Then
                Me.StopServiceOperationCompleted = AddressOf Me.OnStopServiceOperationCompleted
            End If
            ' Starts the call asynchronously. Failures are reported only through
            ' StopServiceCompleted, never thrown from this method.
            Me.InvokeAsync("StopService", New Object() {siteId}, Me.StopServiceOperationCompleted, userState)
        End Sub

        Private Sub OnStopServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.StopServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in StopServiceCompletedEventArgs, whose Result throws for a
                ' failed or cancelled call.
                RaiseEvent StopServiceCompleted(Me, New StopServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns the reply as an untyped XmlNode, so the caller parses the entries itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetToBeOCRList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetToBeOCRList(ByVal siteId As Long) As System.Xml.XmlNode
            ' A single-element argument array carries the siteId.
            Dim results() As Object = Me.Invoke("GetToBeOCRList", New Object() {siteId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function

        Public Overloads Sub GetToBeOCRListAsync(ByVal siteId As Long)
            Me.GetToBeOCRListAsync(siteId, Nothing)
        End Sub

        Public Overloads Sub GetToBeOCRListAsync(ByVal siteId As Long, ByVal userState As Object)
            If (Me.GetToBeOCRListOperationCompleted Is Nothing) Then
                Me.GetToBeOCRListOperationCompleted = AddressOf Me.OnGetToBeOCRListOperationCompleted
            End If
            ' The cached OCR-list delegate is passed in, so repeated calls reuse one callback
            ' instance.
            Me.InvokeAsync("GetToBeOCRList", New Object() {siteId}, Me.GetToBeOCRListOperationCompleted, userState)
        End Sub

        Private Sub OnGetToBeOCRListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetToBeOCRListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The XML list reaches handlers through GetToBeOCRListCompletedEventArgs.Result.
                RaiseEvent GetToBeOCRListCompleted(Me, New GetToBeOCRListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same request shape and reply type as GetToBeOCRList, under a different SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetToBeThumbnailList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetToBeThumbnailList(ByVal siteId As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetToBeThumbnailList", New Object() {siteId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function

        Public Overloads Sub GetToBeThumbnailListAsync(ByVal siteId As Long)
            Me.GetToBeThumbnailListAsync(siteId, Nothing)
        End Sub

        Public Overloads Sub GetToBeThumbnailListAsync(ByVal siteId As Long, ByVal userState As Object)
            If (Me.GetToBeThumbnailListOperationCompleted Is Nothing) Then
                Me.GetToBeThumbnailListOperationCompleted = AddressOf Me.OnGetToBeThumbnailListOperationCompleted
            End If
            ' Completion goes to OnGetToBeThumbnailListOperationCompleted, not to the Adv
            ' variant's handler, because each operation has its own cached delegate.
            Me.InvokeAsync("GetToBeThumbnailList", New Object() {siteId}, Me.GetToBeThumbnailListOperationCompleted, userState)
        End Sub

        Private Sub OnGetToBeThumbnailListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetToBeThumbnailListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetToBeThumbnailListCompleted(Me, New GetToBeThumbnailListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Adds the ext and excludeExt strings to the siteId. The client performs no checks on
        ''' either string and sends both as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetToBeThumbnailListAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetToBeThumbnailListAdv(ByVal siteId As Long, ByVal ext As String, ByVal excludeExt As String) As System.Xml.XmlNode
            ' The argument order siteId, ext, excludeExt must follow the parameter list; swapping
            ' the two strings would silently swap the filters.
            Dim results() As Object = Me.Invoke("GetToBeThumbnailListAdv", New Object() {siteId, ext, excludeExt})
            Return CType(results(0),System.Xml.XmlNode)
        End Function

        Public Overloads Sub GetToBeThumbnailListAdvAsync(ByVal siteId As Long, ByVal ext As String, ByVal excludeExt As String)
            ' Passes all three filter arguments through with a Nothing userState.
            Me.GetToBeThumbnailListAdvAsync(siteId, ext, excludeExt, Nothing)
        End Sub

        Public Overloads Sub GetToBeThumbnailListAdvAsync(ByVal siteId As Long, ByVal ext As String, ByVal excludeExt As String, ByVal userState As Object)
            If (Me.GetToBeThumbnailListAdvOperationCompleted Is Nothing) Then
                Me.GetToBeThumbnailListAdvOperationCompleted = AddressOf Me.OnGetToBeThumbnailListAdvOperationCompleted
            End If
            ' Sends the same three values, in order, as the blocking call.
            Me.InvokeAsync("GetToBeThumbnailListAdv", New Object() {siteId, ext, excludeExt}, Me.GetToBeThumbnailListAdvOperationCompleted, userState)
        End Sub

        Private Sub OnGetToBeThumbnailListAdvOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetToBeThumbnailListAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args keep only the XML result and the call state, not the filters that
                ' were sent.
                RaiseEvent GetToBeThumbnailListAdvCompleted(Me, New GetToBeThumbnailListAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Reads the full-text queue for one site as XML. ClearFulltextQueue below takes a ftqId,
        ''' which the caller must pick from this reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetFulltextQueue", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFulltextQueue(ByVal siteId As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetFulltextQueue", New Object() {siteId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function

        Public Overloads Sub GetFulltextQueueAsync(ByVal siteId As Long)
            Me.GetFulltextQueueAsync(siteId, Nothing)
        End Sub

        Public Overloads Sub GetFulltextQueueAsync(ByVal siteId As Long, ByVal userState As Object)
            If (Me.GetFulltextQueueOperationCompleted Is Nothing) Then
                Me.GetFulltextQueueOperationCompleted = AddressOf Me.OnGetFulltextQueueOperationCompleted
            End If
            ' Started without blocking; the reply reaches handlers through
            ' GetFulltextQueueCompleted.
            Me.InvokeAsync("GetFulltextQueue", New Object() {siteId}, Me.GetFulltextQueueOperationCompleted, userState)
        End Sub

        Private Sub OnGetFulltextQueueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFulltextQueueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFulltextQueueCompleted(Me, New GetFulltextQueueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The XmlElement attribute on the return type tells the serializer to decode a
        ''' base64Binary element, so the caller receives raw bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetContentById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContentById(ByVal vId As Long) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetContentById", New Object() {vId})
            ' Index 0 holds the decoded bytes, which are returned without copying.
            Return CType(results(0),Byte())
        End Function

        Public Overloads Sub GetContentByIdAsync(ByVal vId As Long)
            Me.GetContentByIdAsync(vId, Nothing)
        End Sub

        Public Overloads Sub GetContentByIdAsync(ByVal vId As Long, ByVal userState As Object)
            If (Me.GetContentByIdOperationCompleted Is Nothing) Then
                Me.GetContentByIdOperationCompleted = AddressOf Me.OnGetContentByIdOperationCompleted
            End If
            ' The bytes of a large response are held in the args object until the handler reads
            ' Result.
            Me.InvokeAsync("GetContentById", New Object() {vId}, Me.GetContentByIdOperationCompleted, userState)
        End Sub

        Private Sub OnGetContentByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetContentByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetContentByIdCompleted(Me, New GetContentByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The spelling "Rendtion" is part of both the SOAP action and the operation name, so it
        ''' must stay as it is for the request to match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRendtionById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRendtionById(ByVal vId As Long, ByVal type As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' vId and type are sent in this order; type is an Integer here, while vId is a Long.
            Dim results() As Object = Me.Invoke("GetRendtionById", New Object() {vId, type})
            Return CType(results(0),Byte())
        End Function

        Public Overloads Sub GetRendtionByIdAsync(ByVal vId As Long, ByVal type As Integer)
            Me.GetRendtionByIdAsync(vId, type, Nothing)
        End Sub

        Public Overloads Sub GetRendtionByIdAsync(ByVal vId As Long, ByVal type As Integer, ByVal userState As Object)
            If (Me.GetRendtionByIdOperationCompleted Is Nothing) Then
                Me.GetRendtionByIdOperationCompleted = AddressOf Me.OnGetRendtionByIdOperationCompleted
            End If
            ' Uses the separate GetRendtionById callback, so its completion never fires
            ' AddRenditionCompleted.
            Me.InvokeAsync("GetRendtionById", New Object() {vId, type}, Me.GetRendtionByIdOperationCompleted, userState)
        End Sub

        Private Sub OnGetRendtionByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRendtionByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRendtionByIdCompleted(Me, New GetRendtionByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' data is ByRef: after the call, the caller's variable holds index 1 of the response, the
        ''' array the server sent back, and the String result comes from index 0. Example: a caller
        ''' passing buffer b finds b pointing to the returned array, not to its original bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddRendition", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddRendition(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef data() As Byte) As String
            ' The outgoing array order is vId, type, confidenceLevel, data, matching the parameter
            ' list.
            Dim results() As Object = Me.Invoke("AddRendition", New Object() {vId, type, confidenceLevel, data})
            ' The ByRef copy-back is done by hand because Invoke returns only an Object array.
            ' Without this line the caller would keep its original array.
            data = CType(results(1),Byte())
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The asynchronous form takes data ByVal. The returned array is reachable only through
        ''' AddRenditionCompletedEventArgs.data.
        ''' </summary>
        Public Overloads Sub AddRenditionAsync(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal data() As Byte)
            Me.AddRenditionAsync(vId, type, confidenceLevel, data, Nothing)
        End Sub

        Public Overloads Sub AddRenditionAsync(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal data() As Byte, ByVal userState As Object)
            If (Me.AddRenditionOperationCompleted Is Nothing) Then
                Me.AddRenditionOperationCompleted = AddressOf Me.OnAddRenditionOperationCompleted
            End If
            ' Sends the same four values as the blocking call; the caller's array variable is
            ' never reassigned on this path.
            Me.InvokeAsync("AddRendition", New Object() {vId, type, confidenceLevel, data}, Me.AddRenditionOperationCompleted, userState)
        End Sub

        Private Sub OnAddRenditionOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddRenditionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args class exposes both slots of the response: Result for index 0 and data
                ' for index 1.
                RaiseEvent AddRenditionCompleted(Me, New AddRenditionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a String identifier in place of the byte payload, so nothing is echoed back and
        ''' only index 0 is read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddRenditionFileIdentifier", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddRenditionFileIdentifier(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal identifier As String) As String
            ' The identifier is the fourth element, in the same position that data occupies in
            ' AddRendition.
            Dim results() As Object = Me.Invoke("AddRenditionFileIdentifier", New Object() {vId, type, confidenceLevel, identifier})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AddRenditionFileIdentifierAsync(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal identifier As String)
            Me.AddRenditionFileIdentifierAsync(vId, type, confidenceLevel, identifier, Nothing)
        End Sub

        Public Overloads Sub AddRenditionFileIdentifierAsync(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal identifier As String, ByVal userState As Object)
            If (Me.AddRenditionFileIdentifierOperationCompleted Is Nothing) Then
                Me.AddRenditionFileIdentifierOperationCompleted = AddressOf Me.OnAddRenditionFileIdentifierOperationCompleted
            End If
            ' Completion runs through its own cached delegate and raises
            ' AddRenditionFileIdentifierCompleted.
            Me.InvokeAsync("AddRenditionFileIdentifier", New Object() {vId, type, confidenceLevel, identifier}, Me.AddRenditionFileIdentifierOperationCompleted, userState)
        End Sub

        Private Sub OnAddRenditionFileIdentifierOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddRenditionFileIdentifierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddRenditionFileIdentifierCompleted(Me, New AddRenditionFileIdentifierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same argument shape and ByRef handling as AddRendition, but it posts the AddVersion
        ''' action, so the server treats the payload under that operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddVersion", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddVersion(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef data() As Byte) As String
            Dim results() As Object = Me.Invoke("AddVersion", New Object() {vId, type, confidenceLevel, data})
            ' Replaces the caller's array with the one returned at index 1 before the String
            ' result is returned.
            data = CType(results(1),Byte())
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' data is ByVal here; read the returned array from AddVersionCompletedEventArgs.data.
        ''' </summary>
        Public Overloads Sub AddVersionAsync(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal data() As Byte)
            Me.AddVersionAsync(vId, type, confidenceLevel, data, Nothing)
        End Sub

        Public Overloads Sub AddVersionAsync(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal data() As Byte, ByVal userState As Object)
            If (Me.AddVersionOperationCompleted Is Nothing) Then
                Me.AddVersionOperationCompleted = AddressOf Me.OnAddVersionOperationCompleted
            End If
            ' Sends the four values in declaration order; only the blocking form writes data back.
            Me.InvokeAsync("AddVersion", New Object() {vId, type, confidenceLevel, data}, Me.AddVersionOperationCompleted, userState)
        End Sub

        Private Sub OnAddVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddVersionCompleted(Me, New AddVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Identifier-based counterpart of AddVersion: no bytes go out and none come back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddVersionFileIdentifier", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddVersionFileIdentifier(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal identifier As String) As String
            Dim results() As Object = Me.Invoke("AddVersionFileIdentifier", New Object() {vId, type, confidenceLevel, identifier})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AddVersionFileIdentifierAsync(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal identifier As String)
            Me.AddVersionFileIdentifierAsync(vId, type, confidenceLevel, identifier, Nothing)
        End Sub

        Public Overloads Sub AddVersionFileIdentifierAsync(ByVal vId As Long, ByVal type As Integer, ByVal confidenceLevel As Integer, ByVal identifier As String, ByVal userState As Object)
            If (Me.AddVersionFileIdentifierOperationCompleted Is Nothing) Then
                Me.AddVersionFileIdentifierOperationCompleted = AddressOf Me.OnAddVersionFileIdentifierOperationCompleted
            End If
            ' Starts the call and returns; the reply arrives through
            ' AddVersionFileIdentifierCompleted.
            Me.InvokeAsync("AddVersionFileIdentifier", New Object() {vId, type, confidenceLevel, identifier}, Me.AddVersionFileIdentifierOperationCompleted, userState)
        End Sub

        Private Sub OnAddVersionFileIdentifierOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddVersionFileIdentifierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddVersionFileIdentifierCompleted(Me, New AddVersionFileIdentifierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a page number in place of a type and confidence level; data is ByRef, as in
        ''' AddRendition.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddThumbnail", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddThumbnail(ByVal vId As Long, ByVal page As Integer, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef data() As Byte) As String
            Dim results() As Object = Me.Invoke("AddThumbnail", New Object() {vId, page, data})
            ' The returned thumbnail array from index 1 overwrites the caller's variable.
            data = CType(results(1),Byte())
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AddThumbnailAsync(ByVal vId As Long, ByVal page As Integer, ByVal data() As Byte)
            Me.AddThumbnailAsync(vId, page, data, Nothing)
        End Sub

        Public Overloads Sub AddThumbnailAsync(ByVal vId As Long, ByVal page As Integer, ByVal data() As Byte, ByVal userState As Object)
            If (Me.AddThumbnailOperationCompleted Is Nothing) Then
                Me.AddThumbnailOperationCompleted = AddressOf Me.OnAddThumbnailOperationCompleted
            End If
            ' vId, page and data go out in that order; the reply comes back through
            ' OnAddThumbnailOperationCompleted.
            Me.InvokeAsync("AddThumbnail", New Object() {vId, page, data}, Me.AddThumbnailOperationCompleted, userState)
        End Sub

        Private Sub OnAddThumbnailOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddThumbnailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both the String result and the returned array are reachable through
                ' AddThumbnailCompletedEventArgs.
                RaiseEvent AddThumbnailCompleted(Me, New AddThumbnailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Declared As Object, so whatever the serializer produced for index 0 reaches the caller
        ''' without a cast or conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddErrMsg", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddErrMsg(ByVal vId As Long, ByVal msg As String) As Object
            Dim results() As Object = Me.Invoke("AddErrMsg", New Object() {vId, msg})
            ' No CType here: a Nothing or unexpected runtime type is passed through rather than
            ' raising an InvalidCastException.
            Return results(0)
        End Function

        Public Overloads Sub AddErrMsgAsync(ByVal vId As Long, ByVal msg As String)
            Me.AddErrMsgAsync(vId, msg, Nothing)
        End Sub

        Public Overloads Sub AddErrMsgAsync(ByVal vId As Long, ByVal msg As String, ByVal userState As Object)
            If (Me.AddErrMsgOperationCompleted Is Nothing) Then
                Me.AddErrMsgOperationCompleted = AddressOf Me.OnAddErrMsgOperationCompleted
            End If
            ' vId and msg are sent as a two-element array; the message text goes out exactly as
            ' given.
            Me.InvokeAsync("AddErrMsg", New Object() {vId, msg}, Me.AddErrMsgOperationCompleted, userState)
        End Sub

        Private Sub OnAddErrMsgOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddErrMsgCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddErrMsgCompleted(Me, New AddErrMsgCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape and uncast Object reply as AddErrMsg, but a separate SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddThumbErrMsg", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddThumbErrMsg(ByVal vId As Long, ByVal msg As String) As Object
            Dim results() As Object = Me.Invoke("AddThumbErrMsg", New Object() {vId, msg})
            Return results(0)
        End Function

        Public Overloads Sub AddThumbErrMsgAsync(ByVal vId As Long, ByVal msg As String)
            Me.AddThumbErrMsgAsync(vId, msg, Nothing)
        End Sub

        Public Overloads Sub AddThumbErrMsgAsync(ByVal vId As Long, ByVal msg As String, ByVal userState As Object)
            If (Me.AddThumbErrMsgOperationCompleted Is Nothing) Then
                Me.AddThumbErrMsgOperationCompleted = AddressOf Me.OnAddThumbErrMsgOperationCompleted
            End If
            ' Uses its own cached delegate and raises AddThumbErrMsgCompleted, never
            ' AddErrMsgCompleted.
            Me.InvokeAsync("AddThumbErrMsg", New Object() {vId, msg}, Me.AddThumbErrMsgOperationCompleted, userState)
        End Sub

        Private Sub OnAddThumbErrMsgOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddThumbErrMsgCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddThumbErrMsgCompleted(Me, New AddThumbErrMsgCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes siteId before vId. Both are Long, so swapping the arguments compiles without error
        ''' but sends the wrong identifiers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Unlock", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Unlock(ByVal siteId As Long, ByVal vId As Long) As String
            Dim results() As Object = Me.Invoke("Unlock", New Object() {siteId, vId})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub UnlockAsync(ByVal siteId As Long, ByVal vId As Long)
            Me.UnlockAsync(siteId, vId, Nothing)
        End Sub

        Public Overloads Sub UnlockAsync(ByVal siteId As Long, ByVal vId As Long, ByVal userState As Object)
            If (Me.UnlockOperationCompleted Is Nothing) Then
                Me.UnlockOperationCompleted = AddressOf Me.OnUnlockOperationCompleted
            End If
            ' Keeps the siteId, vId order of the blocking form.
            Me.InvokeAsync("Unlock", New Object() {siteId, vId}, Me.UnlockOperationCompleted, userState)
        End Sub

        Private Sub OnUnlockOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnlockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnlockCompleted(Me, New UnlockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' ftqId goes second, after siteId; both are Long, so their order in the array matters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ClearFulltextQueue", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClearFulltextQueue(ByVal siteId As Long, ByVal ftqId As Long) As String
            Dim results() As Object = Me.Invoke("ClearFulltextQueue", New Object() {siteId, ftqId})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub ClearFulltextQueueAsync(ByVal siteId As Long, ByVal ftqId As Long)
            Me.ClearFulltextQueueAsync(siteId, ftqId, Nothing)
        End Sub

        Public Overloads Sub ClearFulltextQueueAsync(ByVal siteId As Long, ByVal ftqId As Long, ByVal userState As Object)
            If (Me.ClearFulltextQueueOperationCompleted Is Nothing) Then
                Me.ClearFulltextQueueOperationCompleted = AddressOf Me.OnClearFulltextQueueOperationCompleted
            End If
            ' Started without blocking; the reply arrives through ClearFulltextQueueCompleted.
            Me.InvokeAsync("ClearFulltextQueue", New Object() {siteId, ftqId}, Me.ClearFulltextQueueOperationCompleted, userState)
        End Sub

        Private Sub OnClearFulltextQueueOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearFulltextQueueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClearFulltextQueueCompleted(Me, New ClearFulltextQueueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Four arguments, with ext sent as text and data ByRef; the returned preview array
        ''' replaces the caller's array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddPreview", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddPreview(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef data() As Byte) As String
            Dim results() As Object = Me.Invoke("AddPreview", New Object() {vId, page, ext, data})
            ' Reads index 1 before returning index 0, as the other ByRef-payload operations do.
            data = CType(results(1),Byte())
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AddPreviewAsync(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, ByVal data() As Byte)
            Me.AddPreviewAsync(vId, page, ext, data, Nothing)
        End Sub

        Public Overloads Sub AddPreviewAsync(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, ByVal data() As Byte, ByVal userState As Object)
            If (Me.AddPreviewOperationCompleted Is Nothing) Then
                Me.AddPreviewOperationCompleted = AddressOf Me.OnAddPreviewOperationCompleted
            End If
            ' The asynchronous payload is ByVal; use AddPreviewCompletedEventArgs.data for the
            ' returned array.
            Me.InvokeAsync("AddPreview", New Object() {vId, page, ext, data}, Me.AddPreviewOperationCompleted, userState)
        End Sub

        Private Sub OnAddPreviewOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddPreviewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddPreviewCompleted(Me, New AddPreviewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Carries the preview as the dataString text instead of a base64 byte element, so there is
        ''' no ByRef copy-back and the reply is a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddPreviewStringToByte", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddPreviewStringToByte(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, ByVal dataString As String) As String
            Dim results() As Object = Me.Invoke("AddPreviewStringToByte", New Object() {vId, page, ext, dataString})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AddPreviewStringToByteAsync(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, ByVal dataString As String)
            Me.AddPreviewStringToByteAsync(vId, page, ext, dataString, Nothing)
        End Sub

        Public Overloads Sub AddPreviewStringToByteAsync(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, ByVal dataString As String, ByVal userState As Object)
            If (Me.AddPreviewStringToByteOperationCompleted Is Nothing) Then
                Me.AddPreviewStringToByteOperationCompleted = AddressOf Me.OnAddPreviewStringToByteOperationCompleted
            End If
            ' Sends the string payload unchanged; no conversion to bytes happens on the client.
            Me.InvokeAsync("AddPreviewStringToByte", New Object() {vId, page, ext, dataString}, Me.AddPreviewStringToByteOperationCompleted, userState)
        End Sub

        Private Sub OnAddPreviewStringToByteOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddPreviewStringToByteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddPreviewStringToByteCompleted(Me, New AddPreviewStringToByteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Like AddPreview, but sends an identifier string in place of bytes; the reply is a single
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddPreviewFileIdentifier", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddPreviewFileIdentifier(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, ByVal identifier As String) As String
            Dim results() As Object = Me.Invoke("AddPreviewFileIdentifier", New Object() {vId, page, ext, identifier})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AddPreviewFileIdentifierAsync(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, ByVal identifier As String)
            Me.AddPreviewFileIdentifierAsync(vId, page, ext, identifier, Nothing)
        End Sub

        Public Overloads Sub AddPreviewFileIdentifierAsync(ByVal vId As Long, ByVal page As Integer, ByVal ext As String, ByVal identifier As String, ByVal userState As Object)
            If (Me.AddPreviewFileIdentifierOperationCompleted Is Nothing) Then
                Me.AddPreviewFileIdentifierOperationCompleted = AddressOf Me.OnAddPreviewFileIdentifierOperationCompleted
            End If
            ' The identifier is fourth in the array, matching the parameter list.
            Me.InvokeAsync("AddPreviewFileIdentifier", New Object() {vId, page, ext, identifier}, Me.AddPreviewFileIdentifierOperationCompleted, userState)
        End Sub

        Private Sub OnAddPreviewFileIdentifierOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddPreviewFileIdentifierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddPreviewFileIdentifierCompleted(Me, New AddPreviewFileIdentifierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends vId and a propsText string, and returns the server's String reply unparsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateIndex", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateIndex(ByVal vId As Long, ByVal propsText As String) As String
            Dim results() As Object = Me.Invoke("UpdateIndex", New Object() {vId, propsText})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub UpdateIndexAsync(ByVal vId As Long, ByVal propsText As String)
            Me.UpdateIndexAsync(vId, propsText, Nothing)
        End Sub

        Public Overloads Sub UpdateIndexAsync(ByVal vId As Long, ByVal propsText As String, ByVal userState As Object)
            If (Me.UpdateIndexOperationCompleted Is Nothing) Then
                Me.UpdateIndexOperationCompleted = AddressOf Me.OnUpdateIndexOperationCompleted
            End If
            ' Started without blocking; UpdateIndexCompleted reports the result.
            Me.InvokeAsync("UpdateIndex", New Object() {vId, propsText}, Me.UpdateIndexOperationCompleted, userState)
        End Sub

        Private Sub OnUpdateIndexOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateIndexCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The last completion handler, built on the same pattern: build args only when a
                ' handler is attached, then raise.
                RaiseEvent UpdateIndexCompleted(Me, New UpdateIndexCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base method and simply forwards to it. The base implementation cancels the
        ''' pending call started with this userState, after which reading Result on that call's args
        ''' throws an InvalidOperationException.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether an endpoint counts as local for the automatic credential rule. The
        ''' constructor calls it with the configured URL, and the Url setter calls it with both the
        ''' old and the new value.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws a UriFormatException for a relative or malformed string, and the
            ' exception propagates to the constructor or the Url setter that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
