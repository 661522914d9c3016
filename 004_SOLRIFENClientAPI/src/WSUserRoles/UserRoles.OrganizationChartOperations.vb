' Exposes organization-chart, user-role and mail-capture-profile operations of a SOAP web service
' as methods on the UserRoles client proxy, using the event-based pattern of
' SoapHttpClientProtocol. Most operations come as a set of four members. A blocking function sends
' its arguments through Invoke and casts the first reply element to XmlNode or String. A short
' Async overload forwards Nothing as userState to a full overload, which caches a completion
' callback in a per-operation field and starts InvokeAsync. A private handler then turns the base
' class's InvokeCompletedEventArgs into a typed Completed event. The name string given to Invoke
' and InvokeAsync must match the class method that carries the SoapDocumentMethodAttribute,
' because the base class looks up the SOAP metadata by that name.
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
        Public Overloads Sub DeleteOrganizationChartAsync(ByVal ocId As Long, ByVal userState As Object)
            ' The callback delegate is created on first use and cached in the field, so later
            ' calls reuse the same delegate instead of converting the handler each time.
            If (Me.DeleteOrganizationChartOperationCompleted Is Nothing) Then
                ' AddressOf converts the private handler into the field's delegate type, and that
                ' is the delegate InvokeAsync calls back once the reply or failure is in.
                Me.DeleteOrganizationChartOperationCompleted = AddressOf Me.OnDeleteOrganizationChartOperationCompleted
            End If
            ' The name selects the SOAP metadata of the class method called
            ' DeleteOrganizationChart. The one-element array must match that method's parameters
            ' in count, order and type, because the base class maps it by position onto the
            ' wrapped request element. userState is handed to the base class, which uses it to
            ' tell concurrent calls apart, for example in CancelAsync.
            Me.InvokeAsync("DeleteOrganizationChart", New Object() {ocId}, Me.DeleteOrganizationChartOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call ends, whether it succeeded, failed or was cancelled. arg
        ''' is the InvokeCompletedEventArgs built by the base class, posted through the
        ''' synchronization context captured when the call started, so UI subscribers run on their
        ''' own thread.
        ''' </summary>
        Private Sub OnDeleteOrganizationChartOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field, so no event-args object is built when nobody
            ' has subscribed. RaiseEvent alone would already do nothing in that case; the test
            ' only saves the allocation.
            If (Not (Me.DeleteOrganizationChartCompletedEvent) Is Nothing) Then
                ' The cast cannot fail for callbacks that come from InvokeAsync, since the base
                ' class always passes this type to the completion delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values are passed on as received. A SOAP fault or transport failure
                ' arrives in Error rather than being thrown, so subscribers must check Error and
                ' Cancelled before reading any result.
                RaiseEvent DeleteOrganizationChartCompleted(Me, New DeleteOrganizationChartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetOrganizationChartById", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganizationChartById(ByVal ocId As Long) As System.Xml.XmlNode
            ' Blocks until the reply arrives and catches nothing. A SOAP fault surfaces here as a
            ' SoapException and a transport failure as a WebException. For example,
            ' GetOrganizationChartById(42) boxes the Long and sends the array {42L}.
            Dim results() As Object = Me.Invoke("GetOrganizationChartById", New Object() {ocId})
            ' With the literal, wrapped binding the reply carries a single return value at index
            ' 0. CType lets a Nothing result through as Nothing and throws InvalidCastException if
            ' the deserialized value is not an XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationChartByIdAsync(ByVal ocId As Long)
            ' Passing Nothing as userState means this call cannot be singled out later, and
            ' several such calls can run at once whose Completed events cannot be told apart by
            ' UserState.
            Me.GetOrganizationChartByIdAsync(ocId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationChartByIdAsync(ByVal ocId As Long, ByVal userState As Object)
            ' Same lazy caching as the other async overloads. The field is set once per proxy
            ' instance and is never reset here.
            If (Me.GetOrganizationChartByIdOperationCompleted Is Nothing) Then
                Me.GetOrganizationChartByIdOperationCompleted = AddressOf Me.OnGetOrganizationChartByIdOperationCompleted
            End If
            ' Reuses the metadata of the blocking GetOrganizationChartById function above.
            ' Renaming that function without changing this string would break the lookup for both
            ' the blocking and the async path.
            Me.InvokeAsync("GetOrganizationChartById", New Object() {ocId}, Me.GetOrganizationChartByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetOrganizationChartById. It wraps the base-class result in the
        ''' typed args that subscribers of GetOrganizationChartByIdCompleted receive.
        ''' </summary>
        Private Sub OnGetOrganizationChartByIdOperationCompleted(ByVal arg As Object)
            ' Skips building the args object when no handler is attached.
            If (Not (Me.GetOrganizationChartByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed over uncast. Turning it into an XmlNode is left
                ' to the typed event-args class, not done here.
                RaiseEvent GetOrganizationChartByIdCompleted(Me, New GetOrganizationChartByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetOrganizationChartLevelById", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganizationChartLevelById(ByVal ocId As Long) As System.Xml.XmlNode
            ' Same round trip as GetOrganizationChartById, but under the operation name and SOAP
            ' action given in the attribute above. The single Long ocId is sent unchanged, with no
            ' client-side check.
            Dim results() As Object = Me.Invoke("GetOrganizationChartLevelById", New Object() {ocId})
            ' Index 0 holds the only return value; a reply that does not deserialize to an XmlNode
            ' fails this cast.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationChartLevelByIdAsync(ByVal ocId As Long)
            ' Forwards with a Nothing userState, like the other short overloads.
            Me.GetOrganizationChartLevelByIdAsync(ocId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationChartLevelByIdAsync(ByVal ocId As Long, ByVal userState As Object)
            ' Caches the level-lookup completion callback on first use.
            If (Me.GetOrganizationChartLevelByIdOperationCompleted Is Nothing) Then
                Me.GetOrganizationChartLevelByIdOperationCompleted = AddressOf Me.OnGetOrganizationChartLevelByIdOperationCompleted
            End If
            ' The array must stay identical in shape to the one in GetOrganizationChartLevelById,
            ' because both are mapped onto the same method metadata.
            Me.InvokeAsync("GetOrganizationChartLevelById", New Object() {ocId}, Me.GetOrganizationChartLevelByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetOrganizationChartLevelById, following the same pattern as the
        ''' other handlers.
        ''' </summary>
        Private Sub OnGetOrganizationChartLevelByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrganizationChartLevelByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged, so a failed lookup
                ' reaches subscribers as a populated Error.
                RaiseEvent GetOrganizationChartLevelByIdCompleted(Me, New GetOrganizationChartLevelByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/AddOrganizationChartRelation", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddOrganizationChartRelation(ByVal ocId As Long, ByVal parentId As Long, ByVal suIds As String, ByVal levelId As Long) As System.Xml.XmlNode
            ' Four arguments travel in declaration order. For example,
            ' AddOrganizationChartRelation(5, 2, suIds, 3) sends {5L, 2L, suIds, 3L}. Swapping two
            ' of the Long values would still compile but would put each value into the wrong
            ' request element.
            Dim results() As Object = Me.Invoke("AddOrganizationChartRelation", New Object() {ocId, parentId, suIds, levelId})
            ' The service reply is taken from the first and only result slot and returned as an
            ' XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddOrganizationChartRelationAsync(ByVal ocId As Long, ByVal parentId As Long, ByVal suIds As String, ByVal levelId As Long)
            ' Keeps the four arguments in the same order as the blocking function and adds a
            ' Nothing userState.
            Me.AddOrganizationChartRelationAsync(ocId, parentId, suIds, levelId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddOrganizationChartRelationAsync(ByVal ocId As Long, ByVal parentId As Long, ByVal suIds As String, ByVal levelId As Long, ByVal userState As Object)
            ' Caches the completion callback for AddOrganizationChartRelation on first use.
            If (Me.AddOrganizationChartRelationOperationCompleted Is Nothing) Then
                Me.AddOrganizationChartRelationOperationCompleted = AddressOf Me.OnAddOrganizationChartRelationOperationCompleted
            End If
            ' The array here must list the same four values in the same order as the blocking
            ' call, or the async path sends a differently shaped request.
            Me.InvokeAsync("AddOrganizationChartRelation", New Object() {ocId, parentId, suIds, levelId}, Me.AddOrganizationChartRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for AddOrganizationChartRelation, following the same pattern as the
        ''' other handlers.
        ''' </summary>
        Private Sub OnAddOrganizationChartRelationOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddOrganizationChartRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the reply only through these typed args; this method returns
                ' nothing to the caller of the Async overload.
                RaiseEvent AddOrganizationChartRelationCompleted(Me, New AddOrganizationChartRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/ReplaceOrganizationChartRelation", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceOrganizationChartRelation(ByVal ocId As Long, ByVal ocuId As Long, ByVal suId As String) As System.Xml.XmlNode
            ' suId is a String while ocId and ocuId are Long, so it is serialized as text and
            ' passed through exactly as given, with no parsing here.
            Dim results() As Object = Me.Invoke("ReplaceOrganizationChartRelation", New Object() {ocId, ocuId, suId})
            ' Casts the single return value to XmlNode; Nothing passes through as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceOrganizationChartRelationAsync(ByVal ocId As Long, ByVal ocuId As Long, ByVal suId As String)
            ' Forwards the three arguments unchanged and adds a Nothing userState.
            Me.ReplaceOrganizationChartRelationAsync(ocId, ocuId, suId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReplaceOrganizationChartRelationAsync(ByVal ocId As Long, ByVal ocuId As Long, ByVal suId As String, ByVal userState As Object)
            ' Caches the completion callback for ReplaceOrganizationChartRelation on first use.
            If (Me.ReplaceOrganizationChartRelationOperationCompleted Is Nothing) Then
                Me.ReplaceOrganizationChartRelationOperationCompleted = AddressOf Me.OnReplaceOrganizationChartRelationOperationCompleted
            End If
            ' Shares the metadata of the blocking ReplaceOrganizationChartRelation, so the
            ' parameter order ocId, ocuId, suId must be kept here.
            Me.InvokeAsync("ReplaceOrganizationChartRelation", New Object() {ocId, ocuId, suId}, Me.ReplaceOrganizationChartRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ReplaceOrganizationChartRelation, following the same pattern as the
        ''' other handlers.
        ''' </summary>
        Private Sub OnReplaceOrganizationChartRelationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReplaceOrganizationChartRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The base-class outcome is passed on unchanged to the typed event.
                RaiseEvent ReplaceOrganizationChartRelationCompleted(Me, New ReplaceOrganizationChartRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/ReplaceUserRole", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceUserRole(ByVal uId As Long, ByVal targetId As Long) As String
            ' Unlike the chart lookups, this operation returns a String. uId and targetId are both
            ' Long, so swapping them at a call site would compile silently.
            Dim results() As Object = Me.Invoke("ReplaceUserRole", New Object() {uId, targetId})
            ' The first result is cast to String, so the caller gets whatever text the service
            ' returned, or Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceUserRoleAsync(ByVal uId As Long, ByVal targetId As Long)
            ' Forwards with a Nothing userState.
            Me.ReplaceUserRoleAsync(uId, targetId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReplaceUserRoleAsync(ByVal uId As Long, ByVal targetId As Long, ByVal userState As Object)
            ' Caches the completion callback for ReplaceUserRole on first use.
            If (Me.ReplaceUserRoleOperationCompleted Is Nothing) Then
                Me.ReplaceUserRoleOperationCompleted = AddressOf Me.OnReplaceUserRoleOperationCompleted
            End If
            ' Uses the ReplaceUserRole metadata and the same two-element array as the blocking
            ' call.
            Me.InvokeAsync("ReplaceUserRole", New Object() {uId, targetId}, Me.ReplaceUserRoleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ReplaceUserRole, following the same pattern as the other handlers.
        ''' </summary>
        Private Sub OnReplaceUserRoleOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReplaceUserRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds the raw object array here; the String cast in the blocking
                ' function is not applied on this path.
                RaiseEvent ReplaceUserRoleCompleted(Me, New ReplaceUserRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/RemoveOrganizationChartRelation", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveOrganizationChartRelation(ByVal ocId As Long, ByVal id As Long) As String
            ' Sends the chart id and the relation id as two Longs, for example {7L, 12L}, and
            ' blocks until the reply arrives.
            Dim results() As Object = Me.Invoke("RemoveOrganizationChartRelation", New Object() {ocId, id})
            ' The service's answer comes back as text in the first slot.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long)
            ' Forwards with a Nothing userState.
            Me.RemoveOrganizationChartRelationAsync(ocId, id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long, ByVal userState As Object)
            ' Caches the completion callback for RemoveOrganizationChartRelation on first use.
            If (Me.RemoveOrganizationChartRelationOperationCompleted Is Nothing) Then
                Me.RemoveOrganizationChartRelationOperationCompleted = AddressOf Me.OnRemoveOrganizationChartRelationOperationCompleted
            End If
            ' Must list ocId and id in the same order as the blocking
            ' RemoveOrganizationChartRelation, whose metadata this call shares.
            Me.InvokeAsync("RemoveOrganizationChartRelation", New Object() {ocId, id}, Me.RemoveOrganizationChartRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for RemoveOrganizationChartRelation, following the same pattern as the
        ''' other handlers.
        ''' </summary>
        Private Sub OnRemoveOrganizationChartRelationOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveOrganizationChartRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the outcome; exceptions from the call appear only in Error.
                RaiseEvent RemoveOrganizationChartRelationCompleted(Me, New RemoveOrganizationChartRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetUsersOfOrganizationChartRelation", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersOfOrganizationChartRelation(ByVal ocId As Long, ByVal id As Long) As System.Xml.XmlNode
            ' Same two-argument shape as RemoveOrganizationChartRelation, but the reply is an XML
            ' node rather than text.
            Dim results() As Object = Me.Invoke("GetUsersOfOrganizationChartRelation", New Object() {ocId, id})
            ' Casts the single return value to XmlNode; Nothing passes through as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUsersOfOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long)
            ' Forwards with a Nothing userState.
            Me.GetUsersOfOrganizationChartRelationAsync(ocId, id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUsersOfOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long, ByVal userState As Object)
            ' Caches the completion callback for GetUsersOfOrganizationChartRelation on first use.
            If (Me.GetUsersOfOrganizationChartRelationOperationCompleted Is Nothing) Then
                Me.GetUsersOfOrganizationChartRelationOperationCompleted = AddressOf Me.OnGetUsersOfOrganizationChartRelationOperationCompleted
            End If
            ' Shares the GetUsersOfOrganizationChartRelation metadata, with ocId first and id
            ' second as in the blocking call.
            Me.InvokeAsync("GetUsersOfOrganizationChartRelation", New Object() {ocId, id}, Me.GetUsersOfOrganizationChartRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetUsersOfOrganizationChartRelation, following the same pattern as
        ''' the other handlers.
        ''' </summary>
        Private Sub OnGetUsersOfOrganizationChartRelationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUsersOfOrganizationChartRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome to GetUsersOfOrganizationChartRelationCompleted subscribers.
                RaiseEvent GetUsersOfOrganizationChartRelationCompleted(Me, New GetUsersOfOrganizationChartRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/AddUsersToOrganizationChartRelation", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddUsersToOrganizationChartRelation(ByVal ocId As Long, ByVal id As Long, ByVal uIds As String) As String
            ' uIds is a single String that this code does not split or validate; it is sent as one
            ' request element after the two Long ids.
            Dim results() As Object = Me.Invoke("AddUsersToOrganizationChartRelation", New Object() {ocId, id, uIds})
            ' The service's textual reply is returned from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddUsersToOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long, ByVal uIds As String)
            ' Forwards with a Nothing userState.
            Me.AddUsersToOrganizationChartRelationAsync(ocId, id, uIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddUsersToOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long, ByVal uIds As String, ByVal userState As Object)
            ' Caches the completion callback for AddUsersToOrganizationChartRelation on first use.
            If (Me.AddUsersToOrganizationChartRelationOperationCompleted Is Nothing) Then
                Me.AddUsersToOrganizationChartRelationOperationCompleted = AddressOf Me.OnAddUsersToOrganizationChartRelationOperationCompleted
            End If
            ' The array order ocId, id, uIds must match the blocking function above.
            Me.InvokeAsync("AddUsersToOrganizationChartRelation", New Object() {ocId, id, uIds}, Me.AddUsersToOrganizationChartRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for AddUsersToOrganizationChartRelation, following the same pattern as
        ''' the other handlers.
        ''' </summary>
        Private Sub OnAddUsersToOrganizationChartRelationOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddUsersToOrganizationChartRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the base-class result unchanged.
                RaiseEvent AddUsersToOrganizationChartRelationCompleted(Me, New AddUsersToOrganizationChartRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/RemoveUserFromOrganizationChartRelation", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveUserFromOrganizationChartRelation(ByVal ocId As Long, ByVal id As Long, ByVal uId As Long) As String
            ' All three arguments are Long, for example {7L, 12L, 99L}, so only their position
            ' tells the service which value is the user id.
            Dim results() As Object = Me.Invoke("RemoveUserFromOrganizationChartRelation", New Object() {ocId, id, uId})
            ' Returns the text the service sent back, or Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveUserFromOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long, ByVal uId As Long)
            ' Forwards with a Nothing userState.
            Me.RemoveUserFromOrganizationChartRelationAsync(ocId, id, uId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveUserFromOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long, ByVal uId As Long, ByVal userState As Object)
            ' Caches the completion callback for RemoveUserFromOrganizationChartRelation on first
            ' use.
            If (Me.RemoveUserFromOrganizationChartRelationOperationCompleted Is Nothing) Then
                Me.RemoveUserFromOrganizationChartRelationOperationCompleted = AddressOf Me.OnRemoveUserFromOrganizationChartRelationOperationCompleted
            End If
            ' Same three-element array and operation name as the blocking call, so the async
            ' request has the same shape.
            Me.InvokeAsync("RemoveUserFromOrganizationChartRelation", New Object() {ocId, id, uId}, Me.RemoveUserFromOrganizationChartRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for RemoveUserFromOrganizationChartRelation, following the same pattern
        ''' as the other handlers.
        ''' </summary>
        Private Sub OnRemoveUserFromOrganizationChartRelationOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveUserFromOrganizationChartRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Outcome is forwarded as-is to RemoveUserFromOrganizationChartRelationCompleted.
                RaiseEvent RemoveUserFromOrganizationChartRelationCompleted(Me, New RemoveUserFromOrganizationChartRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/AddOrganizationChartLevel", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddOrganizationChartLevel(ByVal ocId As Long, ByVal rflId As Long) As System.Xml.XmlNode
            ' Sends ocId and rflId, in that order, as two Long request elements.
            Dim results() As Object = Me.Invoke("AddOrganizationChartLevel", New Object() {ocId, rflId})
            ' The reply node is returned from the single result slot.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddOrganizationChartLevelAsync(ByVal ocId As Long, ByVal rflId As Long)
            ' Forwards with a Nothing userState.
            Me.AddOrganizationChartLevelAsync(ocId, rflId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddOrganizationChartLevelAsync(ByVal ocId As Long, ByVal rflId As Long, ByVal userState As Object)
            ' Caches the completion callback for AddOrganizationChartLevel on first use.
            If (Me.AddOrganizationChartLevelOperationCompleted Is Nothing) Then
                Me.AddOrganizationChartLevelOperationCompleted = AddressOf Me.OnAddOrganizationChartLevelOperationCompleted
            End If
            ' Mirrors the blocking AddOrganizationChartLevel array exactly.
            Me.InvokeAsync("AddOrganizationChartLevel", New Object() {ocId, rflId}, Me.AddOrganizationChartLevelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for AddOrganizationChartLevel, following the same pattern as the other
        ''' handlers.
        ''' </summary>
        Private Sub OnAddOrganizationChartLevelOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddOrganizationChartLevelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Outcome is passed unchanged to the typed event.
                RaiseEvent AddOrganizationChartLevelCompleted(Me, New AddOrganizationChartLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/UpdateOrganizationChartLevel", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrganizationChartLevel(ByVal ocId As Long, ByVal id As Long, ByVal rflId As Long) As System.Xml.XmlNode
            ' Three Longs, ocId, id and rflId, are sent positionally, for example {1L, 4L, 8L}.
            Dim results() As Object = Me.Invoke("UpdateOrganizationChartLevel", New Object() {ocId, id, rflId})
            ' Casts the single return value to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateOrganizationChartLevelAsync(ByVal ocId As Long, ByVal id As Long, ByVal rflId As Long)
            ' Forwards with a Nothing userState.
            Me.UpdateOrganizationChartLevelAsync(ocId, id, rflId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateOrganizationChartLevelAsync(ByVal ocId As Long, ByVal id As Long, ByVal rflId As Long, ByVal userState As Object)
            ' Caches the completion callback for UpdateOrganizationChartLevel on first use.
            If (Me.UpdateOrganizationChartLevelOperationCompleted Is Nothing) Then
                Me.UpdateOrganizationChartLevelOperationCompleted = AddressOf Me.OnUpdateOrganizationChartLevelOperationCompleted
            End If
            ' Must keep the order ocId, id, rflId shared with the blocking function's metadata.
            Me.InvokeAsync("UpdateOrganizationChartLevel", New Object() {ocId, id, rflId}, Me.UpdateOrganizationChartLevelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for UpdateOrganizationChartLevel, following the same pattern as the
        ''' other handlers.
        ''' </summary>
        Private Sub OnUpdateOrganizationChartLevelOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrganizationChartLevelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base-class result to UpdateOrganizationChartLevelCompleted
                ' subscribers.
                RaiseEvent UpdateOrganizationChartLevelCompleted(Me, New UpdateOrganizationChartLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/RemoveOrganizationChartLevel", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveOrganizationChartLevel(ByVal ocId As Long, ByVal id As Long) As String
            ' Same two-Long shape as the other remove operations; the reply is text.
            Dim results() As Object = Me.Invoke("RemoveOrganizationChartLevel", New Object() {ocId, id})
            ' Returns slot 0 cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveOrganizationChartLevelAsync(ByVal ocId As Long, ByVal id As Long)
            ' Forwards with a Nothing userState.
            Me.RemoveOrganizationChartLevelAsync(ocId, id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveOrganizationChartLevelAsync(ByVal ocId As Long, ByVal id As Long, ByVal userState As Object)
            ' Caches the completion callback for RemoveOrganizationChartLevel on first use.
            If (Me.RemoveOrganizationChartLevelOperationCompleted Is Nothing) Then
                Me.RemoveOrganizationChartLevelOperationCompleted = AddressOf Me.OnRemoveOrganizationChartLevelOperationCompleted
            End If
            ' Shares the RemoveOrganizationChartLevel metadata and array layout.
            Me.InvokeAsync("RemoveOrganizationChartLevel", New Object() {ocId, id}, Me.RemoveOrganizationChartLevelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for RemoveOrganizationChartLevel, following the same pattern as the
        ''' other handlers.
        ''' </summary>
        Private Sub OnRemoveOrganizationChartLevelOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveOrganizationChartLevelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Outcome reaches subscribers unchanged, with Error set on failure.
                RaiseEvent RemoveOrganizationChartLevelCompleted(Me, New RemoveOrganizationChartLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/MoveOrganizationChartRelation", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MoveOrganizationChartRelation(ByVal ocId As Long, ByVal id As Long, ByVal newParentId As Long) As String
            ' Sends ocId, id and newParentId as three Longs; nothing on the client stops
            ' newParentId from equalling id.
            Dim results() As Object = Me.Invoke("MoveOrganizationChartRelation", New Object() {ocId, id, newParentId})
            ' The service's textual answer is returned from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MoveOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long, ByVal newParentId As Long)
            ' Forwards with a Nothing userState.
            Me.MoveOrganizationChartRelationAsync(ocId, id, newParentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MoveOrganizationChartRelationAsync(ByVal ocId As Long, ByVal id As Long, ByVal newParentId As Long, ByVal userState As Object)
            ' Caches the completion callback for MoveOrganizationChartRelation on first use.
            If (Me.MoveOrganizationChartRelationOperationCompleted Is Nothing) Then
                Me.MoveOrganizationChartRelationOperationCompleted = AddressOf Me.OnMoveOrganizationChartRelationOperationCompleted
            End If
            ' Same array order as the blocking MoveOrganizationChartRelation.
            Me.InvokeAsync("MoveOrganizationChartRelation", New Object() {ocId, id, newParentId}, Me.MoveOrganizationChartRelationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for MoveOrganizationChartRelation, following the same pattern as the
        ''' other handlers.
        ''' </summary>
        Private Sub OnMoveOrganizationChartRelationOperationCompleted(ByVal arg As Object)
            If (Not (Me.MoveOrganizationChartRelationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the result through to MoveOrganizationChartRelationCompleted.
                RaiseEvent MoveOrganizationChartRelationCompleted(Me, New MoveOrganizationChartRelationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetMailCaptureProfile", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMailCaptureProfile(ByVal offset As Long, ByVal length As Long) As System.Xml.XmlNode
            ' offset and length are sent exactly as given, for example {20L, 10L}. Zero or
            ' negative values are not checked here and go to the service unchanged.
            Dim results() As Object = Me.Invoke("GetMailCaptureProfile", New Object() {offset, length})
            ' The reply node is taken from the single result slot.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMailCaptureProfileAsync(ByVal offset As Long, ByVal length As Long)
            ' Forwards both paging values with a Nothing userState.
            Me.GetMailCaptureProfileAsync(offset, length, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMailCaptureProfileAsync(ByVal offset As Long, ByVal length As Long, ByVal userState As Object)
            ' Caches the completion callback for GetMailCaptureProfile on first use.
            If (Me.GetMailCaptureProfileOperationCompleted Is Nothing) Then
                Me.GetMailCaptureProfileOperationCompleted = AddressOf Me.OnGetMailCaptureProfileOperationCompleted
            End If
            ' Must list offset before length, matching the blocking function's metadata.
            Me.InvokeAsync("GetMailCaptureProfile", New Object() {offset, length}, Me.GetMailCaptureProfileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetMailCaptureProfile, following the same pattern as the other
        ''' handlers.
        ''' </summary>
        Private Sub OnGetMailCaptureProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMailCaptureProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Outcome is forwarded unchanged to GetMailCaptureProfileCompleted.
                RaiseEvent GetMailCaptureProfileCompleted(Me, New GetMailCaptureProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/CreateMailCaptureProfile", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateMailCaptureProfile(ByVal objName As String, ByVal scope As Date, ByVal startDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal recurrance As Boolean) As System.Xml.XmlNode
            ' Six values are sent in declaration order. scope and startDate are Date values
            ' serialized by XmlSerializer, while startTime and endTime are plain Strings whose
            ' format is not checked here. recurrance is sent as a Boolean.
            Dim results() As Object = Me.Invoke("CreateMailCaptureProfile", New Object() {objName, scope, startDate, startTime, endTime, recurrance})
            ' Casts the single return value to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateMailCaptureProfileAsync(ByVal objName As String, ByVal scope As Date, ByVal startDate As Date, ByVal startTime As String, ByVal endTime As String, ByVal recurrance As Boolean)
            ' Forwards all six arguments unchanged with a Nothing userState, so this call cannot
            ' later be singled out by its state object.
            Me.CreateMailCaptureProfileAsync(objName, scope, startDate, startTime, endTime, recurrance, Nothing)
        End Sub
        
    End Class
    
End Namespace
