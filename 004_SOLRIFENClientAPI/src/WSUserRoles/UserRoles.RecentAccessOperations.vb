' Wraps a remote SOAP service over HTTP so callers can read recent-access and recently-added
' lists, block and unblock users and shares, save dashboard settings and manage organization
' charts. Most operations come as three pieces: a blocking function that calls Invoke and returns
' element 0 of the result array, cast to XmlNode or String or left as Object; a pair of Async
' overloads that start the same request without waiting; and a private callback that turns the
' framework's completion data into a typed event. On the asynchronous path, control runs from the
' Async overload to InvokeAsync, then back into the stored completion delegate, then out to
' subscribers through RaiseEvent. The only state the operations touch is one lazily assigned
' completion delegate per operation, plus the event backing fields the callbacks check. The
' operation name string given to Invoke or InvokeAsync must match a proxy method whose
' SoapDocumentMethodAttribute supplies the action and namespaces.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSUserRoles
    
    Partial Public Class UserRoles
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the remove request and returns at once; sId is the only value in the request
        ''' body. userState is handed back untouched in the completion event, so a caller running
        ''' several removals at once can match each result to its request.
        ''' </summary>
        Public Overloads Sub RemoveRecentAccessAsync(ByVal sId As Long, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and stored in the field, so
            ' later calls reuse that one instance instead of building a new delegate for every
            ' request.
            If (Me.RemoveRecentAccessOperationCompleted Is Nothing) Then
                Me.RemoveRecentAccessOperationCompleted = AddressOf Me.OnRemoveRecentAccessOperationCompleted
            End If
            ' InvokeAsync returns immediately and later calls the stored delegate with an
            ' InvokeCompletedEventArgs. Under the event-based async pattern the callback is posted
            ' through the synchronization context captured at this call, so a UI caller receives
            ' the event on its own thread.
            Me.InvokeAsync("RemoveRecentAccess", New Object() {sId}, Me.RemoveRecentAccessOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for the remove request. arg is typed Object only so the method fits
        ''' the framework's callback delegate; when InvokeAsync is the caller it is an
        ''' InvokeCompletedEventArgs, which the cast below relies on.
        ''' </summary>
        Private Sub OnRemoveRecentAccessOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is attached. In that case the
            ' outcome is dropped silently, including any error the call produced.
            If (Not (Me.RemoveRecentAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own
                ' event args type. A failed remote call therefore reaches subscribers through
                ' Error instead of being thrown on this thread.
                RaiseEvent RemoveRecentAccessCompleted(Me, New RemoveRecentAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI and request/response namespaces must match the service contract. With the
        ''' Wrapped parameter style the request element is named after the operation and each VB
        ''' parameter name becomes a child element name, so renaming a parameter changes the XML on
        ''' the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRecentAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRecentAccess() As System.Xml.XmlNode
            ' Invoke blocks until the response arrives and throws on a SOAP fault or a transport
            ' error. New Object(-1) {} is a zero-length array, because -1 is the upper bound, and
            ' it matches an operation that takes no arguments.
            Dim results() As Object = Me.Invoke("GetRecentAccess", New Object(-1) {})
            ' Element 0 holds the operation's return value. If the deserialized value is Nothing,
            ' CType yields Nothing; any value that is not an XmlNode raises InvalidCastException
            ' here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the completion event's UserState is Nothing and
        ''' cannot be used to tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetRecentAccessAsync()
            Me.GetRecentAccessAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetRecentAccessAsync(ByVal userState As Object)
            ' Binds the callback only once per proxy instance; every later GetRecentAccessAsync
            ' call on the same object shares the same delegate.
            If (Me.GetRecentAccessOperationCompleted Is Nothing) Then
                Me.GetRecentAccessOperationCompleted = AddressOf Me.OnGetRecentAccessOperationCompleted
            End If
            ' Sends an empty argument array, like the blocking version; the caller's userState
            ' travels with the request and comes back in the event args.
            Me.InvokeAsync("GetRecentAccess", New Object(-1) {}, Me.GetRecentAccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRecentAccessOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless something is subscribed to GetRecentAccessCompleted; the
            ' deserialized XmlNode is then reachable only through the Results array wrapped in the
            ' event args.
            If (Not (Me.GetRecentAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRecentAccessCompleted(Me, New GetRecentAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five arguments go into the wrapped request element, one child element for each
        ''' parameter, named after the VB parameter and sent in declared order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRecentAccessDocumentPrepare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRecentAccessDocumentPrepare(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expStr As String) As System.Xml.XmlNode
            ' The array order must follow the signature, because values are matched to parameters
            ' by position. For example, start=20, count=10, sortBy "Name", sortAsc True gives {20,
            ' 10, "Name", True, expStr}. Swapping start and count, both Integer, would still
            ' compile and run but send the wrong values.
            Dim results() As Object = Me.Invoke("GetRecentAccessDocumentPrepare", New Object() {start, count, sortBy, sortAsc, expStr})
            ' Same cast rule as the other XmlNode operations: Nothing passes through and any other
            ' type throws InvalidCastException.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetRecentAccessDocumentPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expStr As String)
            ' Forwards all five values unchanged and adds Nothing as the user state.
            Me.GetRecentAccessDocumentPrepareAsync(start, count, sortBy, sortAsc, expStr, Nothing)
        End Sub
        
        ''' <summary>
        ''' No argument is checked on the client. A negative start, a zero count or Nothing strings
        ''' are sent as they are, and the server decides what they mean.
        ''' </summary>
        Public Overloads Sub GetRecentAccessDocumentPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expStr As String, ByVal userState As Object)
            If (Me.GetRecentAccessDocumentPrepareOperationCompleted Is Nothing) Then
                Me.GetRecentAccessDocumentPrepareOperationCompleted = AddressOf Me.OnGetRecentAccessDocumentPrepareOperationCompleted
            End If
            ' The argument array must match the one built in the blocking version, so both paths
            ' send identical requests for the same inputs.
            Me.InvokeAsync("GetRecentAccessDocumentPrepare", New Object() {start, count, sortBy, sortAsc, expStr}, Me.GetRecentAccessDocumentPrepareOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetRecentAccessDocumentPrepareCompleted; any deserialization or server failure
        ''' arrives in the Error argument rather than as an exception.
        ''' </summary>
        Private Sub OnGetRecentAccessDocumentPrepareOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRecentAccessDocumentPrepareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is the same object array that Invoke would return, so element
                ' 0 of it is the XmlNode the blocking call would have produced.
                RaiseEvent GetRecentAccessDocumentPrepareCompleted(Me, New GetRecentAccessDocumentPrepareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation; the request element contains only the wrapper named after the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRecentAccessDocument", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRecentAccessDocument() As System.Xml.XmlNode
            ' An empty array because the remote operation takes no arguments; adding a parameter
            ' to the signature also needs a matching entry here and in the async call.
            Dim results() As Object = Me.Invoke("GetRecentAccessDocument", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetRecentAccessDocumentAsync()
            ' Overload without state; its completion event reports UserState as Nothing.
            Me.GetRecentAccessDocumentAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetRecentAccessDocumentAsync(ByVal userState As Object)
            ' Lazy binding of the callback, kept in its own field so it does not collide with the
            ' delegates of other operations.
            If (Me.GetRecentAccessDocumentOperationCompleted Is Nothing) Then
                Me.GetRecentAccessDocumentOperationCompleted = AddressOf Me.OnGetRecentAccessDocumentOperationCompleted
            End If
            Me.InvokeAsync("GetRecentAccessDocument", New Object(-1) {}, Me.GetRecentAccessDocumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRecentAccessDocumentOperationCompleted(ByVal arg As Object)
            ' If no handler is attached when the response arrives, the result is discarded and a
            ' second call is needed to fetch it.
            If (Not (Me.GetRecentAccessDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRecentAccessDocumentCompleted(Me, New GetRecentAccessDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like the other parameterless reads, this differs only in its action URI and operation
        ''' name; both must stay in step with the service contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRecentAccessFolder", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRecentAccessFolder() As System.Xml.XmlNode
            ' Blocks the calling thread for the full round trip; UI code should use
            ' GetRecentAccessFolderAsync instead.
            Dim results() As Object = Me.Invoke("GetRecentAccessFolder", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetRecentAccessFolderAsync()
            Me.GetRecentAccessFolderAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the folder request; the userState object is not examined here, only carried
        ''' through to GetRecentAccessFolderCompleted.
        ''' </summary>
        Public Overloads Sub GetRecentAccessFolderAsync(ByVal userState As Object)
            If (Me.GetRecentAccessFolderOperationCompleted Is Nothing) Then
                Me.GetRecentAccessFolderOperationCompleted = AddressOf Me.OnGetRecentAccessFolderOperationCompleted
            End If
            Me.InvokeAsync("GetRecentAccessFolder", New Object(-1) {}, Me.GetRecentAccessFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRecentAccessFolderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRecentAccessFolderCompletedEvent) Is Nothing) Then
                ' The framework's argument object is cast back to InvokeCompletedEventArgs to read
                ' its four fields before they are wrapped.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRecentAccessFolderCompleted(Me, New GetRecentAccessFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation returning an XmlNode, built the same way as the recent-access
        ''' reads above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRecentAdded", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRecentAdded() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetRecentAdded", New Object(-1) {})
            ' The node is returned as deserialized, with no check of its shape; callers must
            ' inspect its contents themselves.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetRecentAddedAsync()
            Me.GetRecentAddedAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetRecentAddedAsync(ByVal userState As Object)
            ' The first call stores the delegate; if this assignment were skipped, InvokeAsync
            ' would receive Nothing as its callback and no completion event would ever be raised.
            If (Me.GetRecentAddedOperationCompleted Is Nothing) Then
                Me.GetRecentAddedOperationCompleted = AddressOf Me.OnGetRecentAddedOperationCompleted
            End If
            Me.InvokeAsync("GetRecentAdded", New Object(-1) {}, Me.GetRecentAddedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRecentAddedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRecentAddedCompletedEvent) Is Nothing) Then
                ' Copies the framework's completion data into GetRecentAddedCompletedEventArgs
                ' before raising the event.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRecentAddedCompleted(Me, New GetRecentAddedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Boolean, serialized as a child element named thumbnail inside the wrapped
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRecentAccessList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRecentAccessList(ByVal thumbnail As Boolean) As System.Xml.XmlNode
            ' The argument array has a single element; for example, thumbnail=True sends {True}.
            Dim results() As Object = Me.Invoke("GetRecentAccessList", New Object() {thumbnail})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards thumbnail unchanged with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetRecentAccessListAsync(ByVal thumbnail As Boolean)
            Me.GetRecentAccessListAsync(thumbnail, Nothing)
        End Sub
        
        Public Overloads Sub GetRecentAccessListAsync(ByVal thumbnail As Boolean, ByVal userState As Object)
            If (Me.GetRecentAccessListOperationCompleted Is Nothing) Then
                Me.GetRecentAccessListOperationCompleted = AddressOf Me.OnGetRecentAccessListOperationCompleted
            End If
            ' Builds the same one-element array as the blocking call, so both paths send the same
            ' request.
            Me.InvokeAsync("GetRecentAccessList", New Object() {thumbnail}, Me.GetRecentAccessListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRecentAccessListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRecentAccessListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetRecentAccessListCompleted subscribers receive the raw Results array through
                ' the typed args; the XmlNode is element 0.
                RaiseEvent GetRecentAccessListCompleted(Me, New GetRecentAccessListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetRecentAccessList: one Boolean in, an XmlNode out. Only the operation
        ''' name, the action URI and the completion event differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRecentAddedList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRecentAddedList(ByVal thumbnail As Boolean) As System.Xml.XmlNode
            ' Sends {thumbnail} under the GetRecentAddedList operation; if the operation name
            ' string is changed alone, it no longer matches the attributed method.
            Dim results() As Object = Me.Invoke("GetRecentAddedList", New Object() {thumbnail})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetRecentAddedListAsync(ByVal thumbnail As Boolean)
            Me.GetRecentAddedListAsync(thumbnail, Nothing)
        End Sub
        
        Public Overloads Sub GetRecentAddedListAsync(ByVal thumbnail As Boolean, ByVal userState As Object)
            If (Me.GetRecentAddedListOperationCompleted Is Nothing) Then
                Me.GetRecentAddedListOperationCompleted = AddressOf Me.OnGetRecentAddedListOperationCompleted
            End If
            ' Shares no delegate with GetRecentAccessListAsync; each operation has its own
            ' completion field and callback.
            Me.InvokeAsync("GetRecentAddedList", New Object() {thumbnail}, Me.GetRecentAddedListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRecentAddedListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRecentAddedListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRecentAddedListCompleted(Me, New GetRecentAddedListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the XmlNode operations, this one returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/BlockShare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BlockShare(ByVal shId As Long) As String
            ' shId is boxed as a Long into a one-element array, for example {42L} for shId=42.
            Dim results() As Object = Me.Invoke("BlockShare", New Object() {shId})
            ' CType to String passes Nothing through unchanged; any non-String value throws
            ' InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BlockShareAsync(ByVal shId As Long)
            Me.BlockShareAsync(shId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the block request; BlockShareCompleted reports its outcome, including any server
        ''' error.
        ''' </summary>
        Public Overloads Sub BlockShareAsync(ByVal shId As Long, ByVal userState As Object)
            If (Me.BlockShareOperationCompleted Is Nothing) Then
                Me.BlockShareOperationCompleted = AddressOf Me.OnBlockShareOperationCompleted
            End If
            Me.InvokeAsync("BlockShare", New Object() {shId}, Me.BlockShareOperationCompleted, userState)
        End Sub
        
        Private Sub OnBlockShareOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result of the block request, whether success or fault,
            ' is never observed.
            If (Not (Me.BlockShareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BlockShareCompleted(Me, New BlockShareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' BlockUser returns an XmlNode while UnblockUser returns a String, so code handling both
        ''' responses must treat them differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/BlockUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BlockUser(ByVal uId As Long) As System.Xml.XmlNode
            ' uId is sent as a single Long argument; no range check happens before the call.
            Dim results() As Object = Me.Invoke("BlockUser", New Object() {uId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BlockUserAsync(ByVal uId As Long)
            Me.BlockUserAsync(uId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is bound lazily; BlockUserCompleted carries the XmlNode inside its Results
        ''' array.
        ''' </summary>
        Public Overloads Sub BlockUserAsync(ByVal uId As Long, ByVal userState As Object)
            If (Me.BlockUserOperationCompleted Is Nothing) Then
                Me.BlockUserOperationCompleted = AddressOf Me.OnBlockUserOperationCompleted
            End If
            Me.InvokeAsync("BlockUser", New Object() {uId}, Me.BlockUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnBlockUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.BlockUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BlockUserCompleted(Me, New BlockUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String, so the response is cast to String and not to XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UnblockUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnblockUser(ByVal uId As Long) As String
            ' uId goes in a one-element array, in the same form as BlockUser, so the same
            ' identifier value works for both operations.
            Dim results() As Object = Me.Invoke("UnblockUser", New Object() {uId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UnblockUserAsync(ByVal uId As Long)
            Me.UnblockUserAsync(uId, Nothing)
        End Sub
        
        Public Overloads Sub UnblockUserAsync(ByVal uId As Long, ByVal userState As Object)
            If (Me.UnblockUserOperationCompleted Is Nothing) Then
                Me.UnblockUserOperationCompleted = AddressOf Me.OnUnblockUserOperationCompleted
            End If
            ' The async request mirrors the blocking one; the outcome arrives through
            ' UnblockUserCompleted.
            Me.InvokeAsync("UnblockUser", New Object() {uId}, Me.UnblockUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnblockUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnblockUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnblockUserCompleted(Me, New UnblockUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless read that returns its result as an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetBlockUserList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBlockUserList() As System.Xml.XmlNode
            ' An empty argument array, since the operation takes no inputs.
            Dim results() As Object = Me.Invoke("GetBlockUserList", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetBlockUserListAsync()
            Me.GetBlockUserListAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetBlockUserListAsync(ByVal userState As Object)
            If (Me.GetBlockUserListOperationCompleted Is Nothing) Then
                Me.GetBlockUserListOperationCompleted = AddressOf Me.OnGetBlockUserListOperationCompleted
            End If
            ' Starts the list request; the userState passed here is returned unchanged in
            ' GetBlockUserListCompletedEventArgs.
            Me.InvokeAsync("GetBlockUserList", New Object(-1) {}, Me.GetBlockUserListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBlockUserListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBlockUserListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBlockUserListCompleted(Me, New GetBlockUserListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The declared return type is Object, so the response is passed on without any cast.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SaveMyDashboard", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMyDashboard(ByVal dashBoardSetting As String) As Object
            ' dashBoardSetting is sent as a single String argument and is not validated or parsed
            ' on the client.
            Dim results() As Object = Me.Invoke("SaveMyDashboard", New Object() {dashBoardSetting})
            ' Unlike the other operations, results(0) is returned as is; its runtime type is
            ' whatever the serializer produced, so callers must test the type before using it.
            Return results(0)
        End Function
        
        Public Overloads Sub SaveMyDashboardAsync(ByVal dashBoardSetting As String)
            Me.SaveMyDashboardAsync(dashBoardSetting, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of SaveMyDashboard; completion is reported through
        ''' SaveMyDashboardCompleted.
        ''' </summary>
        Public Overloads Sub SaveMyDashboardAsync(ByVal dashBoardSetting As String, ByVal userState As Object)
            If (Me.SaveMyDashboardOperationCompleted Is Nothing) Then
                Me.SaveMyDashboardOperationCompleted = AddressOf Me.OnSaveMyDashboardOperationCompleted
            End If
            Me.InvokeAsync("SaveMyDashboard", New Object() {dashBoardSetting}, Me.SaveMyDashboardOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMyDashboardOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMyDashboardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the untyped Results array wrapped in
                ' SaveMyDashboardCompletedEventArgs; element 0 is the same Object the blocking
                ' call returns.
                RaiseEvent SaveMyDashboardCompleted(Me, New SaveMyDashboardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like SaveMyDashboard but with an extra Long identifier placed before the setting string;
        ''' it also returns an uncast Object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SaveDashboard", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDashboard(ByVal rId As Long, ByVal dashBoardSetting As String) As Object
            ' The order rId then dashBoardSetting must match the signature; for example, rId=7
            ' with setting s gives {7L, s}.
            Dim results() As Object = Me.Invoke("SaveDashboard", New Object() {rId, dashBoardSetting})
            Return results(0)
        End Function
        
        Public Overloads Sub SaveDashboardAsync(ByVal rId As Long, ByVal dashBoardSetting As String)
            Me.SaveDashboardAsync(rId, dashBoardSetting, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both values are forwarded in the same order as in the blocking call, with userState
        ''' carried through to SaveDashboardCompleted.
        ''' </summary>
        Public Overloads Sub SaveDashboardAsync(ByVal rId As Long, ByVal dashBoardSetting As String, ByVal userState As Object)
            If (Me.SaveDashboardOperationCompleted Is Nothing) Then
                Me.SaveDashboardOperationCompleted = AddressOf Me.OnSaveDashboardOperationCompleted
            End If
            Me.InvokeAsync("SaveDashboard", New Object() {rId, dashBoardSetting}, Me.SaveDashboardOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDashboardOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDashboardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDashboardCompleted(Me, New SaveDashboardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five arguments with offset and count typed Long. The expression comes first here, while
        ''' GetRecentAccessDocumentPrepare puts it last, so callers moving between the two must
        ''' reorder.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetOrganizationCharts", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganizationCharts(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Positional array in signature order; for example, offset=100, count=25, sortField
            ' "Name", sortAsc False gives {expression, 100L, 25L, "Name", False}. Swapping offset
            ' and count would compile and go undetected.
            Dim results() As Object = Me.Invoke("GetOrganizationCharts", New Object() {expression, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetOrganizationChartsAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetOrganizationChartsAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Forwards the five values in the same order as the blocking call; none is checked before
        ''' sending.
        ''' </summary>
        Public Overloads Sub GetOrganizationChartsAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetOrganizationChartsOperationCompleted Is Nothing) Then
                Me.GetOrganizationChartsOperationCompleted = AddressOf Me.OnGetOrganizationChartsOperationCompleted
            End If
            Me.InvokeAsync("GetOrganizationCharts", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetOrganizationChartsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrganizationChartsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrganizationChartsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion data into GetOrganizationChartsCompletedEventArgs; the
                ' chart XmlNode is element 0 of its Results array.
                RaiseEvent GetOrganizationChartsCompleted(Me, New GetOrganizationChartsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes oId, name and desc and returns an XmlNode; the three values go into the wrapped
        ''' request in declared order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateOrganizationChart", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateOrganizationChart(ByVal oId As Long, ByVal name As String, ByVal desc As String) As System.Xml.XmlNode
            ' Array order oId, name, desc; Nothing for name or desc is sent without a client-side
            ' check.
            Dim results() As Object = Me.Invoke("CreateOrganizationChart", New Object() {oId, name, desc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateOrganizationChartAsync(ByVal oId As Long, ByVal name As String, ByVal desc As String)
            Me.CreateOrganizationChartAsync(oId, name, desc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the create request; the completion event carries any server fault in Error.
        ''' </summary>
        Public Overloads Sub CreateOrganizationChartAsync(ByVal oId As Long, ByVal name As String, ByVal desc As String, ByVal userState As Object)
            If (Me.CreateOrganizationChartOperationCompleted Is Nothing) Then
                Me.CreateOrganizationChartOperationCompleted = AddressOf Me.OnCreateOrganizationChartOperationCompleted
            End If
            Me.InvokeAsync("CreateOrganizationChart", New Object() {oId, name, desc}, Me.CreateOrganizationChartOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateOrganizationChartOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateOrganizationChartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateOrganizationChartCompleted(Me, New CreateOrganizationChartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ocId and oId are both Long and come first and second. Passing them in the wrong order
        ''' compiles silently and sends the wrong identifiers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateOrganizationChart", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOrganizationChart(ByVal ocId As Long, ByVal oId As Long, ByVal name As String, ByVal desc As String) As System.Xml.XmlNode
            ' The array keeps the signature order {ocId, oId, name, desc}, which the blocking and
            ' async paths must share.
            Dim results() As Object = Me.Invoke("UpdateOrganizationChart", New Object() {ocId, oId, name, desc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateOrganizationChartAsync(ByVal ocId As Long, ByVal oId As Long, ByVal name As String, ByVal desc As String)
            Me.UpdateOrganizationChartAsync(ocId, oId, name, desc, Nothing)
        End Sub
        
        Public Overloads Sub UpdateOrganizationChartAsync(ByVal ocId As Long, ByVal oId As Long, ByVal name As String, ByVal desc As String, ByVal userState As Object)
            If (Me.UpdateOrganizationChartOperationCompleted Is Nothing) Then
                Me.UpdateOrganizationChartOperationCompleted = AddressOf Me.OnUpdateOrganizationChartOperationCompleted
            End If
            ' Mirrors the blocking array exactly; if the two differ, the same inputs would produce
            ' different requests.
            Me.InvokeAsync("UpdateOrganizationChart", New Object() {ocId, oId, name, desc}, Me.UpdateOrganizationChartOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateOrganizationChartOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOrganizationChartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateOrganizationChartCompleted(Me, New UpdateOrganizationChartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletion takes only ocId and returns a String, cast the same way as BlockShare and
        ''' UnblockUser.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteOrganizationChart", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteOrganizationChart(ByVal ocId As Long) As String
            ' A one-element array holding ocId as a Long.
            Dim results() As Object = Me.Invoke("DeleteOrganizationChart", New Object() {ocId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteOrganizationChartAsync(ByVal ocId As Long)
            ' Forwards ocId with Nothing as the user state, so the completion's UserState cannot
            ' tell concurrent deletes apart.
            Me.DeleteOrganizationChartAsync(ocId, Nothing)
        End Sub
        
    End Class
    
End Namespace
