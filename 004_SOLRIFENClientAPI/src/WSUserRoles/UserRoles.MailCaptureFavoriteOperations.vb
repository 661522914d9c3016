' Sends SOAP calls to a remote service for mail capture profiles and their members, the caller's
' subscription, comment and favorite lists, and supplement OU entries, as part of the UserRoles
' client proxy. Most operations pair a synchronous function with two Async overloads. The function
' passes its arguments to the inherited Invoke and casts the first result. The Async overloads
' start InvokeAsync with a completion delegate that is created lazily and kept in a field. A
' private handler turns InvokeCompletedEventArgs into a per-operation Completed event, so
' asynchronous callers get results only by handling those events, whose fields and argument types
' are shared with the rest of the partial class.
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
        Public Overloads Sub CreateMailCaptureProfileAsync(ByVal objName As String, ByVal scope As Date, ByVal startDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal recurrance As Boolean, ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call and kept in a
            ' field, so every later CreateMailCaptureProfileAsync call reuses the same callback
            ' instance instead of allocating a new one.
            If (Me.CreateMailCaptureProfileOperationCompleted Is Nothing) Then
                Me.CreateMailCaptureProfileOperationCompleted = AddressOf Me.OnCreateMailCaptureProfileOperationCompleted
            End If
            ' InvokeAsync reads the SOAP binding from this class's CreateMailCaptureProfile method
            ' by name, so the string must match that method exactly. The array is matched to its
            ' parameters by position: objName, scope, startDate, startTime, endTime, recurrance.
            ' Swapping two same-typed entries, such as startTime and endTime, silently sends each
            ' value under the other's element name. The call returns immediately, and the callback
            ' runs once the response or an error arrives.
            Me.InvokeAsync("CreateMailCaptureProfile", New Object() {objName, scope, startDate, startTime, endTime, recurrance}, Me.CreateMailCaptureProfileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the callback handed to InvokeAsync. The base class delivers it through the
        ''' synchronization context captured when the call started, so a caller on a UI thread
        ''' normally receives it back on that thread.
        ''' </summary>
        Private Sub OnCreateMailCaptureProfileOperationCompleted(ByVal arg As Object)
            ' CreateMailCaptureProfileCompletedEvent is the hidden delegate field that Visual
            ' Basic creates for the CreateMailCaptureProfileCompleted event. Testing it skips
            ' building event arguments when no handler is attached. Because Is binds tighter than
            ' Not, the test reads as Not (field Is Nothing).
            If (Not (Me.CreateMailCaptureProfileCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object because of the SendOrPostCallback signature, but
                ' the protocol passes an InvokeCompletedEventArgs here. The cast would throw
                ' InvalidCastException only if this method were wired to some other source.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the decoded response values and Error holds the exception when the
                ' call failed, for example a SoapException from a server fault. Cancelled is True
                ' after CancelAsync with the same userState. UserState is the object given to the
                ' Async call, which lets one handler tell concurrent calls apart.
                RaiseEvent CreateMailCaptureProfileCompleted(Me, New CreateMailCaptureProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateMailCaptureProfile", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMailCaptureProfile(ByVal mcpId As Long, ByVal objName As String, ByVal scope As Date, ByVal startDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal recurrance As Boolean) As System.Xml.XmlNode
            ' Invoke blocks the calling thread until the response is read or the proxy's Timeout
            ' elapses. A server fault is thrown as a SoapException rather than returned. The array
            ' order mcpId, objName, scope, startDate, startTime, endTime, recurrance must match
            ' the declared parameters.
            Dim results() As Object = Me.Invoke("UpdateMailCaptureProfile", New Object() {mcpId, objName, scope, startDate, startTime, endTime, recurrance})
            ' results(0) is the operation's return value. CType passes a Nothing result through
            ' unchanged, but a non-XmlNode value would raise InvalidCastException.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateMailCaptureProfileAsync(ByVal mcpId As Long, ByVal objName As String, ByVal scope As Date, ByVal startDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal recurrance As Boolean)
            ' With Nothing as userState, the completion event cannot be matched to this particular
            ' call, and CancelAsync cannot target it; several such calls may be in flight
            ' together.
            Me.UpdateMailCaptureProfileAsync(mcpId, objName, scope, startDate, startTime, endTime, recurrance, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateMailCaptureProfileAsync(ByVal mcpId As Long, ByVal objName As String, ByVal scope As Date, ByVal startDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal recurrance As Boolean, ByVal userState As Object)
            ' Shares the lazy-creation rule of the other Async methods: the field stays Nothing
            ' until the first asynchronous update and is then reused.
            If (Me.UpdateMailCaptureProfileOperationCompleted Is Nothing) Then
                Me.UpdateMailCaptureProfileOperationCompleted = AddressOf Me.OnUpdateMailCaptureProfileOperationCompleted
            End If
            ' mcpId leads this array, unlike the create call, because UpdateMailCaptureProfile
            ' declares it first. Adding a parameter to that method means updating this array and
            ' the synchronous one together.
            Me.InvokeAsync("UpdateMailCaptureProfile", New Object() {mcpId, objName, scope, startDate, startTime, endTime, recurrance}, Me.UpdateMailCaptureProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateMailCaptureProfileOperationCompleted(ByVal arg As Object)
            ' Without a handler for UpdateMailCaptureProfileCompleted, the response is discarded,
            ' including any error, so asynchronous failures go unnoticed unless someone
            ' subscribes.
            If (Not (Me.UpdateMailCaptureProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object takes the full Results array; the returned XmlNode is expected
                ' at index 0, as in the synchronous path.
                RaiseEvent UpdateMailCaptureProfileCompleted(Me, New UpdateMailCaptureProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteMailCaptureProfile", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteMailCaptureProfile(ByVal mcpId As Long) As String
            ' Sends only the profile identifier; the proxy passes any Long, including zero or
            ' negative values, straight to the service.
            Dim results() As Object = Me.Invoke("DeleteMailCaptureProfile", New Object() {mcpId})
            ' The delete outcome comes back as a String whose content is defined by the service;
            ' this method neither parses nor checks it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteMailCaptureProfileAsync(ByVal mcpId As Long)
            ' Forwards with a Nothing userState, so the call cannot be cancelled individually.
            Me.DeleteMailCaptureProfileAsync(mcpId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteMailCaptureProfileAsync(ByVal mcpId As Long, ByVal userState As Object)
            ' A non-Nothing userState must differ from that of every call still pending on this
            ' proxy instance; the base InvokeAsync rejects a duplicate with an ArgumentException.
            If (Me.DeleteMailCaptureProfileOperationCompleted Is Nothing) Then
                Me.DeleteMailCaptureProfileOperationCompleted = AddressOf Me.OnDeleteMailCaptureProfileOperationCompleted
            End If
            Me.InvokeAsync("DeleteMailCaptureProfile", New Object() {mcpId}, Me.DeleteMailCaptureProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteMailCaptureProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteMailCaptureProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied as received, so handlers should check them before
                ' reading any result from the event arguments.
                RaiseEvent DeleteMailCaptureProfileCompleted(Me, New DeleteMailCaptureProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMailCaptureProfileMembers", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMailCaptureProfileMembers(ByVal mcpId As Long) As System.Xml.XmlNode
            ' The member list arrives as a raw XmlNode, and callers must navigate its child
            ' elements themselves; no typed objects are built here.
            Dim results() As Object = Me.Invoke("GetMailCaptureProfileMembers", New Object() {mcpId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMailCaptureProfileMembersAsync(ByVal mcpId As Long)
            Me.GetMailCaptureProfileMembersAsync(mcpId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMailCaptureProfileMembersAsync(ByVal mcpId As Long, ByVal userState As Object)
            ' Same lazy, field-held callback as the other Async operations, kept separate per
            ' operation so each completion raises its own event.
            If (Me.GetMailCaptureProfileMembersOperationCompleted Is Nothing) Then
                Me.GetMailCaptureProfileMembersOperationCompleted = AddressOf Me.OnGetMailCaptureProfileMembersOperationCompleted
            End If
            Me.InvokeAsync("GetMailCaptureProfileMembers", New Object() {mcpId}, Me.GetMailCaptureProfileMembersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMailCaptureProfileMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMailCaptureProfileMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when GetMailCaptureProfileMembersCompleted has a subscriber;
                ' otherwise the decoded member node is dropped.
                RaiseEvent GetMailCaptureProfileMembersCompleted(Me, New GetMailCaptureProfileMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddMemberToMailCaptureProfile", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddMemberToMailCaptureProfile(ByVal mcpId As Long, ByVal suIds As String) As String
            ' suIds goes out as one String exactly as given. The proxy neither splits nor
            ' validates it, so its format is whatever the service expects.
            Dim results() As Object = Me.Invoke("AddMemberToMailCaptureProfile", New Object() {mcpId, suIds})
            ' The String return is handed back without interpretation; success or failure has to
            ' be read from it or from a thrown exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddMemberToMailCaptureProfileAsync(ByVal mcpId As Long, ByVal suIds As String)
            ' Forwards with a Nothing userState, keeping parameter order mcpId, suIds.
            Me.AddMemberToMailCaptureProfileAsync(mcpId, suIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddMemberToMailCaptureProfileAsync(ByVal mcpId As Long, ByVal suIds As String, ByVal userState As Object)
            If (Me.AddMemberToMailCaptureProfileOperationCompleted Is Nothing) Then
                Me.AddMemberToMailCaptureProfileOperationCompleted = AddressOf Me.OnAddMemberToMailCaptureProfileOperationCompleted
            End If
            ' Both values are sent in declaration order; swapping them would fail to convert,
            ' because the first position is typed Long.
            Me.InvokeAsync("AddMemberToMailCaptureProfile", New Object() {mcpId, suIds}, Me.AddMemberToMailCaptureProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddMemberToMailCaptureProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddMemberToMailCaptureProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddMemberToMailCaptureProfileCompleted(Me, New AddMemberToMailCaptureProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveMemberFromMailCaptureProfile", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveMemberFromMailCaptureProfile(ByVal mcpId As Long, ByVal suId As String) As String
            ' Takes a single suId, also as a String, while the add call takes several in one
            ' string; the server interprets both.
            Dim results() As Object = Me.Invoke("RemoveMemberFromMailCaptureProfile", New Object() {mcpId, suId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveMemberFromMailCaptureProfileAsync(ByVal mcpId As Long, ByVal suId As String)
            ' Forwards with a Nothing userState so concurrent removals do not collide on the
            ' duplicate-state check.
            Me.RemoveMemberFromMailCaptureProfileAsync(mcpId, suId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveMemberFromMailCaptureProfileAsync(ByVal mcpId As Long, ByVal suId As String, ByVal userState As Object)
            If (Me.RemoveMemberFromMailCaptureProfileOperationCompleted Is Nothing) Then
                Me.RemoveMemberFromMailCaptureProfileOperationCompleted = AddressOf Me.OnRemoveMemberFromMailCaptureProfileOperationCompleted
            End If
            ' The array order mcpId, suId must match RemoveMemberFromMailCaptureProfile's
            ' parameter list.
            Me.InvokeAsync("RemoveMemberFromMailCaptureProfile", New Object() {mcpId, suId}, Me.RemoveMemberFromMailCaptureProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveMemberFromMailCaptureProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveMemberFromMailCaptureProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry the String result from Results together with any Error
                ' for this removal.
                RaiseEvent RemoveMemberFromMailCaptureProfileCompleted(Me, New RemoveMemberFromMailCaptureProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyMailCaptureProfile", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyMailCaptureProfile() As System.Xml.XmlNode
            ' New Object(-1) {} builds an empty array, because an upper bound of -1 gives zero
            ' elements. That matches the operation's empty parameter list, so the request wrapper
            ' element has no children; the profile returned depends on the identity the service
            ' sees for this proxy.
            Dim results() As Object = Me.Invoke("GetMyMailCaptureProfile", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMyMailCaptureProfileAsync()
            ' Only userState varies between the two overloads, and it is Nothing here.
            Me.GetMyMailCaptureProfileAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMyMailCaptureProfileAsync(ByVal userState As Object)
            If (Me.GetMyMailCaptureProfileOperationCompleted Is Nothing) Then
                Me.GetMyMailCaptureProfileOperationCompleted = AddressOf Me.OnGetMyMailCaptureProfileOperationCompleted
            End If
            ' Uses the same zero-length argument array as the synchronous call; passing Nothing
            ' instead of an empty array is not what Invoke expects for a parameterless method.
            Me.InvokeAsync("GetMyMailCaptureProfile", New Object(-1) {}, Me.GetMyMailCaptureProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyMailCaptureProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMyMailCaptureProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context with the profile node in Results and any failure
                ' in Error.
                RaiseEvent GetMyMailCaptureProfileCompleted(Me, New GetMyMailCaptureProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMySubscriptionList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMySubscriptionList(ByVal offset As Long, ByVal length As Long) As System.Xml.XmlNode
            ' offset and length page the subscription list and are forwarded unchanged. No range
            ' check happens here, so negative or very large values reach the service as sent.
            Dim results() As Object = Me.Invoke("GetMySubscriptionList", New Object() {offset, length})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMySubscriptionListAsync(ByVal offset As Long, ByVal length As Long)
            ' Forwards both paging values with a Nothing userState.
            Me.GetMySubscriptionListAsync(offset, length, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMySubscriptionListAsync(ByVal offset As Long, ByVal length As Long, ByVal userState As Object)
            If (Me.GetMySubscriptionListOperationCompleted Is Nothing) Then
                Me.GetMySubscriptionListOperationCompleted = AddressOf Me.OnGetMySubscriptionListOperationCompleted
            End If
            ' The array order offset, length must mirror GetMySubscriptionList's signature;
            ' swapping them would quietly request a different page, since both are Long.
            Me.InvokeAsync("GetMySubscriptionList", New Object() {offset, length}, Me.GetMySubscriptionListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMySubscriptionListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMySubscriptionListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMySubscriptionListCompleted(Me, New GetMySubscriptionListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MarkSubscriptionListRead", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MarkSubscriptionListRead(ByVal slId As Long) As System.Xml.XmlNode
            ' slId identifies one subscription entry to mark as read; the response is returned as
            ' an XmlNode rather than a status string.
            Dim results() As Object = Me.Invoke("MarkSubscriptionListRead", New Object() {slId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MarkSubscriptionListReadAsync(ByVal slId As Long)
            Me.MarkSubscriptionListReadAsync(slId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MarkSubscriptionListReadAsync(ByVal slId As Long, ByVal userState As Object)
            If (Me.MarkSubscriptionListReadOperationCompleted Is Nothing) Then
                Me.MarkSubscriptionListReadOperationCompleted = AddressOf Me.OnMarkSubscriptionListReadOperationCompleted
            End If
            ' Uses the shared lazily created callback field for this operation only.
            Me.InvokeAsync("MarkSubscriptionListRead", New Object() {slId}, Me.MarkSubscriptionListReadOperationCompleted, userState)
        End Sub
        
        Private Sub OnMarkSubscriptionListReadOperationCompleted(ByVal arg As Object)
            If (Not (Me.MarkSubscriptionListReadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MarkSubscriptionListReadCompleted(Me, New MarkSubscriptionListReadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyCommentList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyCommentList(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' expression and sortField are sent as free text, with no escaping or whitelisting in
            ' the proxy. sortAsc selects the direction, and offset with count selects the page.
            Dim results() As Object = Me.Invoke("GetMyCommentList", New Object() {expression, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMyCommentListAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Forwards all five query values in the same order with a Nothing userState.
            Me.GetMyCommentListAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMyCommentListAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetMyCommentListOperationCompleted Is Nothing) Then
                Me.GetMyCommentListOperationCompleted = AddressOf Me.OnGetMyCommentListOperationCompleted
            End If
            ' The five-element array must keep the order expression, offset, count, sortField,
            ' sortAsc. Swapping expression and sortField would still serialize, because both are
            ' String, but would send a different query.
            Me.InvokeAsync("GetMyCommentList", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetMyCommentListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyCommentListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMyCommentListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyCommentListCompleted(Me, New GetMyCommentListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSupplementOU", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSupplementOU(ByVal uId As Long) As System.Xml.XmlNode
            ' uId selects whose supplement OU entries are fetched; the result is a raw XmlNode.
            Dim results() As Object = Me.Invoke("GetSupplementOU", New Object() {uId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSupplementOUAsync(ByVal uId As Long)
            Me.GetSupplementOUAsync(uId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSupplementOUAsync(ByVal uId As Long, ByVal userState As Object)
            If (Me.GetSupplementOUOperationCompleted Is Nothing) Then
                Me.GetSupplementOUOperationCompleted = AddressOf Me.OnGetSupplementOUOperationCompleted
            End If
            ' Passes a single-element array holding uId.
            Me.InvokeAsync("GetSupplementOU", New Object() {uId}, Me.GetSupplementOUOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSupplementOUOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSupplementOUCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSupplementOUCompleted(Me, New GetSupplementOUCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddSupplementOU", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddSupplementOU(ByVal uId As Long, ByVal oId As Long) As System.Xml.XmlNode
            ' Links entry oId to user uId. The order uId, oId is significant because both are
            ' Long, and reversing them would serialize without error.
            Dim results() As Object = Me.Invoke("AddSupplementOU", New Object() {uId, oId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddSupplementOUAsync(ByVal uId As Long, ByVal oId As Long)
            Me.AddSupplementOUAsync(uId, oId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddSupplementOUAsync(ByVal uId As Long, ByVal oId As Long, ByVal userState As Object)
            If (Me.AddSupplementOUOperationCompleted Is Nothing) Then
                Me.AddSupplementOUOperationCompleted = AddressOf Me.OnAddSupplementOUOperationCompleted
            End If
            Me.InvokeAsync("AddSupplementOU", New Object() {uId, oId}, Me.AddSupplementOUOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddSupplementOUOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddSupplementOUCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddSupplementOUCompleted(Me, New AddSupplementOUCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveSupplementOU", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveSupplementOU(ByVal uId As Long, ByVal oId As Long) As String
            ' Unlike AddSupplementOU, which returns an XmlNode, removal returns a String, so
            ' callers must handle the two result types differently.
            Dim results() As Object = Me.Invoke("RemoveSupplementOU", New Object() {uId, oId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveSupplementOUAsync(ByVal uId As Long, ByVal oId As Long)
            Me.RemoveSupplementOUAsync(uId, oId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveSupplementOUAsync(ByVal uId As Long, ByVal oId As Long, ByVal userState As Object)
            If (Me.RemoveSupplementOUOperationCompleted Is Nothing) Then
                Me.RemoveSupplementOUOperationCompleted = AddressOf Me.OnRemoveSupplementOUOperationCompleted
            End If
            ' The same uId, oId order as the add operation applies here.
            Me.InvokeAsync("RemoveSupplementOU", New Object() {uId, oId}, Me.RemoveSupplementOUOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveSupplementOUOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveSupplementOUCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveSupplementOUCompleted(Me, New RemoveSupplementOUCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddMyFavorite", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddMyFavorite(ByVal sId As Long) As String
            ' sId is the identifier to add to the caller's favorites; the String result is passed
            ' back uninterpreted.
            Dim results() As Object = Me.Invoke("AddMyFavorite", New Object() {sId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddMyFavoriteAsync(ByVal sId As Long)
            Me.AddMyFavoriteAsync(sId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddMyFavoriteAsync(ByVal sId As Long, ByVal userState As Object)
            If (Me.AddMyFavoriteOperationCompleted Is Nothing) Then
                Me.AddMyFavoriteOperationCompleted = AddressOf Me.OnAddMyFavoriteOperationCompleted
            End If
            ' One-element argument array; the callback field is reused after the first call.
            Me.InvokeAsync("AddMyFavorite", New Object() {sId}, Me.AddMyFavoriteOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddMyFavoriteOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddMyFavoriteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddMyFavoriteCompleted(Me, New AddMyFavoriteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveMyFavorite", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveMyFavorite(ByVal sId As Long) As String
            ' Mirrors AddMyFavorite with the same sId parameter and a String result.
            Dim results() As Object = Me.Invoke("RemoveMyFavorite", New Object() {sId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveMyFavoriteAsync(ByVal sId As Long)
            Me.RemoveMyFavoriteAsync(sId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveMyFavoriteAsync(ByVal sId As Long, ByVal userState As Object)
            If (Me.RemoveMyFavoriteOperationCompleted Is Nothing) Then
                Me.RemoveMyFavoriteOperationCompleted = AddressOf Me.OnRemoveMyFavoriteOperationCompleted
            End If
            ' Starts the removal without blocking; the outcome arrives only through
            ' RemoveMyFavoriteCompleted.
            Me.InvokeAsync("RemoveMyFavorite", New Object() {sId}, Me.RemoveMyFavoriteOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveMyFavoriteOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveMyFavoriteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveMyFavoriteCompleted(Me, New RemoveMyFavoriteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyFavoriteList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyFavoriteList(ByVal offset As Long, ByVal length As Long) As System.Xml.XmlNode
            ' Same Long offset and length paging as GetMySubscriptionList, with no range checks in
            ' the proxy.
            Dim results() As Object = Me.Invoke("GetMyFavoriteList", New Object() {offset, length})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMyFavoriteListAsync(ByVal offset As Long, ByVal length As Long)
            Me.GetMyFavoriteListAsync(offset, length, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMyFavoriteListAsync(ByVal offset As Long, ByVal length As Long, ByVal userState As Object)
            If (Me.GetMyFavoriteListOperationCompleted Is Nothing) Then
                Me.GetMyFavoriteListOperationCompleted = AddressOf Me.OnGetMyFavoriteListOperationCompleted
            End If
            ' The array order offset, length follows the declared parameters.
            Me.InvokeAsync("GetMyFavoriteList", New Object() {offset, length}, Me.GetMyFavoriteListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyFavoriteListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMyFavoriteListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyFavoriteListCompleted(Me, New GetMyFavoriteListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyFavoriteListScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyFavoriteListScript(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Here offset and length are Integer rather than Long, so they serialize as 32-bit
            ' values. A Long taken from GetMyFavoriteList paging above 2147483647 cannot be
            ' passed, and under Option Strict Off an implicit conversion of such a value throws
            ' OverflowException at run time. The other three values follow the GetMyCommentList
            ' pattern.
            Dim results() As Object = Me.Invoke("GetMyFavoriteListScript", New Object() {expression, offset, length, sortField, sortAsc})
            ' The first response value is cast to XmlNode; a Nothing result passes through as
            ' Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
