Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has a blocking call, two Async overloads and a private completion
        ''' handler. With Literal and Wrapped, the request is one element named after the method, in
        ''' the request namespace, and each parameter becomes a child element named after that
        ''' parameter. Renaming a method or parameter, or editing the action or namespaces in this
        ''' attribute, changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CheckMailDuplicate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMailDuplicate(ByVal mailCode As String, ByVal mailSentDate As String, ByVal mailSender As String, ByVal targetFid As String) As System.Xml.XmlNode
            ' The string passed to Invoke must equal the name of the enclosing method, because the
            ' base class finds the SOAP metadata and parameter list by that name. The array must
            ' hold the arguments in declaration order. A SOAP fault is thrown here as
            ' SoapException and a transport failure as WebException.
            Dim results() As Object = Me.Invoke("CheckMailDuplicate", New Object() {mailCode, mailSentDate, mailSender, targetFid})
            ' results(0) holds the return value. CType throws InvalidCastException if it has
            ' another type, and a missing return element gives Nothing, so callers check for
            ' Nothing before reading the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as user state, so completions from several such calls
        ''' cannot be told apart by UserState in the event args.
        ''' </summary>
        Public Overloads Sub CheckMailDuplicateAsync(ByVal mailCode As String, ByVal mailSentDate As String, ByVal mailSender As String, ByVal targetFid As String)
            ' Only the state value differs from the five-argument overload. Any change to how the
            ' request is built belongs in that overload, and this one picks it up.
            Me.CheckMailDuplicateAsync(mailCode, mailSentDate, mailSender, targetFid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Several calls may be in flight at once. The userState given here comes back unchanged in
        ''' the completion args, so it is how a caller matches a result to its request.
        ''' </summary>
        Public Overloads Sub CheckMailDuplicateAsync(ByVal mailCode As String, ByVal mailSentDate As String, ByVal mailSender As String, ByVal targetFid As String, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and reused
            ' afterwards, so all calls to this operation share one handler.
            If (Me.CheckMailDuplicateOperationCompleted Is Nothing) Then
                ' The field is a SendOrPostCallback, the delegate type InvokeAsync expects.
                ' AddressOf binds it to this instance, so completions started on one proxy object
                ' reach only that object's handler and event.
                Me.CheckMailDuplicateOperationCompleted = AddressOf Me.OnCheckMailDuplicateOperationCompleted
            End If
            ' This returns at once. The result arrives through CheckMailDuplicateCompleted, raised
            ' on the synchronization context captured at this call, for example the UI thread of a
            ' Windows Forms or WPF caller. Failures are not thrown here; they travel in the Error
            ' property of the event args.
            Me.InvokeAsync("CheckMailDuplicate", New Object() {mailCode, mailSentDate, mailSender, targetFid}, Me.CheckMailDuplicateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the object that the base class passes to the stored SendOrPostCallback. It is
        ''' the only link between that callback and the public CheckMailDuplicateCompleted event.
        ''' </summary>
        Private Sub OnCheckMailDuplicateOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion is dropped silently, including any error. A
            ' handler must be attached before the Async call if the outcome matters.
            If (Not (Me.CheckMailDuplicateCompletedEvent) Is Nothing) Then
                ' The base class hands an InvokeCompletedEventArgs to this callback, which is why
                ' the cast is made without a type check.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into operation-specific args,
                ' so handlers get a typed result together with the state object they passed in.
                RaiseEvent CheckMailDuplicateCompleted(Me, New CheckMailDuplicateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetRuleNextValue takes one Long. A call with ruleId 42 sends a GetRuleNextValue element
        ''' holding one ruleId child whose text is 42, the xs:long form of the value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRuleNextValue", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRuleNextValue(ByVal ruleId As Long) As System.Xml.XmlNode
            ' The one-element array mirrors the single declared parameter. A parameter added to
            ' the signature must also be added here, at the same position.
            Dim results() As Object = Me.Invoke("GetRuleNextValue", New Object() {ruleId})
            ' Invoke returns one slot for the return value followed by one per ByRef parameter.
            ' With none declared, index 0 is the only slot.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Suits callers that never need to tell concurrent completions apart. The result still
        ''' arrives only through GetRuleNextValueCompleted, never as a return value.
        ''' </summary>
        Public Overloads Sub GetRuleNextValueAsync(ByVal ruleId As Long)
            ' Forwards with Nothing, so all asynchronous GetRuleNextValue calls go through the
            ' overload below.
            Me.GetRuleNextValueAsync(ruleId, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-Nothing userState also identifies the pending call for the base class's
        ''' CancelAsync. Passing a state object that belongs to a call still pending makes
        ''' InvokeAsync throw ArgumentException.
        ''' </summary>
        Public Overloads Sub GetRuleNextValueAsync(ByVal ruleId As Long, ByVal userState As Object)
            ' The field stays Nothing on a proxy that only ever uses the blocking
            ' GetRuleNextValue, since only this overload creates it.
            If (Me.GetRuleNextValueOperationCompleted Is Nothing) Then
                Me.GetRuleNextValueOperationCompleted = AddressOf Me.OnGetRuleNextValueOperationCompleted
            End If
            ' The array must match the one built in GetRuleNextValue, because both calls are
            ' resolved against the same method name and metadata.
            Me.InvokeAsync("GetRuleNextValue", New Object() {ruleId}, Me.GetRuleNextValueOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Each operation has its own handler and event, so a GetRuleNextValue completion never
        ''' raises another operation's event.
        ''' </summary>
        Private Sub OnGetRuleNextValueOperationCompleted(ByVal arg As Object)
            ' GetRuleNextValueCompletedEvent is the backing delegate Visual Basic creates for the
            ' GetRuleNextValueCompleted event. It is Nothing until a handler is attached with
            ' AddHandler or Handles.
            If (Not (Me.GetRuleNextValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The untyped Results array is handed over whole, together with the error, cancel
                ' flag and caller's state.
                RaiseEvent GetRuleNextValueCompleted(Me, New GetRuleNextValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' "Collabrative" is spelled this way in the SOAP action and in the method name. Both must
        ''' keep that spelling, since the method name becomes the request element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateCollabrativeSessionLink", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCollabrativeSessionLink(ByVal did As Long, ByVal endDate As String) As System.Xml.XmlNode
            ' endDate is sent as a plain String, so the server receives exactly the text the
            ' caller supplies. No date formatting or validation happens on the client.
            Dim results() As Object = Me.Invoke("CreateCollabrativeSessionLink", New Object() {did, endDate})
            ' The node is returned as received. Nothing here inspects its content, so any success
            ' or failure indication inside it is read by the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Two data arguments and no state. Results from several such calls can be matched only by
        ''' order of arrival, which is not guaranteed.
        ''' </summary>
        Public Overloads Sub CreateCollabrativeSessionLinkAsync(ByVal did As Long, ByVal endDate As String)
            Me.CreateCollabrativeSessionLinkAsync(did, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' did is a Long and endDate a String. A call with did 7 and endDate "x" sends 7 as numeric
        ''' text and "x" verbatim, both under the CreateCollabrativeSessionLink element.
        ''' </summary>
        Public Overloads Sub CreateCollabrativeSessionLinkAsync(ByVal did As Long, ByVal endDate As String, ByVal userState As Object)
            If (Me.CreateCollabrativeSessionLinkOperationCompleted Is Nothing) Then
                ' Same lazy binding as the other operations. The first asynchronous call on this
                ' proxy creates the callback, and later calls reuse it.
                Me.CreateCollabrativeSessionLinkOperationCompleted = AddressOf Me.OnCreateCollabrativeSessionLinkOperationCompleted
            End If
            ' Argument order, did then endDate, must match both the signature and the array in the
            ' blocking call, since the values are paired with parameters by position.
            Me.InvokeAsync("CreateCollabrativeSessionLink", New Object() {did, endDate}, Me.CreateCollabrativeSessionLinkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Dispatches completions of CreateCollabrativeSessionLinkAsync only.
        ''' </summary>
        Private Sub OnCreateCollabrativeSessionLinkOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the created link, or the error, is discarded here.
            If (Not (Me.CreateCollabrativeSessionLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState is passed through untouched, so a handler can tell which
                ' did the completion belongs to.
                RaiseEvent CreateCollabrativeSessionLinkCompleted(Me, New CreateCollabrativeSessionLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DeleteCollabrativeSession keeps the same misspelling as its sibling operations. The
        ''' action string, the method name and the Invoke name must agree letter for letter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteCollabrativeSession", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCollabrativeSession(ByVal csId As Long) As System.Xml.XmlNode
            ' If the service rejects the delete with a fault, Invoke throws SoapException at this
            ' line and the method returns no node.
            Dim results() As Object = Me.Invoke("DeleteCollabrativeSession", New Object() {csId})
            ' The returned node is the only result of the delete that reaches the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub DeleteCollabrativeSessionAsync(ByVal csId As Long)
            ' Forwards with Nothing as state, so concurrent deletes through this overload cannot
            ' be matched to their csId in the handler.
            Me.DeleteCollabrativeSessionAsync(csId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing csId itself as userState, for example 5 boxed as Object, lets the handler see
        ''' which session the completion refers to.
        ''' </summary>
        Public Overloads Sub DeleteCollabrativeSessionAsync(ByVal csId As Long, ByVal userState As Object)
            If (Me.DeleteCollabrativeSessionOperationCompleted Is Nothing) Then
                Me.DeleteCollabrativeSessionOperationCompleted = AddressOf Me.OnDeleteCollabrativeSessionOperationCompleted
            End If
            ' Returns before the delete reaches the server. A failure shows up only as the Error
            ' of DeleteCollabrativeSessionCompleted.
            Me.InvokeAsync("DeleteCollabrativeSession", New Object() {csId}, Me.DeleteCollabrativeSessionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCollabrativeSessionOperationCompleted(ByVal arg As Object)
            ' DeleteCollabrativeSessionCompletedEvent is Nothing while no handler is attached, and
            ' the completion is then dropped.
            If (Not (Me.DeleteCollabrativeSessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is copied as well, so a handler can separate a cancelled delete from
                ' one that finished.
                RaiseEvent DeleteCollabrativeSessionCompleted(Me, New DeleteCollabrativeSessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCollabrativeSession and CreateCollabrativeSessionLink both take did as Long, so one
        ''' identifier value can be passed to either without conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetCollabrativeSession", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCollabrativeSession(ByVal did As Long) As System.Xml.XmlNode
            ' The single did is the only request content apart from the SOAP envelope the base
            ' class builds.
            Dim results() As Object = Me.Invoke("GetCollabrativeSession", New Object() {did})
            ' The result is Nothing when the response carries no return element, so callers check
            ' before reading child nodes.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetCollabrativeSessionAsync(ByVal did As Long)
            ' Convenience form that forwards with Nothing as state.
            Me.GetCollabrativeSessionAsync(did, Nothing)
        End Sub
        
        ''' <summary>
        ''' A boxed did such as 7 works as userState. Two pending calls both passing 7 would count
        ''' as the same state, because boxed Long values with the same number are equal.
        ''' </summary>
        Public Overloads Sub GetCollabrativeSessionAsync(ByVal did As Long, ByVal userState As Object)
            If (Me.GetCollabrativeSessionOperationCompleted Is Nothing) Then
                Me.GetCollabrativeSessionOperationCompleted = AddressOf Me.OnGetCollabrativeSessionOperationCompleted
            End If
            ' Uses the shared GetCollabrativeSessionOperationCompleted callback for every
            ' asynchronous call of this operation on this proxy.
            Me.InvokeAsync("GetCollabrativeSession", New Object() {did}, Me.GetCollabrativeSessionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCollabrativeSessionOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing delegate rather than raising blindly.
            If (Not (Me.GetCollabrativeSessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results in GetCollabrativeSessionCompletedEventArgs for the
                ' typed handler signature.
                RaiseEvent GetCollabrativeSessionCompleted(Me, New GetCollabrativeSessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' "Anotation" here and in GetPdftronAnotation must stay as spelled for the same reason,
        ''' while GetPdftronAnnotationByDocId uses the other spelling. Each name matches its own
        ''' server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SavePdftronAnotation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePdftronAnotation(ByVal sId As Long, ByVal vId As Long, ByVal XmlData() As String, ByVal roleList() As String, ByVal userId() As String) As System.Xml.XmlNode
            ' The three arrays are serialized as repeated child elements. XmlData is typed String,
            ' so any markup in it is escaped as text rather than embedded as XML.
            Dim results() As Object = Me.Invoke("SavePdftronAnotation", New Object() {sId, vId, XmlData, roleList, userId})
            ' The node is returned as received, without checking what the service put into it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The three arrays are passed on as the same array objects the caller supplied.
        ''' </summary>
        Public Overloads Sub SavePdftronAnotationAsync(ByVal sId As Long, ByVal vId As Long, ByVal XmlData() As String, ByVal roleList() As String, ByVal userId() As String)
            Me.SavePdftronAnotationAsync(sId, vId, XmlData, roleList, userId, Nothing)
        End Sub
        
        ''' <summary>
        ''' XmlData, roleList and userId are independent arrays. Nothing on the client checks their
        ''' lengths against each other, so any pairing by position is up to the caller and the
        ''' server.
        ''' </summary>
        Public Overloads Sub SavePdftronAnotationAsync(ByVal sId As Long, ByVal vId As Long, ByVal XmlData() As String, ByVal roleList() As String, ByVal userId() As String, ByVal userState As Object)
            If (Me.SavePdftronAnotationOperationCompleted Is Nothing) Then
                Me.SavePdftronAnotationOperationCompleted = AddressOf Me.OnSavePdftronAnotationOperationCompleted
            End If
            ' The parameter order sId, vId, XmlData, roleList, userId must match the blocking
            ' call's array and the signature.
            Me.InvokeAsync("SavePdftronAnotation", New Object() {sId, vId, XmlData, roleList, userId}, Me.SavePdftronAnotationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completes SavePdftronAnotationAsync calls only.
        ''' </summary>
        Private Sub OnSavePdftronAnotationOperationCompleted(ByVal arg As Object)
            ' With no subscriber, even a failed save is dropped silently here.
            If (Not (Me.SavePdftronAnotationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any fault or transport failure of the save, in place of the
                ' exception the blocking call would throw.
                RaiseEvent SavePdftronAnotationCompleted(Me, New SavePdftronAnotationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetPdftronAnotation takes vId as Long, the same type SavePdftronAnotation uses, plus
        ''' groupList as a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetPdftronAnotation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPdftronAnotation(ByVal vId As Long, ByVal groupList() As String) As System.Xml.XmlNode
            ' An empty groupList still produces a groupList element, just with no child items.
            Dim results() As Object = Me.Invoke("GetPdftronAnotation", New Object() {vId, groupList})
            ' The cast yields Nothing when the response has no return element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetPdftronAnotationAsync(ByVal vId As Long, ByVal groupList() As String)
            ' Forwards with Nothing as state.
            Me.GetPdftronAnotationAsync(vId, groupList, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the way to match a completion to the vId and groupList that were sent.
        ''' </summary>
        Public Overloads Sub GetPdftronAnotationAsync(ByVal vId As Long, ByVal groupList() As String, ByVal userState As Object)
            If (Me.GetPdftronAnotationOperationCompleted Is Nothing) Then
                Me.GetPdftronAnotationOperationCompleted = AddressOf Me.OnGetPdftronAnotationOperationCompleted
            End If
            ' The same array shape as in GetPdftronAnotation, vId first and groupList second, is
            ' required here.
            Me.InvokeAsync("GetPdftronAnotation", New Object() {vId, groupList}, Me.GetPdftronAnotationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPdftronAnotationOperationCompleted(ByVal arg As Object)
            ' Dropped silently without a subscriber, as with the other operations.
            If (Not (Me.GetPdftronAnotationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetPdftronAnotationCompletedEventArgs from the base-class result set.
                RaiseEvent GetPdftronAnotationCompleted(Me, New GetPdftronAnotationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here sId is a String, whereas SavePdftronAnotation takes sId as Long. Callers convert
        ''' between the two forms themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetPdftronAnnotationByDocId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPdftronAnnotationByDocId(ByVal sId As String) As System.Data.DataTable
            ' The one-slot array carries sId unchanged. No trimming or numeric check is applied
            ' before sending.
            Dim results() As Object = Me.Invoke("GetPdftronAnnotationByDocId", New Object() {sId})
            ' The DataTable is rebuilt from the schema and rows carried in the response. It is
            ' Nothing when the response has no table.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetPdftronAnnotationByDocIdAsync(ByVal sId As String)
            ' Forwards with Nothing as state.
            Me.GetPdftronAnnotationByDocIdAsync(sId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completions are matched to requests through userState, for example by passing the same
        ''' sId string.
        ''' </summary>
        Public Overloads Sub GetPdftronAnnotationByDocIdAsync(ByVal sId As String, ByVal userState As Object)
            If (Me.GetPdftronAnnotationByDocIdOperationCompleted Is Nothing) Then
                Me.GetPdftronAnnotationByDocIdOperationCompleted = AddressOf Me.OnGetPdftronAnnotationByDocIdOperationCompleted
            End If
            ' The DataTable is rebuilt only when the completion is processed, not here, since this
            ' call returns at once.
            Me.InvokeAsync("GetPdftronAnnotationByDocId", New Object() {sId}, Me.GetPdftronAnnotationByDocIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPdftronAnnotationByDocIdOperationCompleted(ByVal arg As Object)
            ' No handler means the table, or the error, is discarded.
            If (Not (Me.GetPdftronAnnotationByDocIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array holding the DataTable is passed through without conversion.
                RaiseEvent GetPdftronAnnotationByDocIdCompleted(Me, New GetPdftronAnnotationByDocIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MergeDocument returns a plain String rather than a node, so the result needs no XML
        ''' navigation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MergeDocument", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MergeDocument(ByVal sIds As String, ByVal groupDocId As String, ByVal groupDocName As String, ByVal fId As String) As String
            ' The order is sIds, groupDocId, groupDocName, fId. All four are Strings, so swapping
            ' two still compiles, and a position mistake only shows at the server.
            Dim results() As Object = Me.Invoke("MergeDocument", New Object() {sIds, groupDocId, groupDocName, fId})
            ' CType from Object to String goes through the Visual Basic conversion runtime. A
            ' Nothing result stays Nothing rather than becoming an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MergeDocumentAsync(ByVal sIds As String, ByVal groupDocId As String, ByVal groupDocName As String, ByVal fId As String)
            ' Forwards with Nothing as state.
            Me.MergeDocumentAsync(sIds, groupDocId, groupDocName, fId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four string arguments plus state. The state comes back unchanged in
        ''' MergeDocumentCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub MergeDocumentAsync(ByVal sIds As String, ByVal groupDocId As String, ByVal groupDocName As String, ByVal fId As String, ByVal userState As Object)
            If (Me.MergeDocumentOperationCompleted Is Nothing) Then
                Me.MergeDocumentOperationCompleted = AddressOf Me.OnMergeDocumentOperationCompleted
            End If
            ' The array must keep the same order as in MergeDocument, since both resolve against
            ' the same metadata.
            Me.InvokeAsync("MergeDocument", New Object() {sIds, groupDocId, groupDocName, fId}, Me.MergeDocumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnMergeDocumentOperationCompleted(ByVal arg As Object)
            ' MergeDocumentCompletedEvent is the backing delegate of MergeDocumentCompleted and is
            ' Nothing without subscribers.
            If (Not (Me.MergeDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result stays inside Results until the typed args expose it.
                RaiseEvent MergeDocumentCompleted(Me, New MergeDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' worksheetNum is an Integer, sent as xs:int, so callers cannot pass values outside the
        ''' Integer range. The other four parameters are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MailMerge", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MailMerge(ByVal fId As String, ByVal sIds As String, ByVal fileName As String, ByVal mandatoryFields As String, ByVal worksheetNum As Integer) As System.Xml.XmlNode
            ' sIds, fileName and mandatoryFields are sent as single strings exactly as given. No
            ' splitting or checking of their contents happens on the client.
            Dim results() As Object = Me.Invoke("MailMerge", New Object() {fId, sIds, fileName, mandatoryFields, worksheetNum})
            ' The node comes back unexamined. Any report of mandatory fields that failed would sit
            ' inside it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MailMergeAsync(ByVal fId As String, ByVal sIds As String, ByVal fileName As String, ByVal mandatoryFields As String, ByVal worksheetNum As Integer)
            ' Forwards with Nothing as state.
            Me.MailMergeAsync(fId, sIds, fileName, mandatoryFields, worksheetNum, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five data arguments plus state. worksheetNum is the only value type among them.
        ''' </summary>
        Public Overloads Sub MailMergeAsync(ByVal fId As String, ByVal sIds As String, ByVal fileName As String, ByVal mandatoryFields As String, ByVal worksheetNum As Integer, ByVal userState As Object)
            If (Me.MailMergeOperationCompleted Is Nothing) Then
                Me.MailMergeOperationCompleted = AddressOf Me.OnMailMergeOperationCompleted
            End If
            ' worksheetNum is boxed into the Object array. A value of 2 becomes a boxed Integer
            ' and is written as the text 2.
            Me.InvokeAsync("MailMerge", New Object() {fId, sIds, fileName, mandatoryFields, worksheetNum}, Me.MailMergeOperationCompleted, userState)
        End Sub
        
        Private Sub OnMailMergeOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the merge result is discarded.
            If (Not (Me.MailMergeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds MailMergeCompletedEventArgs from the base-class result set.
                RaiseEvent MailMergeCompleted(Me, New MailMergeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetReports is the only operation in this file with a Boolean parameter. True and False
        ''' are written as true and false in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetReports", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReports(ByVal expression As String, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' expression and sortField pass through unchanged apart from XML text escaping.
            ' sortAsc is sent as an xs:boolean.
            Dim results() As Object = Me.Invoke("GetReports", New Object() {expression, sortField, sortAsc})
            ' The cast yields Nothing when the response carries no return element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetReportsAsync(ByVal expression As String, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Forwards with Nothing as state.
            Me.GetReportsAsync(expression, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing the expression string as userState lets a handler match results to queries. Two
        ''' pending calls with equal strings count as the same state.
        ''' </summary>
        Public Overloads Sub GetReportsAsync(ByVal expression As String, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetReportsOperationCompleted Is Nothing) Then
                Me.GetReportsOperationCompleted = AddressOf Me.OnGetReportsOperationCompleted
            End If
            ' sortAsc is boxed into the array. The order expression, sortField, sortAsc must match
            ' GetReports.
            Me.InvokeAsync("GetReports", New Object() {expression, sortField, sortAsc}, Me.GetReportsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReportsOperationCompleted(ByVal arg As Object)
            ' GetReportsCompletedEvent is Nothing until a handler is attached.
            If (Not (Me.GetReportsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into
                ' GetReportsCompletedEventArgs.
                RaiseEvent GetReportsCompleted(Me, New GetReportsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetReportRoleList takes only rId as Long. AddRoleToReport and RemoveRoleFromReport take
        ''' the same rId type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetReportRoleList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReportRoleList(ByVal rId As Long) As System.Xml.XmlNode
            ' One-element array for the single rId parameter.
            Dim results() As Object = Me.Invoke("GetReportRoleList", New Object() {rId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetReportRoleListAsync(ByVal rId As Long)
            ' Forwards with Nothing as state.
            Me.GetReportRoleListAsync(rId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState, such as the boxed rId, identifies which report a completion belongs to.
        ''' </summary>
        Public Overloads Sub GetReportRoleListAsync(ByVal rId As Long, ByVal userState As Object)
            If (Me.GetReportRoleListOperationCompleted Is Nothing) Then
                Me.GetReportRoleListOperationCompleted = AddressOf Me.OnGetReportRoleListOperationCompleted
            End If
            ' Returns at once. The role list arrives through GetReportRoleListCompleted.
            Me.InvokeAsync("GetReportRoleList", New Object() {rId}, Me.GetReportRoleListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReportRoleListOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when no handler is attached.
            If (Not (Me.GetReportRoleListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetReportRoleListCompletedEventArgs from the base-class result set.
                RaiseEvent GetReportRoleListCompleted(Me, New GetReportRoleListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AddRoleToReport sends rId as Long and the roles as one String. Several roles have to be
        ''' combined by the caller into that single string in whatever form the server reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddRoleToReport", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddRoleToReport(ByVal rId As Long, ByVal roleSUIDList As String, ByVal functionLevelId As String) As String
            ' The order rId, roleSUIDList, functionLevelId must match the signature. The two
            ' String arguments can be swapped without a compile error.
            Dim results() As Object = Me.Invoke("AddRoleToReport", New Object() {rId, roleSUIDList, functionLevelId})
            ' A Nothing response stays Nothing after the conversion.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AddRoleToReportAsync(ByVal rId As Long, ByVal roleSUIDList As String, ByVal functionLevelId As String)
            ' Forwards with Nothing as state.
            Me.AddRoleToReportAsync(rId, roleSUIDList, functionLevelId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Add and remove calls for the same report can be pending together. Distinct userState
        ''' objects tell their completions apart.
        ''' </summary>
        Public Overloads Sub AddRoleToReportAsync(ByVal rId As Long, ByVal roleSUIDList As String, ByVal functionLevelId As String, ByVal userState As Object)
            If (Me.AddRoleToReportOperationCompleted Is Nothing) Then
                Me.AddRoleToReportOperationCompleted = AddressOf Me.OnAddRoleToReportOperationCompleted
            End If
            ' The array order matches AddRoleToReport's blocking call.
            Me.InvokeAsync("AddRoleToReport", New Object() {rId, roleSUIDList, functionLevelId}, Me.AddRoleToReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddRoleToReportOperationCompleted(ByVal arg As Object)
            ' AddRoleToReportCompletedEvent is Nothing without subscribers, and the outcome is
            ' then lost.
            If (Not (Me.AddRoleToReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result is carried inside Results into
                ' AddRoleToReportCompletedEventArgs.
                RaiseEvent AddRoleToReportCompleted(Me, New AddRoleToReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RemoveRoleFromReport takes rId as Long and aId as a single String, unlike
        ''' AddRoleToReport, which takes a role list and a function level.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveRoleFromReport", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveRoleFromReport(ByVal rId As Long, ByVal aId As String) As String
            ' Two-element array, rId then aId.
            Dim results() As Object = Me.Invoke("RemoveRoleFromReport", New Object() {rId, aId})
            ' A Nothing result stays Nothing through the String conversion.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RemoveRoleFromReportAsync(ByVal rId As Long, ByVal aId As String)
            ' Forwards with Nothing as state.
            Me.RemoveRoleFromReportAsync(rId, aId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged in RemoveRoleFromReportCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub RemoveRoleFromReportAsync(ByVal rId As Long, ByVal aId As String, ByVal userState As Object)
            If (Me.RemoveRoleFromReportOperationCompleted Is Nothing) Then
                Me.RemoveRoleFromReportOperationCompleted = AddressOf Me.OnRemoveRoleFromReportOperationCompleted
            End If
            ' Returns before the removal reaches the server. Errors appear only in the completion
            ' args.
            Me.InvokeAsync("RemoveRoleFromReport", New Object() {rId, aId}, Me.RemoveRoleFromReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveRoleFromReportOperationCompleted(ByVal arg As Object)
            ' No subscriber means the removal's outcome is discarded.
            If (Not (Me.RemoveRoleFromReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds RemoveRoleFromReportCompletedEventArgs from the base-class result set.
                RaiseEvent RemoveRoleFromReportCompleted(Me, New RemoveRoleFromReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SetUnlockEmail takes only dId as Long. The returned String is all the caller gets back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SetUnlockEmail", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetUnlockEmail(ByVal dId As Long) As String
            ' A fault from the service is thrown at this line as SoapException, before any string
            ' is returned.
            Dim results() As Object = Me.Invoke("SetUnlockEmail", New Object() {dId})
            ' The converted result is Nothing when the response has no return element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SetUnlockEmailAsync(ByVal dId As Long)
            ' Forwards with Nothing as state.
            Me.SetUnlockEmailAsync(dId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState, such as the boxed dId, matches completions to documents when several calls
        ''' are pending.
        ''' </summary>
        Public Overloads Sub SetUnlockEmailAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.SetUnlockEmailOperationCompleted Is Nothing) Then
                Me.SetUnlockEmailOperationCompleted = AddressOf Me.OnSetUnlockEmailOperationCompleted
            End If
            ' The same one-element array shape as in SetUnlockEmail is required.
            Me.InvokeAsync("SetUnlockEmail", New Object() {dId}, Me.SetUnlockEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetUnlockEmailOperationCompleted(ByVal arg As Object)
            ' SetUnlockEmailCompletedEvent is Nothing until a handler is attached.
            If (Not (Me.SetUnlockEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SetUnlockEmailCompletedEventArgs from the base-class result set.
                RaiseEvent SetUnlockEmailCompleted(Me, New SetUnlockEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The lowercase initial must stay, since it is part of the request element name. The Async
        ''' methods and the OngetParentDocClassByIds handler repeat that casing, so a rename has to
        ''' cover all of them together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/getParentDocClassByIds", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getParentDocClassByIds(ByVal ids As String) As String()
            ' ids is one String, yet the result is an array. The client does no splitting, so how
            ' ids maps to result entries is decided by the server.
            Dim results() As Object = Me.Invoke("getParentDocClassByIds", New Object() {ids})
            ' The response array is cast to String(); it is Nothing when the service returns no
            ' elements, so check for Nothing before indexing.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub getParentDocClassByIdsAsync(ByVal ids As String)
            ' Forwards with Nothing as state, keeping the lowercase name so it resolves to the
            ' overload below.
            Me.getParentDocClassByIdsAsync(ids, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result array reaches the handler through getParentDocClassByIdsCompleted, raised
        ''' only if a handler is attached.
        ''' </summary>
        Public Overloads Sub getParentDocClassByIdsAsync(ByVal ids As String, ByVal userState As Object)
            If (Me.getParentDocClassByIdsOperationCompleted Is Nothing) Then
                Me.getParentDocClassByIdsOperationCompleted = AddressOf Me.OngetParentDocClassByIdsOperationCompleted
            End If
            ' The Invoke name keeps the lowercase initial. A differently cased string would not
            ' match the method metadata.
            Me.InvokeAsync("getParentDocClassByIds", New Object() {ids}, Me.getParentDocClassByIdsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetParentDocClassByIdsOperationCompleted(ByVal arg As Object)
            ' getParentDocClassByIdsCompletedEvent is the backing delegate for the lowercase event
            ' name and is Nothing without subscribers.
            If (Not (Me.getParentDocClassByIdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The array result travels untyped inside Results until
                ' getParentDocClassByIdsCompletedEventArgs exposes it.
                RaiseEvent getParentDocClassByIdsCompleted(Me, New getParentDocClassByIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetParentFolderAccess takes dId as Long, the same type SetUnlockEmail uses, so one
        ''' document identifier serves both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetParentFolderAccess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParentFolderAccess(ByVal dId As Long) As System.Xml.XmlNode
            ' This is a blocking call like the others. Faults surface as SoapException and network
            ' failures as WebException on the calling thread.
            Dim results() As Object = Me.Invoke("GetParentFolderAccess", New Object() {dId})
            ' The cast yields Nothing when the response has no return element, so callers check
            ' for Nothing before reading access data from the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
