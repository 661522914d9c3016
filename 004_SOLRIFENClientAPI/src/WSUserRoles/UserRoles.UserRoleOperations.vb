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
        
        '''<remarks/>
        Public Overloads Sub GetRoleByIdAsync(ByVal gId As Long)
            ' Forwards with a Nothing user state, so several of these calls can be outstanding at
            ' once, but none of them can be told apart in the Completed handler or cancelled on
            ' its own by state.
            Me.GetRoleByIdAsync(gId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRoleByIdAsync(ByVal gId As Long, ByVal userState As Object)
            ' The callback delegate is built only once and then reused, so repeated calls do not
            ' allocate a new delegate. Both this check and the field must stay in place because
            ' InvokeAsync receives the field itself.
            If (Me.GetRoleByIdOperationCompleted Is Nothing) Then
                Me.GetRoleByIdOperationCompleted = AddressOf Me.OnGetRoleByIdOperationCompleted
            End If
            ' InvokeAsync uses the string to find the class method of that name and reads its SOAP
            ' metadata, then sends the request in the background. A non-null userState that is
            ' already tied to a pending call makes InvokeAsync throw, so each concurrent call
            ' needs its own state object.
            Me.InvokeAsync("GetRoleById", New Object() {gId}, Me.GetRoleByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The framework calls this when the asynchronous GetRoleById request ends, whether it
        ''' succeeds, fails or is cancelled. In a Windows Forms or WPF application it runs on the
        ''' synchronization context that was current when InvokeAsync was called.
        ''' </summary>
        Private Sub OnGetRoleByIdOperationCompleted(ByVal arg As Object)
            ' GetRoleByIdCompletedEvent is the hidden backing field that Visual Basic creates for
            ' the GetRoleByIdCompleted event. It is Nothing while no handler is attached, and in
            ' that case both the result and any error are silently dropped.
            If (Not (Me.GetRoleByIdCompletedEvent) Is Nothing) Then
                ' The framework always passes an InvokeCompletedEventArgs here, so the cast cannot
                ' fail in normal use. It is typed as Object only to match the callback delegate's
                ' signature.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values go through unchanged. Results holds the decoded reply when the
                ' call succeeded, Error holds the exception when it failed, and Cancelled is set
                ' when CancelAsync stopped the call.
                RaiseEvent GetRoleByIdCompleted(Me, New GetRoleByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetUserById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserById(ByVal uId As Long) As System.Xml.XmlNode
            ' Invoke looks up the SOAP attribute on the class method whose name matches this
            ' string and maps the array onto that method's parameters by position. Renaming the
            ' function without also changing the string breaks the call. A SOAP fault or a
            ' transport failure surfaces here as an exception, and no result is returned.
            Dim results() As Object = Me.Invoke("GetUserById", New Object() {uId})
            ' Element 0 of the results array holds the operation's return value, and any out
            ' parameters would follow it. An empty response element decodes to Nothing, which
            ' CType passes through, so callers must handle a Nothing node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserByIdAsync(ByVal uId As Long)
            ' Same as the one-argument GetRoleById overload: a Nothing state means no per-call
            ' tracking or cancellation.
            Me.GetUserByIdAsync(uId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserByIdAsync(ByVal uId As Long, ByVal userState As Object)
            ' The delegate is cached here on first use, just as for the other operations, and each
            ' operation keeps its own delegate field.
            If (Me.GetUserByIdOperationCompleted Is Nothing) Then
                Me.GetUserByIdOperationCompleted = AddressOf Me.OnGetUserByIdOperationCompleted
            End If
            ' The element in the array must line up with the GetUserById function's single uId
            ' parameter. Under the Wrapped style that parameter is sent as a child element named
            ' uId.
            Me.InvokeAsync("GetUserById", New Object() {uId}, Me.GetUserByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserByIdOperationCompleted(ByVal arg As Object)
            ' With no GetUserByIdCompleted handler attached, a failed call raises nothing and its
            ' exception is never seen.
            If (Not (Me.GetUserByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args object receives the raw Results array. Reading the user node from
                ' it is left to code outside this file.
                RaiseEvent GetUserByIdCompleted(Me, New GetUserByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetUserByName", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserByName(ByVal name As String, ByVal domainId As Long) As System.Xml.XmlNode
            ' The order name, domainId must match the function's parameter order. Each value is
            ' serialized under the parameter's own name inside the GetUserByName wrapper element.
            Dim results() As Object = Me.Invoke("GetUserByName", New Object() {name, domainId})
            ' A user that the service does not return shows up as Nothing here, not as an
            ' exception. Any exception comes only from a SOAP fault.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserByNameAsync(ByVal name As String, ByVal domainId As Long)
            ' Delegates to the stateful overload with Nothing, so two overlapping lookups through
            ' this overload cannot be told apart when they complete.
            Me.GetUserByNameAsync(name, domainId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserByNameAsync(ByVal name As String, ByVal domainId As Long, ByVal userState As Object)
            ' Lazy delegate setup, shared by every GetUserByNameAsync call on this instance.
            If (Me.GetUserByNameOperationCompleted Is Nothing) Then
                Me.GetUserByNameOperationCompleted = AddressOf Me.OnGetUserByNameOperationCompleted
            End If
            ' The array is built fresh for each call, so later changes to the caller's variables
            ' do not affect a request that has already been queued.
            Me.InvokeAsync("GetUserByName", New Object() {name, domainId}, Me.GetUserByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserByNameOperationCompleted(ByVal arg As Object)
            ' Completion goes unobserved unless a GetUserByNameCompleted handler was attached
            ' before the call finished.
            If (Not (Me.GetUserByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserByNameCompleted(Me, New GetUserByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllUsersProfileTemplate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllUsersProfileTemplate(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Passes the search expression, the paging window and the sort settings through with
            ' no local checks. For example, start 0 and count 25 with sortAsc True go out exactly
            ' as given, and any limits on these values are applied by the service.
            Dim results() As Object = Me.Invoke("GetAllUsersProfileTemplate", New Object() {expression, start, count, sortField, sortAsc})
            ' The page of templates comes back as one XML node, so the caller must read the item
            ' count from the node rather than assume count items.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllUsersProfileTemplateAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Forwards all five paging and sort arguments in the same order, adding a Nothing user
            ' state.
            Me.GetAllUsersProfileTemplateAsync(expression, start, count, sortField, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllUsersProfileTemplateAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' A single cached delegate serves every paging request made through this instance.
            If (Me.GetAllUsersProfileTemplateOperationCompleted Is Nothing) Then
                Me.GetAllUsersProfileTemplateOperationCompleted = AddressOf Me.OnGetAllUsersProfileTemplateOperationCompleted
            End If
            ' The five-element array must match the order of the blocking function's parameters,
            ' or the values would be sent under the wrong element names.
            Me.InvokeAsync("GetAllUsersProfileTemplate", New Object() {expression, start, count, sortField, sortAsc}, Me.GetAllUsersProfileTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllUsersProfileTemplateOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to GetAllUsersProfileTemplateCompleted, the page that was
            ' fetched is thrown away.
            If (Not (Me.GetAllUsersProfileTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllUsersProfileTemplateCompleted(Me, New GetAllUsersProfileTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SearchUsersByName", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchUsersByName(ByVal name As String, ByVal filter As String) As System.Xml.XmlNode
            ' Both strings are sent as given. A Nothing string is simply carried through to the
            ' serializer, with no local replacement or check.
            Dim results() As Object = Me.Invoke("SearchUsersByName", New Object() {name, filter})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchUsersByNameAsync(ByVal name As String, ByVal filter As String)
            ' Forwards with a Nothing user state, like the other short overloads.
            Me.SearchUsersByNameAsync(name, filter, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchUsersByNameAsync(ByVal name As String, ByVal filter As String, ByVal userState As Object)
            ' Lazily creates the SearchUsersByName completion delegate.
            If (Me.SearchUsersByNameOperationCompleted Is Nothing) Then
                Me.SearchUsersByNameOperationCompleted = AddressOf Me.OnSearchUsersByNameOperationCompleted
            End If
            ' The operation name string has to match the blocking SearchUsersByName function for
            ' the SOAP metadata lookup to succeed.
            Me.InvokeAsync("SearchUsersByName", New Object() {name, filter}, Me.SearchUsersByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchUsersByNameOperationCompleted(ByVal arg As Object)
            ' Checks the hidden event field so that the event args are built only when someone
            ' will receive them.
            If (Not (Me.SearchUsersByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchUsersByNameCompleted(Me, New SearchUsersByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SearchUsersByNameWorkflow", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchUsersByNameWorkflow(ByVal name As String, ByVal filter As String) As System.Xml.XmlNode
            ' Same name and filter shape as SearchUsersByName, but it is a separate operation with
            ' its own SOAPAction. The two methods cannot be merged without changing which service
            ' operation is called.
            Dim results() As Object = Me.Invoke("SearchUsersByNameWorkflow", New Object() {name, filter})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchUsersByNameWorkflowAsync(ByVal name As String, ByVal filter As String)
            ' Short overload that adds a Nothing user state.
            Me.SearchUsersByNameWorkflowAsync(name, filter, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchUsersByNameWorkflowAsync(ByVal name As String, ByVal filter As String, ByVal userState As Object)
            ' Keeps its own delegate field, separate from SearchUsersByName, so completions of the
            ' two searches raise different events.
            If (Me.SearchUsersByNameWorkflowOperationCompleted Is Nothing) Then
                Me.SearchUsersByNameWorkflowOperationCompleted = AddressOf Me.OnSearchUsersByNameWorkflowOperationCompleted
            End If
            ' Calls InvokeAsync with the SearchUsersByNameWorkflow name, so the framework uses
            ' that method's SOAPAction and wrapper namespace.
            Me.InvokeAsync("SearchUsersByNameWorkflow", New Object() {name, filter}, Me.SearchUsersByNameWorkflowOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchUsersByNameWorkflowOperationCompleted(ByVal arg As Object)
            ' Results are discarded when no SearchUsersByNameWorkflowCompleted handler is
            ' attached.
            If (Not (Me.SearchUsersByNameWorkflowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchUsersByNameWorkflowCompleted(Me, New SearchUsersByNameWorkflowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SearchRolesByName", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchRolesByName(ByVal name As String, ByVal filter As String) As System.Xml.XmlNode
            ' Role search with the same two-string shape as the user searches. The reply is
            ' returned to the caller as a raw XmlNode.
            Dim results() As Object = Me.Invoke("SearchRolesByName", New Object() {name, filter})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchRolesByNameAsync(ByVal name As String, ByVal filter As String)
            ' Short overload with a Nothing user state.
            Me.SearchRolesByNameAsync(name, filter, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchRolesByNameAsync(ByVal name As String, ByVal filter As String, ByVal userState As Object)
            ' Lazily creates the SearchRolesByName completion delegate.
            If (Me.SearchRolesByNameOperationCompleted Is Nothing) Then
                Me.SearchRolesByNameOperationCompleted = AddressOf Me.OnSearchRolesByNameOperationCompleted
            End If
            ' Name and filter are packed in declaration order for the wrapped request.
            Me.InvokeAsync("SearchRolesByName", New Object() {name, filter}, Me.SearchRolesByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchRolesByNameOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.SearchRolesByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchRolesByNameCompleted(Me, New SearchRolesByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateRoleCloud", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateRoleCloud(ByVal name As String, ByVal description As String) As System.Xml.XmlNode
            ' Sends just a name and a description. Unlike CreateRole, no id or access flags are
            ' passed, so any further role settings are left to the service.
            Dim results() As Object = Me.Invoke("CreateRoleCloud", New Object() {name, description})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateRoleCloudAsync(ByVal name As String, ByVal description As String)
            ' Forwards with a Nothing user state, so two overlapping role creations through this
            ' overload cannot be told apart when they complete.
            Me.CreateRoleCloudAsync(name, description, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateRoleCloudAsync(ByVal name As String, ByVal description As String, ByVal userState As Object)
            ' The CreateRoleCloud delegate is cached on first use.
            If (Me.CreateRoleCloudOperationCompleted Is Nothing) Then
                Me.CreateRoleCloudOperationCompleted = AddressOf Me.OnCreateRoleCloudOperationCompleted
            End If
            ' Packs the two strings into the array in parameter order.
            Me.InvokeAsync("CreateRoleCloud", New Object() {name, description}, Me.CreateRoleCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateRoleCloudOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, a failed role creation goes unnoticed in the asynchronous
            ' path.
            If (Not (Me.CreateRoleCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateRoleCloudCompleted(Me, New CreateRoleCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateRole", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateRole(ByVal oid As Long, ByVal name As String, ByVal description As String, ByVal auditLogAccess As Boolean, ByVal folderAccess As Boolean, ByVal indexCardAccess As Boolean, ByVal userRoleAccess As Boolean, ByVal trashCanAccess As Boolean, ByVal trashAdminAccess As Boolean, ByVal purgeTrashFileAccess As Boolean, ByVal rootFolderAccess As Boolean, ByVal permLevelAccess As Boolean, ByVal workflowWebAccess As Boolean, ByVal systemWebAccess As Boolean, ByVal adminAccess As Boolean, ByVal authAccess As Boolean, ByVal ddAccess As Boolean) As System.Xml.XmlNode
            ' All 17 values are positional. Inserting, removing or reordering a Boolean in the
            ' signature without the same change in this array would send each flag under a
            ' neighbouring parameter's element name, and nothing would fail at compile time.
            Dim results() As Object = Me.Invoke("CreateRole", New Object() {oid, name, description, auditLogAccess, folderAccess, indexCardAccess, userRoleAccess, trashCanAccess, trashAdminAccess, purgeTrashFileAccess, rootFolderAccess, permLevelAccess, workflowWebAccess, systemWebAccess, adminAccess, authAccess, ddAccess})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateRoleAsync(ByVal oid As Long, ByVal name As String, ByVal description As String, ByVal auditLogAccess As Boolean, ByVal folderAccess As Boolean, ByVal indexCardAccess As Boolean, ByVal userRoleAccess As Boolean, ByVal trashCanAccess As Boolean, ByVal trashAdminAccess As Boolean, ByVal purgeTrashFileAccess As Boolean, ByVal rootFolderAccess As Boolean, ByVal permLevelAccess As Boolean, ByVal workflowWebAccess As Boolean, ByVal systemWebAccess As Boolean, ByVal adminAccess As Boolean, ByVal authAccess As Boolean, ByVal ddAccess As Boolean)
            ' Forwards all 17 arguments unchanged and adds a Nothing user state at the end.
            Me.CreateRoleAsync(oid, name, description, auditLogAccess, folderAccess, indexCardAccess, userRoleAccess, trashCanAccess, trashAdminAccess, purgeTrashFileAccess, rootFolderAccess, permLevelAccess, workflowWebAccess, systemWebAccess, adminAccess, authAccess, ddAccess, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateRoleAsync(ByVal oid As Long, ByVal name As String, ByVal description As String, ByVal auditLogAccess As Boolean, ByVal folderAccess As Boolean, ByVal indexCardAccess As Boolean, ByVal userRoleAccess As Boolean, ByVal trashCanAccess As Boolean, ByVal trashAdminAccess As Boolean, ByVal purgeTrashFileAccess As Boolean, ByVal rootFolderAccess As Boolean, ByVal permLevelAccess As Boolean, ByVal workflowWebAccess As Boolean, ByVal systemWebAccess As Boolean, ByVal adminAccess As Boolean, ByVal authAccess As Boolean, ByVal ddAccess As Boolean, ByVal userState As Object)
            ' The CreateRole delegate is set up once per instance.
            If (Me.CreateRoleOperationCompleted Is Nothing) Then
                Me.CreateRoleOperationCompleted = AddressOf Me.OnCreateRoleOperationCompleted
            End If
            ' This array has to be kept identical in order to the one in the blocking CreateRole
            ' function, because both are mapped onto that function's parameters.
            Me.InvokeAsync("CreateRole", New Object() {oid, name, description, auditLogAccess, folderAccess, indexCardAccess, userRoleAccess, trashCanAccess, trashAdminAccess, purgeTrashFileAccess, rootFolderAccess, permLevelAccess, workflowWebAccess, systemWebAccess, adminAccess, authAccess, ddAccess}, Me.CreateRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateRoleOperationCompleted(ByVal arg As Object)
            ' The CreateRoleCompleted event fires only when it has subscribers.
            If (Not (Me.CreateRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateRoleCompleted(Me, New CreateRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateUserCloud", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUserCloud(ByVal uId As Long, ByVal userName As String, ByVal rId As Long, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isDisabled As Boolean) As System.Xml.XmlNode
            ' Carries the user's id together with every editable field, including the password, as
            ' plain SOAP parameters. Whether empty values leave a field unchanged is decided by
            ' the service, not here.
            Dim results() As Object = Me.Invoke("UpdateUserCloud", New Object() {uId, userName, rId, description, password, email, isPasswordNeverExpire, isDisabled})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateUserCloudAsync(ByVal uId As Long, ByVal userName As String, ByVal rId As Long, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isDisabled As Boolean)
            ' Forwards the eight update arguments with a Nothing user state.
            Me.UpdateUserCloudAsync(uId, userName, rId, description, password, email, isPasswordNeverExpire, isDisabled, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateUserCloudAsync(ByVal uId As Long, ByVal userName As String, ByVal rId As Long, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isDisabled As Boolean, ByVal userState As Object)
            ' Lazily creates the UpdateUserCloud completion delegate.
            If (Me.UpdateUserCloudOperationCompleted Is Nothing) Then
                Me.UpdateUserCloudOperationCompleted = AddressOf Me.OnUpdateUserCloudOperationCompleted
            End If
            ' Uses the same eight-element order as the blocking UpdateUserCloud function.
            Me.InvokeAsync("UpdateUserCloud", New Object() {uId, userName, rId, description, password, email, isPasswordNeverExpire, isDisabled}, Me.UpdateUserCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateUserCloudOperationCompleted(ByVal arg As Object)
            ' Update results and errors reach the caller only through the UpdateUserCloudCompleted
            ' event.
            If (Not (Me.UpdateUserCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateUserCloudCompleted(Me, New UpdateUserCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateUserCloud", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateUserCloud(ByVal userName As String, ByVal rId As Long, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isDisabled As Boolean) As System.Xml.XmlNode
            ' Takes the same fields as UpdateUserCloud without the leading uId, so the array
            ' starts at userName. Keep the two orders in step when either signature changes.
            Dim results() As Object = Me.Invoke("CreateUserCloud", New Object() {userName, rId, description, password, email, isPasswordNeverExpire, isDisabled})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateUserCloudAsync(ByVal userName As String, ByVal rId As Long, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isDisabled As Boolean)
            ' Short overload that adds a Nothing user state.
            Me.CreateUserCloudAsync(userName, rId, description, password, email, isPasswordNeverExpire, isDisabled, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateUserCloudAsync(ByVal userName As String, ByVal rId As Long, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isDisabled As Boolean, ByVal userState As Object)
            ' Lazily creates the CreateUserCloud completion delegate.
            If (Me.CreateUserCloudOperationCompleted Is Nothing) Then
                Me.CreateUserCloudOperationCompleted = AddressOf Me.OnCreateUserCloudOperationCompleted
            End If
            ' The seven-element array mirrors the parameter order of the blocking CreateUserCloud
            ' function.
            Me.InvokeAsync("CreateUserCloud", New Object() {userName, rId, description, password, email, isPasswordNeverExpire, isDisabled}, Me.CreateUserCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateUserCloudOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no CreateUserCloudCompleted handler exists.
            If (Not (Me.CreateUserCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateUserCloudCompleted(Me, New CreateUserCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateUsersProfileTemplate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateUsersProfileTemplate(ByVal ouId As Long, ByVal name As String, ByVal roleList As String, ByVal functionList As String, ByVal pwdNeverExpire As Boolean, ByVal quotaSchemald As String, ByVal favouriteFolderList As String, ByVal DashboardList As String) As System.Xml.XmlNode
            ' Under the Wrapped style, each parameter name becomes an element name on the wire.
            ' Renaming quotaSchemald or DashboardList would therefore change the XML sent to the
            ' service, even though the values stay the same.
            Dim results() As Object = Me.Invoke("CreateUsersProfileTemplate", New Object() {ouId, name, roleList, functionList, pwdNeverExpire, quotaSchemald, favouriteFolderList, DashboardList})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateUsersProfileTemplateAsync(ByVal ouId As Long, ByVal name As String, ByVal roleList As String, ByVal functionList As String, ByVal pwdNeverExpire As Boolean, ByVal quotaSchemald As String, ByVal favouriteFolderList As String, ByVal DashboardList As String)
            ' Forwards the eight template arguments with a Nothing user state.
            Me.CreateUsersProfileTemplateAsync(ouId, name, roleList, functionList, pwdNeverExpire, quotaSchemald, favouriteFolderList, DashboardList, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateUsersProfileTemplateAsync(ByVal ouId As Long, ByVal name As String, ByVal roleList As String, ByVal functionList As String, ByVal pwdNeverExpire As Boolean, ByVal quotaSchemald As String, ByVal favouriteFolderList As String, ByVal DashboardList As String, ByVal userState As Object)
            ' Lazily creates the CreateUsersProfileTemplate completion delegate.
            If (Me.CreateUsersProfileTemplateOperationCompleted Is Nothing) Then
                Me.CreateUsersProfileTemplateOperationCompleted = AddressOf Me.OnCreateUsersProfileTemplateOperationCompleted
            End If
            ' The order of the array must follow the blocking function's parameters, with
            ' pwdNeverExpire in fifth place.
            Me.InvokeAsync("CreateUsersProfileTemplate", New Object() {ouId, name, roleList, functionList, pwdNeverExpire, quotaSchemald, favouriteFolderList, DashboardList}, Me.CreateUsersProfileTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateUsersProfileTemplateOperationCompleted(ByVal arg As Object)
            ' Template creation results are raised only to attached handlers.
            If (Not (Me.CreateUsersProfileTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateUsersProfileTemplateCompleted(Me, New CreateUsersProfileTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateUser(ByVal userTemplateId As Long, ByVal oid As String, ByVal username As String, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isLocked As Boolean, ByVal isDisabled As Boolean, ByVal apeosPassword As String, ByVal quotaSchemaId As String, ByVal secretary As Long) As System.Xml.XmlNode
            ' Here oid is a String, while CreateRole takes it as a Long, so values cannot be
            ' passed between the two without conversion. The twelve values are positional and end
            ' with secretary.
            Dim results() As Object = Me.Invoke("CreateUser", New Object() {userTemplateId, oid, username, description, password, email, isPasswordNeverExpire, isLocked, isDisabled, apeosPassword, quotaSchemaId, secretary})
            ' The created user is returned as an XmlNode, and any failure reported by a SOAP fault
            ' arrives as an exception before this line runs.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateUserAsync(ByVal userTemplateId As Long, ByVal oid As String, ByVal username As String, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isLocked As Boolean, ByVal isDisabled As Boolean, ByVal apeosPassword As String, ByVal quotaSchemaId As String, ByVal secretary As Long)
            ' Forwards all twelve arguments with a Nothing user state.
            Me.CreateUserAsync(userTemplateId, oid, username, description, password, email, isPasswordNeverExpire, isLocked, isDisabled, apeosPassword, quotaSchemaId, secretary, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateUserAsync(ByVal userTemplateId As Long, ByVal oid As String, ByVal username As String, ByVal description As String, ByVal password As String, ByVal email As String, ByVal isPasswordNeverExpire As Boolean, ByVal isLocked As Boolean, ByVal isDisabled As Boolean, ByVal apeosPassword As String, ByVal quotaSchemaId As String, ByVal secretary As Long, ByVal userState As Object)
            ' Lazily creates the CreateUser completion delegate.
            If (Me.CreateUserOperationCompleted Is Nothing) Then
                Me.CreateUserOperationCompleted = AddressOf Me.OnCreateUserOperationCompleted
            End If
            ' Keep this array in step with the one in the blocking CreateUser function, because
            ' both are mapped onto its parameters by position.
            Me.InvokeAsync("CreateUser", New Object() {userTemplateId, oid, username, description, password, email, isPasswordNeverExpire, isLocked, isDisabled, apeosPassword, quotaSchemaId, secretary}, Me.CreateUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateUserOperationCompleted(ByVal arg As Object)
            ' The CreateUserCompleted event is raised only when it has handlers.
            If (Not (Me.CreateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateUserCompleted(Me, New CreateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteRole", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteRole(ByVal gId As Long) As String
            ' Unlike the lookup operations, this reply is decoded as a string rather than an XML
            ' node.
            Dim results() As Object = Me.Invoke("DeleteRole", New Object() {gId})
            ' An empty reply gives Nothing here. Because Option Strict is Off, callers can assign
            ' the string to other types and have it converted implicitly at run time.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteRoleAsync(ByVal gId As Long)
            ' Short overload with a Nothing user state, like the other single-id calls.
            Me.DeleteRoleAsync(gId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteRoleAsync(ByVal gId As Long, ByVal userState As Object)
            ' Lazily creates the DeleteRole completion delegate.
            If (Me.DeleteRoleOperationCompleted Is Nothing) Then
                Me.DeleteRoleOperationCompleted = AddressOf Me.OnDeleteRoleOperationCompleted
            End If
            ' Sends the single gId under the DeleteRole operation.
            Me.InvokeAsync("DeleteRole", New Object() {gId}, Me.DeleteRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRoleOperationCompleted(ByVal arg As Object)
            ' Without a DeleteRoleCompleted handler, neither the result string nor any error is
            ' seen.
            If (Not (Me.DeleteRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteRoleCompleted(Me, New DeleteRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteUser(ByVal uId As Long) As String
            ' Returns the service's string reply for deleting the user with this uId. How that
            ' reply is read is left to the caller.
            Dim results() As Object = Me.Invoke("DeleteUser", New Object() {uId})
            ' As with DeleteRole, an absent reply becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteUserAsync(ByVal uId As Long)
            ' Forwards with a Nothing user state.
            Me.DeleteUserAsync(uId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteUserAsync(ByVal uId As Long, ByVal userState As Object)
            ' Lazily creates the DeleteUser completion delegate.
            If (Me.DeleteUserOperationCompleted Is Nothing) Then
                Me.DeleteUserOperationCompleted = AddressOf Me.OnDeleteUserOperationCompleted
            End If
            ' Sends the single uId under the DeleteUser operation.
            Me.InvokeAsync("DeleteUser", New Object() {uId}, Me.DeleteUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteUserOperationCompleted(ByVal arg As Object)
            ' The DeleteUserCompleted event fires only when subscribed.
            If (Not (Me.DeleteUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteUserCompleted(Me, New DeleteUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteUsersProfileTemplate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteUsersProfileTemplate(ByVal id As Long) As System.Xml.XmlNode
            ' Deletes a profile template by id. This one returns an XML node, not the string that
            ' DeleteRole and DeleteUser return.
            Dim results() As Object = Me.Invoke("DeleteUsersProfileTemplate", New Object() {id})
            ' Element 0 is the returned node, or Nothing when the reply element is empty.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
