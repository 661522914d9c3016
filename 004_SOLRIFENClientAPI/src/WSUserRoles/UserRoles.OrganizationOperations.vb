' Wraps operations of a remote SOAP web service for user functions, organizations, personal and
' shared folders, quota and settings. Each operation is offered as a blocking call and as an
' event-based asynchronous pair. A blocking method puts its arguments in order into an object
' array, hands it with the operation name to the inherited Invoke, and casts element 0 of the
' reply to its declared type. An Async overload with userState creates its per-operation
' completion delegate on first use and starts InvokeAsync, while the shorter overload passes
' Nothing as state. On completion the matching private handler turns InvokeCompletedEventArgs into
' typed event args and raises the operation's Completed event when a handler is subscribed.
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
        ''' Serves as the InvokeAsync completion callback for the AddFunctionToUser operation. The
        ''' parameter is typed Object because the callback is a SendOrPostCallback, and the handler
        ''' repackages the generic completion data into AddFunctionToUserCompletedEventArgs.
        ''' </summary>
        Private Sub OnAddFunctionToUserOperationCompleted(ByVal arg As Object)
            ' AddFunctionToUserCompletedEvent is the hidden backing field Visual Basic generates
            ' for the AddFunctionToUserCompleted event, and it is Nothing while no handler is
            ' subscribed. The check avoids building event args nobody would receive, so with no
            ' subscriber the completion is dropped, including any error it carried.
            If (Not (Me.AddFunctionToUserCompletedEvent) Is Nothing) Then
                ' The cast throws InvalidCastException for any other argument type; InvokeAsync
                ' supplies an InvokeCompletedEventArgs, so calls started through this class
                ' satisfy it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed over together, so a failed or
                ' cancelled call arrives through the same event as a successful one. A subscriber
                ' has to test Error and Cancelled before relying on the result.
                RaiseEvent AddFunctionToUserCompleted(Me, New AddFunctionToUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/RemoveFunctionFromUser", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveFunctionFromUser(ByVal uId As Long, ByVal rflId As Long) As String
            ' Invoke blocks until the reply arrives or fails, and a SOAP fault from the service
            ' surfaces here as a thrown SoapException. The string must match this method's name,
            ' because Invoke reads the SOAP action, namespaces, Literal use and Wrapped style from
            ' the attribute on the method of that name. uId and rflId are serialized in array
            ' order, which must follow the parameter order.
            Dim results() As Object = Me.Invoke("RemoveFunctionFromUser", New Object() {uId, rflId})
            ' Element 0 of the reply holds the return value; if the service returns no value it is
            ' Nothing, and CType passes that through as a Nothing String rather than an empty one.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveFunctionFromUserAsync(ByVal uId As Long, ByVal rflId As Long)
            ' Supplies Nothing as userState, so completion events from overlapping
            ' RemoveFunctionFromUser calls started through this overload carry no state to tell
            ' them apart.
            Me.RemoveFunctionFromUserAsync(uId, rflId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveFunctionFromUserAsync(ByVal uId As Long, ByVal rflId As Long, ByVal userState As Object)
            ' The delegate is built only on the first asynchronous call and reused afterwards, so
            ' both Async overloads on one instance route every completion of this operation to the
            ' same private handler.
            If (Me.RemoveFunctionFromUserOperationCompleted Is Nothing) Then
                Me.RemoveFunctionFromUserOperationCompleted = AddressOf Me.OnRemoveFunctionFromUserOperationCompleted
            End If
            ' InvokeAsync returns at once and the request runs in the background. The callback is
            ' posted through the synchronization context captured at this point, so in a Windows
            ' Forms or WPF application RemoveFunctionFromUserCompleted is raised on the thread
            ' that started the call.
            Me.InvokeAsync("RemoveFunctionFromUser", New Object() {uId, rflId}, Me.RemoveFunctionFromUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Plays the same role for RemoveFunctionFromUser as the AddFunctionToUser handler above;
        ''' the String the blocking call would return is not cast here but reaches the subscriber
        ''' inside Results.
        ''' </summary>
        Private Sub OnRemoveFunctionFromUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveFunctionFromUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveFunctionFromUserCompleted(Me, New RemoveFunctionFromUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetFunctionLists", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [GetFunctionLists](ByVal uId As Long) As System.Xml.XmlNode
            ' GetFunctionLists sends uId as its only wrapped element and hands back the reply as a
            ' raw XmlNode instead of a typed object. Callers navigate the returned XML themselves
            ' and get Nothing if the reply has no content.
            Dim results() As Object = Me.Invoke("GetFunctionLists", New Object() {uId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFunctionListsAsync(ByVal uId As Long)
            Me.GetFunctionListsAsync(uId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFunctionListsAsync(ByVal uId As Long, ByVal userState As Object)
            If (Me.GetFunctionListsOperationCompleted Is Nothing) Then
                Me.GetFunctionListsOperationCompleted = AddressOf Me.OnGetFunctionListsOperationCompleted
            End If
            ' Being a Sub, this start method returns nothing; the XmlNode result becomes available
            ' only when GetFunctionListsCompleted is raised with the reply in its event args.
            Me.InvokeAsync("GetFunctionLists", New Object() {uId}, Me.GetFunctionListsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFunctionListsCompleted only when a subscriber exists, with the XML reply still
        ''' boxed as Object in Results.
        ''' </summary>
        Private Sub OnGetFunctionListsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFunctionListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFunctionListsCompleted(Me, New GetFunctionListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetMemberLists", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function [GetMemberLists](ByVal rId As Long) As System.Xml.XmlNode
            ' Under the Wrapped parameter style the request element for each argument is named
            ' after the method parameter. This call therefore sends an element named rId while
            ' GetFunctionLists sends uId, and renaming either parameter changes what goes over the
            ' wire.
            Dim results() As Object = Me.Invoke("GetMemberLists", New Object() {rId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMemberListsAsync(ByVal rId As Long)
            Me.GetMemberListsAsync(rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMemberListsAsync(ByVal rId As Long, ByVal userState As Object)
            If (Me.GetMemberListsOperationCompleted Is Nothing) Then
                Me.GetMemberListsOperationCompleted = AddressOf Me.OnGetMemberListsOperationCompleted
            End If
            ' A distinct userState lets the caller later cancel this particular request through
            ' the inherited CancelAsync and match the GetMemberListsCompleted event to it through
            ' UserState.
            Me.InvokeAsync("GetMemberLists", New Object() {rId}, Me.GetMemberListsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same hand-off as the other handlers, here for GetMemberLists; Cancelled is true when the
        ''' request was stopped through CancelAsync before it finished.
        ''' </summary>
        Private Sub OnGetMemberListsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberListsCompleted(Me, New GetMemberListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetPersonalFolder", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPersonalFolder() As System.Xml.XmlNode
            ' New Object(-1) {} builds a zero-length array, because -1 is the upper bound and an
            ' upper bound of -1 gives 0 elements. The request therefore carries only the empty
            ' wrapper element, and which folder comes back is left wholly to the service.
            Dim results() As Object = Me.Invoke("GetPersonalFolder", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPersonalFolderAsync()
            Me.GetPersonalFolderAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPersonalFolderAsync(ByVal userState As Object)
            If (Me.GetPersonalFolderOperationCompleted Is Nothing) Then
                Me.GetPersonalFolderOperationCompleted = AddressOf Me.OnGetPersonalFolderOperationCompleted
            End If
            ' The empty argument array is created again for each call; with no input besides
            ' userState, overlapping GetPersonalFolder requests differ only in their state object.
            Me.InvokeAsync("GetPersonalFolder", New Object(-1) {}, Me.GetPersonalFolderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetPersonalFolderCompleted with the folder XML boxed in Results, or with Error
        ''' set when the request failed.
        ''' </summary>
        Private Sub OnGetPersonalFolderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPersonalFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPersonalFolderCompleted(Me, New GetPersonalFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetPersonalFolderByUId", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPersonalFolderByUId(ByRef uId As Long) As System.Xml.XmlNode
            ' uId is ByRef: it goes out as the sole request element and the service sends a value
            ' for it back, which Invoke places after the return value in the results array.
            Dim results() As Object = Me.Invoke("GetPersonalFolderByUId", New Object() {uId})
            ' Worked case: for a reply yielding results = {node, 42}, the caller's variable
            ' becomes 42 and node is returned. The write-back runs before the return, so the
            ' caller's uId is updated even if the returned node is ignored.
            uId = CType(results(1),Long)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPersonalFolderByUIdAsync(ByVal uId As Long)
            ' The async overloads take uId ByVal, so this path never updates the caller's
            ' variable; the value echoed by the service reaches subscribers only through the event
            ' args.
            Me.GetPersonalFolderByUIdAsync(uId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPersonalFolderByUIdAsync(ByVal uId As Long, ByVal userState As Object)
            If (Me.GetPersonalFolderByUIdOperationCompleted Is Nothing) Then
                Me.GetPersonalFolderByUIdOperationCompleted = AddressOf Me.OnGetPersonalFolderByUIdOperationCompleted
            End If
            Me.InvokeAsync("GetPersonalFolderByUId", New Object() {uId}, Me.GetPersonalFolderByUIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the whole Results array, holding the XML at index 0 and the echoed uId at index
        ''' 1, into GetPersonalFolderByUIdCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetPersonalFolderByUIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPersonalFolderByUIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPersonalFolderByUIdCompleted(Me, New GetPersonalFolderByUIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetReadyShareObjects", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReadyShareObjects() As System.Xml.XmlNode
            ' Like GetPersonalFolder, GetReadyShareObjects sends an empty request and returns the
            ' service's reply as an XmlNode for the caller to read.
            Dim results() As Object = Me.Invoke("GetReadyShareObjects", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReadyShareObjectsAsync()
            Me.GetReadyShareObjectsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReadyShareObjectsAsync(ByVal userState As Object)
            If (Me.GetReadyShareObjectsOperationCompleted Is Nothing) Then
                Me.GetReadyShareObjectsOperationCompleted = AddressOf Me.OnGetReadyShareObjectsOperationCompleted
            End If
            ' After its first creation, the same completion delegate field is passed on each call,
            ' keeping one handler per operation for the lifetime of the instance.
            Me.InvokeAsync("GetReadyShareObjects", New Object(-1) {}, Me.GetReadyShareObjectsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetReadyShareObjectsCompleted for subscribers; with none attached the reply is
        ''' discarded.
        ''' </summary>
        Private Sub OnGetReadyShareObjectsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReadyShareObjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReadyShareObjectsCompleted(Me, New GetReadyShareObjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetUserEnviornmentSettingWeb", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserEnviornmentSettingWeb() As System.Xml.XmlNode
            ' GetUserEnviornmentSettingWeb and GetUserEnviornmentSetting send identical empty
            ' requests and differ only in operation name and SOAP action. The string passed here
            ' therefore has to match the service's operation name character for character.
            Dim results() As Object = Me.Invoke("GetUserEnviornmentSettingWeb", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserEnviornmentSettingWebAsync()
            Me.GetUserEnviornmentSettingWebAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserEnviornmentSettingWebAsync(ByVal userState As Object)
            If (Me.GetUserEnviornmentSettingWebOperationCompleted Is Nothing) Then
                Me.GetUserEnviornmentSettingWebOperationCompleted = AddressOf Me.OnGetUserEnviornmentSettingWebOperationCompleted
            End If
            ' Starts the Web variant. The two setting operations have separate delegate fields and
            ' events, so a completion of one never raises the other's event.
            Me.InvokeAsync("GetUserEnviornmentSettingWeb", New Object(-1) {}, Me.GetUserEnviornmentSettingWebOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserEnviornmentSettingWebOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserEnviornmentSettingWebCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserEnviornmentSettingWebCompleted(Me, New GetUserEnviornmentSettingWebCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetUserEnviornmentSetting", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserEnviornmentSetting() As System.Xml.XmlNode
            ' Returns the setting data as an XmlNode taken from element 0 of the reply; there are
            ' no ByRef parameters, so the results array has no further entries to read.
            Dim results() As Object = Me.Invoke("GetUserEnviornmentSetting", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserEnviornmentSettingAsync()
            Me.GetUserEnviornmentSettingAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserEnviornmentSettingAsync(ByVal userState As Object)
            If (Me.GetUserEnviornmentSettingOperationCompleted Is Nothing) Then
                Me.GetUserEnviornmentSettingOperationCompleted = AddressOf Me.OnGetUserEnviornmentSettingOperationCompleted
            End If
            Me.InvokeAsync("GetUserEnviornmentSetting", New Object(-1) {}, Me.GetUserEnviornmentSettingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetUserEnviornmentSettingCompleted, the event for the non-Web variant, with the
        ''' same four completion values the other handlers pass on.
        ''' </summary>
        Private Sub OnGetUserEnviornmentSettingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserEnviornmentSettingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserEnviornmentSettingCompleted(Me, New GetUserEnviornmentSettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetPersonalUsedQuota", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPersonalUsedQuota() As Integer
            ' This is the one call here whose result is a value type: CType unboxes the Integer in
            ' results(0). If that element were Nothing the conversion would give 0, which a caller
            ' could not tell apart from a real zero.
            Dim results() As Object = Me.Invoke("GetPersonalUsedQuota", New Object(-1) {})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPersonalUsedQuotaAsync()
            Me.GetPersonalUsedQuotaAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPersonalUsedQuotaAsync(ByVal userState As Object)
            If (Me.GetPersonalUsedQuotaOperationCompleted Is Nothing) Then
                Me.GetPersonalUsedQuotaOperationCompleted = AddressOf Me.OnGetPersonalUsedQuotaOperationCompleted
            End If
            ' Starts the quota request with no arguments; the Integer result is not available
            ' until GetPersonalUsedQuotaCompleted is raised.
            Me.InvokeAsync("GetPersonalUsedQuota", New Object(-1) {}, Me.GetPersonalUsedQuotaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler does no cast, so the quota stays boxed as Object inside Results when it is
        ''' handed to GetPersonalUsedQuotaCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetPersonalUsedQuotaOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPersonalUsedQuotaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPersonalUsedQuotaCompleted(Me, New GetPersonalUsedQuotaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetOrganization", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganization() As System.Xml.XmlNode
            ' GetOrganization sends no argument, so which organization the reply describes is
            ' chosen by the service.
            Dim results() As Object = Me.Invoke("GetOrganization", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationAsync()
            Me.GetOrganizationAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationAsync(ByVal userState As Object)
            If (Me.GetOrganizationOperationCompleted Is Nothing) Then
                Me.GetOrganizationOperationCompleted = AddressOf Me.OnGetOrganizationOperationCompleted
            End If
            Me.InvokeAsync("GetOrganization", New Object(-1) {}, Me.GetOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrganizationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrganizationCompleted(Me, New GetOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetOrganizationById", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganizationById(ByVal oId As Long) As System.Xml.XmlNode
            ' GetOrganizationById sends oId as its only element and returns the service's XML
            ' reply without inspecting it.
            Dim results() As Object = Me.Invoke("GetOrganizationById", New Object() {oId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationByIdAsync(ByVal oId As Long)
            Me.GetOrganizationByIdAsync(oId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationByIdAsync(ByVal oId As Long, ByVal userState As Object)
            If (Me.GetOrganizationByIdOperationCompleted Is Nothing) Then
                Me.GetOrganizationByIdOperationCompleted = AddressOf Me.OnGetOrganizationByIdOperationCompleted
            End If
            ' The one-element array built here must stay in step with the one in
            ' GetOrganizationById, since both describe the same request.
            Me.InvokeAsync("GetOrganizationById", New Object() {oId}, Me.GetOrganizationByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrganizationByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrganizationByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrganizationByIdCompleted(Me, New GetOrganizationByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/UpdateOrganization", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrganization(ByVal oid As Long, ByVal objName As String, ByVal parentId As Long, ByVal rootFolderId As String, ByVal wfFolderId As String, ByVal sysFolderId As String, ByVal isIndependent As Boolean) As System.Xml.XmlNode
            ' Seven values go out in the fixed order oid, objName, parentId, rootFolderId,
            ' wfFolderId, sysFolderId, isIndependent. The three folder ids travel as String while
            ' oid and parentId are Long, so exchanging two folder arguments still compiles but
            ' sends the values under the wrong element names.
            Dim results() As Object = Me.Invoke("UpdateOrganization", New Object() {oid, objName, parentId, rootFolderId, wfFolderId, sysFolderId, isIndependent})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateOrganizationAsync(ByVal oid As Long, ByVal objName As String, ByVal parentId As Long, ByVal rootFolderId As String, ByVal wfFolderId As String, ByVal sysFolderId As String, ByVal isIndependent As Boolean)
            ' Forwards all seven values unchanged with Nothing as state.
            Me.UpdateOrganizationAsync(oid, objName, parentId, rootFolderId, wfFolderId, sysFolderId, isIndependent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateOrganizationAsync(ByVal oid As Long, ByVal objName As String, ByVal parentId As Long, ByVal rootFolderId As String, ByVal wfFolderId As String, ByVal sysFolderId As String, ByVal isIndependent As Boolean, ByVal userState As Object)
            If (Me.UpdateOrganizationOperationCompleted Is Nothing) Then
                Me.UpdateOrganizationOperationCompleted = AddressOf Me.OnUpdateOrganizationOperationCompleted
            End If
            ' This array repeats the order used by UpdateOrganization; a change to the operation's
            ' parameters has to be applied to both argument lists and to both Async signatures.
            Me.InvokeAsync("UpdateOrganization", New Object() {oid, objName, parentId, rootFolderId, wfFolderId, sysFolderId, isIndependent}, Me.UpdateOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrganizationOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateOrganizationCompleted with the XML reply in Results.
                RaiseEvent UpdateOrganizationCompleted(Me, New UpdateOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/CreateOrganization", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateOrganization(ByVal objName As String, ByVal parentId As Long, ByVal rootFolderId As String, ByVal wfFolderId As String, ByVal sysFolderId As String, ByVal isIndependent As Boolean) As System.Xml.XmlNode
            ' CreateOrganization sends the fields of UpdateOrganization without oid, six values in
            ' total starting with objName, and the reply comes back as XML.
            Dim results() As Object = Me.Invoke("CreateOrganization", New Object() {objName, parentId, rootFolderId, wfFolderId, sysFolderId, isIndependent})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateOrganizationAsync(ByVal objName As String, ByVal parentId As Long, ByVal rootFolderId As String, ByVal wfFolderId As String, ByVal sysFolderId As String, ByVal isIndependent As Boolean)
            Me.CreateOrganizationAsync(objName, parentId, rootFolderId, wfFolderId, sysFolderId, isIndependent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateOrganizationAsync(ByVal objName As String, ByVal parentId As Long, ByVal rootFolderId As String, ByVal wfFolderId As String, ByVal sysFolderId As String, ByVal isIndependent As Boolean, ByVal userState As Object)
            If (Me.CreateOrganizationOperationCompleted Is Nothing) Then
                Me.CreateOrganizationOperationCompleted = AddressOf Me.OnCreateOrganizationOperationCompleted
            End If
            ' Uses the same six-value order as CreateOrganization, with userState passed alongside
            ' rather than inside the argument array.
            Me.InvokeAsync("CreateOrganization", New Object() {objName, parentId, rootFolderId, wfFolderId, sysFolderId, isIndependent}, Me.CreateOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateOrganizationOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateOrganizationCompleted(Me, New CreateOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/DeleteOrganization", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteOrganization(ByVal oId As Long) As String
            ' DeleteOrganization returns the service's reply as a String; the client does not
            ' interpret it, so success or failure text is left for the caller to check.
            Dim results() As Object = Me.Invoke("DeleteOrganization", New Object() {oId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOrganizationAsync(ByVal oId As Long)
            Me.DeleteOrganizationAsync(oId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOrganizationAsync(ByVal oId As Long, ByVal userState As Object)
            If (Me.DeleteOrganizationOperationCompleted Is Nothing) Then
                Me.DeleteOrganizationOperationCompleted = AddressOf Me.OnDeleteOrganizationOperationCompleted
            End If
            ' Deletion runs in the background, and the outcome arrives through
            ' DeleteOrganizationCompleted. A SOAP fault appears there in Error instead of being
            ' thrown.
            Me.InvokeAsync("DeleteOrganization", New Object() {oId}, Me.DeleteOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOrganizationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteOrganizationCompleted(Me, New DeleteOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetUserShareFolder", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserShareFolder() As System.Xml.XmlNode
            ' GetUserShareFolder sends no arguments and returns the reply as an XmlNode.
            Dim results() As Object = Me.Invoke("GetUserShareFolder", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserShareFolderAsync()
            Me.GetUserShareFolderAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserShareFolderAsync(ByVal userState As Object)
            If (Me.GetUserShareFolderOperationCompleted Is Nothing) Then
                Me.GetUserShareFolderOperationCompleted = AddressOf Me.OnGetUserShareFolderOperationCompleted
            End If
            ' Starts the asynchronous share-folder request; its result arrives through
            ' GetUserShareFolderCompleted.
            Me.InvokeAsync("GetUserShareFolder", New Object(-1) {}, Me.GetUserShareFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserShareFolderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserShareFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserShareFolderCompleted(Me, New GetUserShareFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/GetUserShareObject", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserShareObject() As System.Xml.XmlNode
            ' GetUserShareObject follows the same empty-request, XML-reply form as
            ' GetUserShareFolder but under its own operation name and SOAP action.
            Dim results() As Object = Me.Invoke("GetUserShareObject", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserShareObjectAsync()
            Me.GetUserShareObjectAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserShareObjectAsync(ByVal userState As Object)
            If (Me.GetUserShareObjectOperationCompleted Is Nothing) Then
                Me.GetUserShareObjectOperationCompleted = AddressOf Me.OnGetUserShareObjectOperationCompleted
            End If
            Me.InvokeAsync("GetUserShareObject", New Object(-1) {}, Me.GetUserShareObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserShareObjectOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserShareObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetUserShareObjectCompleted only when a subscriber is attached.
                RaiseEvent GetUserShareObjectCompleted(Me, New GetUserShareObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docvault.example/3.0/RemoveRecentAccess", RequestNamespace:="http://www.docvault.example/3.0", ResponseNamespace:="http://www.docvault.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveRecentAccess(ByVal sId As Long) As String
            ' RemoveRecentAccess sends sId alone and, like RemoveFunctionFromUser and
            ' DeleteOrganization, returns the reply cast from element 0 as a String.
            Dim results() As Object = Me.Invoke("RemoveRecentAccess", New Object() {sId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveRecentAccessAsync(ByVal sId As Long)
            ' Forwards to the overload taking sId and a userState, passing Nothing as the state,
            ' as the other short overloads do.
            Me.RemoveRecentAccessAsync(sId, Nothing)
        End Sub
        
    End Class
    
End Namespace
