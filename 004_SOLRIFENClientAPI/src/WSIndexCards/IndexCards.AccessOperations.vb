' Part of a SOAP client proxy, the IndexCards class built on SoapHttpClientProtocol, that covers
' remote operations for reordering index fields, granting and revoking role access on index
' fields, lookups and lookup items, and listing or finding lookups. Each operation is exposed
' three ways: a blocking function that calls Invoke and casts the first reply value, a pair of
' Async overloads where the shorter one forwards a Nothing userState, and a private completion
' handler. The longer Async overload lazily caches a callback delegate per operation and passes it
' to InvokeAsync. When the call finishes, the base class calls that delegate, and the handler
' wraps the outcome in an operation-specific EventArgs and raises the matching Completed event.
' Handlers therefore have to be attached to an event before the asynchronous call finishes if they
' are to see its result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSIndexCards
    
    Partial Public Class IndexCards
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The base class calls this with an InvokeCompletedEventArgs boxed as Object, because
        ''' SendOrPostCallback only takes Object. The cast below relies on every callback routed
        ''' here having that shape.
        ''' </summary>
        Private Sub OnMoveIndexfieldOperationCompleted(ByVal arg As Object)
            ' The hidden event backing field stays Nothing until a handler is attached, so the
            ' cast and the EventArgs allocation are skipped when no one listens.
            If (Not (Me.MoveIndexfieldCompletedEvent) Is Nothing) Then
                ' Option Strict Off lets this conversion compile from Object. An argument of any
                ' other type would throw InvalidCastException here at run time.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged.
                ' Subscribers should trust the reply in Results only when Error is Nothing and
                ' Cancelled is False.
                RaiseEvent MoveIndexfieldCompleted(Me, New MoveIndexfieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MoveIndexFieldUp", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MoveIndexFieldUp(ByVal icId As Long, ByVal fiId As Long) As String
            ' Invoke blocks until the reply arrives. It looks up the SOAP action and namespaces
            ' from the attribute on the method whose name matches this string, so the string has
            ' to stay equal to the method name. Arguments are serialized in array order, so icId
            ' then fiId must match the signature. A server fault surfaces as SoapException and a
            ' transport failure as WebException.
            Dim results() As Object = Me.Invoke("MoveIndexFieldUp", New Object() {icId, fiId})
            ' Element 0 of results holds the operation's return value, and any out parameters
            ' would follow it. If the reply lacks the result element, the cast gives Nothing
            ' rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MoveIndexFieldUpAsync(ByVal icId As Long, ByVal fiId As Long)
            ' Forwards a Nothing userState. Calls started this way cannot be told apart from one
            ' another in a Completed handler.
            Me.MoveIndexFieldUpAsync(icId, fiId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MoveIndexFieldUpAsync(ByVal icId As Long, ByVal fiId As Long, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and cached in a
            ' field of this instance. Every later call for this operation reuses it instead of
            ' allocating a new delegate.
            If (Me.MoveIndexFieldUpOperationCompleted Is Nothing) Then
                Me.MoveIndexFieldUpOperationCompleted = AddressOf Me.OnMoveIndexFieldUpOperationCompleted
            End If
            ' InvokeAsync returns at once and sends the request in the background. It later calls
            ' the cached callback through the synchronization context captured here, so in a
            ' Windows Forms or WPF caller the Completed event fires on the UI thread. userState
            ' comes back unchanged in the event args.
            Me.InvokeAsync("MoveIndexFieldUp", New Object() {icId, fiId}, Me.MoveIndexFieldUpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Feeds MoveIndexFieldUpCompleted. The string the server returned travels inside Results
        ''' for the typed args class to expose.
        ''' </summary>
        Private Sub OnMoveIndexFieldUpOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the finished call is dropped silently, including any
            ' error it carried.
            If (Not (Me.MoveIndexFieldUpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args are constructed fresh for each completion, so handlers may keep
                ' them without being affected by later calls.
                RaiseEvent MoveIndexFieldUpCompleted(Me, New MoveIndexFieldUpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MoveIndexFieldDown", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MoveIndexFieldDown(ByVal icId As Long, ByVal fiId As Long) As String
            ' Sends the same two identifiers as MoveIndexFieldUp in the same order, and only the
            ' operation name differs. Exchanging the two name strings would therefore reverse the
            ' direction of every move without any compile error.
            Dim results() As Object = Me.Invoke("MoveIndexFieldDown", New Object() {icId, fiId})
            ' The string reply is returned as is, and no check is made on its content here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MoveIndexFieldDownAsync(ByVal icId As Long, ByVal fiId As Long)
            ' Forwards Nothing as userState to the four-argument overload.
            Me.MoveIndexFieldDownAsync(icId, fiId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MoveIndexFieldDownAsync(ByVal icId As Long, ByVal fiId As Long, ByVal userState As Object)
            ' The delegate cached here belongs to MoveIndexFieldDown alone, so completions of up
            ' and down moves never cross between events.
            If (Me.MoveIndexFieldDownOperationCompleted Is Nothing) Then
                Me.MoveIndexFieldDownOperationCompleted = AddressOf Me.OnMoveIndexFieldDownOperationCompleted
            End If
            ' The operation name, argument array and cached callback all have to refer to
            ' MoveIndexFieldDown. A mismatch would send one request but raise another operation's
            ' event.
            Me.InvokeAsync("MoveIndexFieldDown", New Object() {icId, fiId}, Me.MoveIndexFieldDownOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion into MoveIndexFieldDownCompletedEventArgs and raises
        ''' MoveIndexFieldDownCompleted.
        ''' </summary>
        Private Sub OnMoveIndexFieldDownOperationCompleted(ByVal arg As Object)
            If (Not (Me.MoveIndexFieldDownCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MoveIndexFieldDownCompleted(Me, New MoveIndexFieldDownCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetIndexFieldAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexFieldAccess(ByVal fiId As Long) As System.Xml.XmlNode
            ' Sends a single identifier, so the argument array has exactly one element to match
            ' the one-parameter signature.
            Dim results() As Object = Me.Invoke("GetIndexFieldAccess", New Object() {fiId})
            ' The reply is returned as an XmlNode, not as a typed object. Callers have to read the
            ' element structure the server sends themselves.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIndexFieldAccessAsync(ByVal fiId As Long)
            ' Starts the fetch without a caller token.
            Me.GetIndexFieldAccessAsync(fiId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIndexFieldAccessAsync(ByVal fiId As Long, ByVal userState As Object)
            ' The delegate is cached on the first call and kept for the life of this proxy
            ' instance.
            If (Me.GetIndexFieldAccessOperationCompleted Is Nothing) Then
                Me.GetIndexFieldAccessOperationCompleted = AddressOf Me.OnGetIndexFieldAccessOperationCompleted
            End If
            ' The lone fiId is wrapped in a one-element array, just as in the blocking version.
            Me.InvokeAsync("GetIndexFieldAccess", New Object() {fiId}, Me.GetIndexFieldAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetIndexFieldAccessCompleted, whose args carry the XML reply in Results.
        ''' </summary>
        Private Sub OnGetIndexFieldAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIndexFieldAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIndexFieldAccessCompleted(Me, New GetIndexFieldAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddIndexFieldRoleAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddIndexFieldRoleAccess(ByVal fiId As Long, ByVal rId As Long) As System.Xml.XmlNode
            ' Sends the field id first and the role id second. Swapping the two Long values would
            ' still compile, because they share a type, and would target the wrong records.
            Dim results() As Object = Me.Invoke("AddIndexFieldRoleAccess", New Object() {fiId, rId})
            ' Adding access returns XML, whereas RemoveIndexFieldRoleAccess returns a String.
            ' Callers handling both have to cope with the two reply types.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddIndexFieldRoleAccessAsync(ByVal fiId As Long, ByVal rId As Long)
            ' Forwards to the three-argument overload with no userState.
            Me.AddIndexFieldRoleAccessAsync(fiId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddIndexFieldRoleAccessAsync(ByVal fiId As Long, ByVal rId As Long, ByVal userState As Object)
            ' Lazily creates the completion delegate for this operation.
            If (Me.AddIndexFieldRoleAccessOperationCompleted Is Nothing) Then
                Me.AddIndexFieldRoleAccessOperationCompleted = AddressOf Me.OnAddIndexFieldRoleAccessOperationCompleted
            End If
            ' Argument order matches the blocking call: fiId, then rId.
            Me.InvokeAsync("AddIndexFieldRoleAccess", New Object() {fiId, rId}, Me.AddIndexFieldRoleAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion in AddIndexFieldRoleAccessCompletedEventArgs.
        ''' </summary>
        Private Sub OnAddIndexFieldRoleAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddIndexFieldRoleAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddIndexFieldRoleAccessCompleted(Me, New AddIndexFieldRoleAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveIndexFieldRoleAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveIndexFieldRoleAccess(ByVal fiId As Long, ByVal rId As Long) As String
            ' Takes the same two ids, in the same order, as the add operation, so the same pair
            ' undoes a grant.
            Dim results() As Object = Me.Invoke("RemoveIndexFieldRoleAccess", New Object() {fiId, rId})
            ' The reply is a plain string rather than XML.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveIndexFieldRoleAccessAsync(ByVal fiId As Long, ByVal rId As Long)
            ' Uses a Nothing userState.
            Me.RemoveIndexFieldRoleAccessAsync(fiId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveIndexFieldRoleAccessAsync(ByVal fiId As Long, ByVal rId As Long, ByVal userState As Object)
            ' The delegate is cached so repeated removals share one callback.
            If (Me.RemoveIndexFieldRoleAccessOperationCompleted Is Nothing) Then
                Me.RemoveIndexFieldRoleAccessOperationCompleted = AddressOf Me.OnRemoveIndexFieldRoleAccessOperationCompleted
            End If
            ' Queues the removal and returns at once, so no result or error is available until the
            ' Completed event fires.
            Me.InvokeAsync("RemoveIndexFieldRoleAccess", New Object() {fiId, rId}, Me.RemoveIndexFieldRoleAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RemoveIndexFieldRoleAccessCompleted with the string reply inside Results.
        ''' </summary>
        Private Sub OnRemoveIndexFieldRoleAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveIndexFieldRoleAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveIndexFieldRoleAccessCompleted(Me, New RemoveIndexFieldRoleAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMgrLookupsAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMgrLookupsAdv(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Sends five values in signature order: filter expression, offset, count, sort field
            ' and direction. Offset and count pass through untouched, so a request for rows 21 to
            ' 30 is sent as offset 20 and count 10 exactly as given, and any paging arithmetic
            ' belongs to the caller or the server.
            Dim results() As Object = Me.Invoke("GetMgrLookupsAdv", New Object() {expression, offset, count, sortField, sortAsc})
            ' The page of results comes back as one XML node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMgrLookupsAdvAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Forwards all five query values plus a Nothing userState.
            Me.GetMgrLookupsAdvAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMgrLookupsAdvAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Creates the callback only once per proxy instance.
            If (Me.GetMgrLookupsAdvOperationCompleted Is Nothing) Then
                Me.GetMgrLookupsAdvOperationCompleted = AddressOf Me.OnGetMgrLookupsAdvOperationCompleted
            End If
            ' The argument array must list the five values in the same order as the blocking call.
            Me.InvokeAsync("GetMgrLookupsAdv", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetMgrLookupsAdvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMgrLookupsAdvCompleted with the XML page in Results.
        ''' </summary>
        Private Sub OnGetMgrLookupsAdvOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMgrLookupsAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMgrLookupsAdvCompleted(Me, New GetMgrLookupsAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupRoleAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupRoleAccess(ByVal lId As Long) As System.Xml.XmlNode
            ' Sends only the lookup id, and the reply lists access as XML.
            Dim results() As Object = Me.Invoke("GetLookupRoleAccess", New Object() {lId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLookupRoleAccessAsync(ByVal lId As Long)
            ' Starts the query with no caller token.
            Me.GetLookupRoleAccessAsync(lId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLookupRoleAccessAsync(ByVal lId As Long, ByVal userState As Object)
            ' Lazily assigns the cached completion delegate.
            If (Me.GetLookupRoleAccessOperationCompleted Is Nothing) Then
                Me.GetLookupRoleAccessOperationCompleted = AddressOf Me.OnGetLookupRoleAccessOperationCompleted
            End If
            ' Runs the request in the background, and the result arrives through
            ' GetLookupRoleAccessCompleted.
            Me.InvokeAsync("GetLookupRoleAccess", New Object() {lId}, Me.GetLookupRoleAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion into GetLookupRoleAccessCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetLookupRoleAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupRoleAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupRoleAccessCompleted(Me, New GetLookupRoleAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddLookupRoleAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddLookupRoleAccess(ByVal lId As Long, ByVal rId As Long) As System.Xml.XmlNode
            ' Sends lId then rId. Like the index-field variant, adding returns XML while removing
            ' returns a string.
            Dim results() As Object = Me.Invoke("AddLookupRoleAccess", New Object() {lId, rId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddLookupRoleAccessAsync(ByVal lId As Long, ByVal rId As Long)
            ' Forwards with a Nothing userState.
            Me.AddLookupRoleAccessAsync(lId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddLookupRoleAccessAsync(ByVal lId As Long, ByVal rId As Long, ByVal userState As Object)
            ' One delegate per operation is kept in its own field.
            If (Me.AddLookupRoleAccessOperationCompleted Is Nothing) Then
                Me.AddLookupRoleAccessOperationCompleted = AddressOf Me.OnAddLookupRoleAccessOperationCompleted
            End If
            ' Queues the grant without blocking the caller.
            Me.InvokeAsync("AddLookupRoleAccess", New Object() {lId, rId}, Me.AddLookupRoleAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AddLookupRoleAccessCompleted.
        ''' </summary>
        Private Sub OnAddLookupRoleAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLookupRoleAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddLookupRoleAccessCompleted(Me, New AddLookupRoleAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveLookupRoleAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveLookupRoleAccess(ByVal lId As Long, ByVal rId As Long) As String
            ' Revokes with the same id pair used to grant, and returns the server's string reply.
            Dim results() As Object = Me.Invoke("RemoveLookupRoleAccess", New Object() {lId, rId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveLookupRoleAccessAsync(ByVal lId As Long, ByVal rId As Long)
            ' Forwards with a Nothing userState.
            Me.RemoveLookupRoleAccessAsync(lId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveLookupRoleAccessAsync(ByVal lId As Long, ByVal rId As Long, ByVal userState As Object)
            ' Caches the callback on first use.
            If (Me.RemoveLookupRoleAccessOperationCompleted Is Nothing) Then
                Me.RemoveLookupRoleAccessOperationCompleted = AddressOf Me.OnRemoveLookupRoleAccessOperationCompleted
            End If
            ' Sends lId and rId in signature order.
            Me.InvokeAsync("RemoveLookupRoleAccess", New Object() {lId, rId}, Me.RemoveLookupRoleAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RemoveLookupRoleAccessCompleted with the string reply in Results.
        ''' </summary>
        Private Sub OnRemoveLookupRoleAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveLookupRoleAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveLookupRoleAccessCompleted(Me, New RemoveLookupRoleAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupItemRoleAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupItemRoleAccess(ByVal lId As Long, ByVal itemId As Long) As System.Xml.XmlNode
            ' Access is read per item of a lookup, so both the lookup id and the item id are sent,
            ' in that order.
            Dim results() As Object = Me.Invoke("GetLookupItemRoleAccess", New Object() {lId, itemId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLookupItemRoleAccessAsync(ByVal lId As Long, ByVal itemId As Long)
            ' Starts the query with no caller token.
            Me.GetLookupItemRoleAccessAsync(lId, itemId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLookupItemRoleAccessAsync(ByVal lId As Long, ByVal itemId As Long, ByVal userState As Object)
            ' Lazily creates the completion delegate.
            If (Me.GetLookupItemRoleAccessOperationCompleted Is Nothing) Then
                Me.GetLookupItemRoleAccessOperationCompleted = AddressOf Me.OnGetLookupItemRoleAccessOperationCompleted
            End If
            ' Passes lId and itemId in the same order as the blocking call.
            Me.InvokeAsync("GetLookupItemRoleAccess", New Object() {lId, itemId}, Me.GetLookupItemRoleAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetLookupItemRoleAccessCompleted with the XML reply.
        ''' </summary>
        Private Sub OnGetLookupItemRoleAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupItemRoleAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupItemRoleAccessCompleted(Me, New GetLookupItemRoleAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddLookupItemRoleAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddLookupItemRoleAccess(ByVal lId As Long, ByVal itemId As Long, ByVal rId As Long) As System.Xml.XmlNode
            ' Three Long ids go out positionally as lookup, item, then role. The compiler cannot
            ' catch a reordering, since all three share a type.
            Dim results() As Object = Me.Invoke("AddLookupItemRoleAccess", New Object() {lId, itemId, rId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddLookupItemRoleAccessAsync(ByVal lId As Long, ByVal itemId As Long, ByVal rId As Long)
            ' Forwards the three ids plus a Nothing userState.
            Me.AddLookupItemRoleAccessAsync(lId, itemId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddLookupItemRoleAccessAsync(ByVal lId As Long, ByVal itemId As Long, ByVal rId As Long, ByVal userState As Object)
            ' Caches the callback delegate for this operation.
            If (Me.AddLookupItemRoleAccessOperationCompleted Is Nothing) Then
                Me.AddLookupItemRoleAccessOperationCompleted = AddressOf Me.OnAddLookupItemRoleAccessOperationCompleted
            End If
            ' The array order must mirror the blocking version exactly.
            Me.InvokeAsync("AddLookupItemRoleAccess", New Object() {lId, itemId, rId}, Me.AddLookupItemRoleAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AddLookupItemRoleAccessCompleted.
        ''' </summary>
        Private Sub OnAddLookupItemRoleAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLookupItemRoleAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddLookupItemRoleAccessCompleted(Me, New AddLookupItemRoleAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveLookupItemRoleAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveLookupItemRoleAccess(ByVal lId As Long, ByVal itemId As Long, ByVal rId As Long) As String
            ' Takes the same three ids in the same order as the add operation, and returns a
            ' string instead of XML.
            Dim results() As Object = Me.Invoke("RemoveLookupItemRoleAccess", New Object() {lId, itemId, rId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveLookupItemRoleAccessAsync(ByVal lId As Long, ByVal itemId As Long, ByVal rId As Long)
            ' Forwards with a Nothing userState.
            Me.RemoveLookupItemRoleAccessAsync(lId, itemId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveLookupItemRoleAccessAsync(ByVal lId As Long, ByVal itemId As Long, ByVal rId As Long, ByVal userState As Object)
            ' Creates the callback only on the first removal.
            If (Me.RemoveLookupItemRoleAccessOperationCompleted Is Nothing) Then
                Me.RemoveLookupItemRoleAccessOperationCompleted = AddressOf Me.OnRemoveLookupItemRoleAccessOperationCompleted
            End If
            ' Queues the removal in the background.
            Me.InvokeAsync("RemoveLookupItemRoleAccess", New Object() {lId, itemId, rId}, Me.RemoveLookupItemRoleAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RemoveLookupItemRoleAccessCompleted with the string reply.
        ''' </summary>
        Private Sub OnRemoveLookupItemRoleAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveLookupItemRoleAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveLookupItemRoleAccessCompleted(Me, New RemoveLookupItemRoleAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllLookupsAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllLookupsAdv(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Same parameter shape and ordering as GetMgrLookupsAdv, with only the operation name
            ' differing, so the two paged queries are interchangeable at the call site.
            Dim results() As Object = Me.Invoke("GetAllLookupsAdv", New Object() {expression, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllLookupsAdvAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Forwards all query values with no userState.
            Me.GetAllLookupsAdvAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllLookupsAdvAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Lazily assigns the completion delegate.
            If (Me.GetAllLookupsAdvOperationCompleted Is Nothing) Then
                Me.GetAllLookupsAdvOperationCompleted = AddressOf Me.OnGetAllLookupsAdvOperationCompleted
            End If
            ' Sends the five query values in order and returns at once.
            Me.InvokeAsync("GetAllLookupsAdv", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetAllLookupsAdvOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAllLookupsAdvCompleted with the XML page.
        ''' </summary>
        Private Sub OnGetAllLookupsAdvOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllLookupsAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllLookupsAdvCompleted(Me, New GetAllLookupsAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookups", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookups(ByVal type As Integer) As System.Xml.XmlNode
            ' The type argument is an Integer and is serialized as a 32-bit value, unlike the Long
            ' ids used elsewhere.
            Dim results() As Object = Me.Invoke("GetLookups", New Object() {type})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLookupsAsync(ByVal type As Integer)
            ' Forwards with a Nothing userState.
            Me.GetLookupsAsync(type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLookupsAsync(ByVal type As Integer, ByVal userState As Object)
            ' Caches the callback for GetLookups.
            If (Me.GetLookupsOperationCompleted Is Nothing) Then
                Me.GetLookupsOperationCompleted = AddressOf Me.OnGetLookupsOperationCompleted
            End If
            ' The single Integer is wrapped in a one-element array.
            Me.InvokeAsync("GetLookups", New Object() {type}, Me.GetLookupsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetLookupsCompleted.
        ''' </summary>
        Private Sub OnGetLookupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupsCompleted(Me, New GetLookupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllLookups", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllLookups() As System.Xml.XmlNode
            ' New Object(-1) {} declares an upper bound of -1, which gives a zero-length array.
            ' That matches the parameterless signature, so the request carries no argument
            ' elements.
            Dim results() As Object = Me.Invoke("GetAllLookups", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllLookupsAsync()
            ' Forwards to the overload that takes a userState.
            Me.GetAllLookupsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllLookupsAsync(ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.GetAllLookupsOperationCompleted Is Nothing) Then
                Me.GetAllLookupsOperationCompleted = AddressOf Me.OnGetAllLookupsOperationCompleted
            End If
            ' Sends an empty argument array, as the blocking call does.
            Me.InvokeAsync("GetAllLookups", New Object(-1) {}, Me.GetAllLookupsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAllLookupsCompleted with the full XML list in Results.
        ''' </summary>
        Private Sub OnGetAllLookupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllLookupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllLookupsCompleted(Me, New GetAllLookupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupByName", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupByName(ByVal name As String) As System.Xml.XmlNode
            ' Looks a lookup up by its name string rather than an id, and returns the match as
            ' XML.
            Dim results() As Object = Me.Invoke("GetLookupByName", New Object() {name})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLookupByNameAsync(ByVal name As String)
            ' Forwards with a Nothing userState.
            Me.GetLookupByNameAsync(name, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLookupByNameAsync(ByVal name As String, ByVal userState As Object)
            ' The callback is bound to OnGetLookupByNameOperationCompleted on the first call and
            ' then reused.
            If (Me.GetLookupByNameOperationCompleted Is Nothing) Then
                Me.GetLookupByNameOperationCompleted = AddressOf Me.OnGetLookupByNameOperationCompleted
            End If
            ' Sends the name as the only argument and returns at once.
            Me.InvokeAsync("GetLookupByName", New Object() {name}, Me.GetLookupByNameOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
