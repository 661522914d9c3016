' Exposes remote index-card and content-base operations as methods of the IndexCards SOAP client
' proxy. Each method packs its arguments into a positional object array, hands it to the base
' SoapHttpClientProtocol, and casts the first returned element to an XmlNode. Most operations come
' in three forms: a blocking call through Invoke, two Async overloads where the shorter one
' forwards Nothing as userState, and a private completion handler. On the Async path a callback
' delegate is stored lazily in a per-operation field and passed to InvokeAsync, and that callback
' raises the matching Completed event with typed arguments built from InvokeCompletedEventArgs.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSIndexCards
    
    Partial Public Class IndexCards
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Declaring a VB event also creates a hidden UpdateLookupItemCompletedEvent field that
        ''' stays Nothing until a handler is attached, which is what the On...OperationCompleted
        ''' handlers below test before raising.
        ''' </summary>
        Public Event UpdateLookupItemCompleted As UpdateLookupItemCompletedEventHandler
        
        ''' <summary>
        ''' Like the event above, this has a hidden DeleteLookupItemCompletedEvent field that is
        ''' Nothing while no handler is attached.
        ''' </summary>
        Public Event DeleteLookupItemCompleted As DeleteLookupItemCompletedEventHandler
        
        ''' <summary>
        ''' The first string is sent as the SOAPAction header. Literal use with Wrapped parameters
        ''' puts one element named after the operation, in the request namespace, into the SOAP
        ''' body, with one child per parameter; the reply is read from the matching response
        ''' wrapper. Every operation in this class repeats these settings, so a namespace change
        ''' must be made on each attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllIndexCards", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllIndexCards() As System.Xml.XmlNode
            ' Invoke finds this method's SOAP attribute through the name string, so the string
            ' must match the method name exactly. New Object(-1) {} is a zero-length array because
            ' -1 is its upper bound, and it matches the empty parameter list. A SOAP fault from
            ' the server is thrown from this call as a SoapException.
            Dim results() As Object = Me.Invoke("GetAllIndexCards", New Object(-1) {})
            ' Index 0 of the results array holds the deserialized return value, typed from this
            ' method's XmlNode return type, so the cast matches what the serializer produced.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Gives callers a form without a userState; the completion event then reports Nothing as
        ''' its UserState.
        ''' </summary>
        Public Overloads Sub GetAllIndexCardsAsync()
            Me.GetAllIndexCardsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllIndexCardsAsync(ByVal userState As Object)
            ' The delegate is created only on the first async call and then reused from the field,
            ' so later calls skip this allocation.
            If (Me.GetAllIndexCardsOperationCompleted Is Nothing) Then
                Me.GetAllIndexCardsOperationCompleted = AddressOf Me.OnGetAllIndexCardsOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback runs after the reply arrives and is posted
            ' through the caller's synchronization context, so on a UI thread the Completed event
            ' is raised on that thread. The userState is handed back in the event arguments so a
            ' handler can tell overlapping calls apart.
            Me.InvokeAsync("GetAllIndexCards", New Object(-1) {}, Me.GetAllIndexCardsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllIndexCardsOperationCompleted(ByVal arg As Object)
            ' The hidden event field is Nothing when no handler is attached, and in that case the
            ' result, error or cancellation is dropped without any notice.
            If (Not (Me.GetAllIndexCardsCompletedEvent) Is Nothing) Then
                ' The callback receives a plain Object because it is a SendOrPostCallback, so it
                ' is cast back to the completion arguments that InvokeAsync supplied.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, Error, Cancelled flag and UserState are copied into the
                ' typed arguments unchanged. A handler should check Error and Cancelled before it
                ' uses the result.
                RaiseEvent GetAllIndexCardsCompleted(Me, New GetAllIndexCardsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllIndexCardsAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllIndexCardsAdv(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The five values are sent positionally in declaration order. For example, ("x", 20,
            ' 10, "name", True) becomes {"x", 20L, 10L, "name", True}, and offset and count go out
            ' as longs because the parameters are Long. Reordering this array without changing the
            ' signature would put values under the wrong element names.
            Dim results() As Object = Me.Invoke("GetAllIndexCardsAdv", New Object() {expression, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllIndexCardsAdvAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Forwards to the full overload with Nothing as userState, keeping the five query
            ' values in the same order.
            Me.GetAllIndexCardsAdvAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        Public Overloads Sub GetAllIndexCardsAdvAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetAllIndexCardsAdvOperationCompleted Is Nothing) Then
                Me.GetAllIndexCardsAdvOperationCompleted = AddressOf Me.OnGetAllIndexCardsAdvOperationCompleted
            End If
            ' The argument array must list the same values in the same order as the synchronous
            ' call, because both paths map it onto the parameters of GetAllIndexCardsAdv.
            Me.InvokeAsync("GetAllIndexCardsAdv", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetAllIndexCardsAdvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllIndexCardsAdvOperationCompleted(ByVal arg As Object)
            ' With no handler attached to GetAllIndexCardsAdvCompleted, the paged result is
            ' discarded.
            If (Not (Me.GetAllIndexCardsAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllIndexCardsAdvCompleted(Me, New GetAllIndexCardsAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllIndexCardsOf", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllIndexCardsOf(ByVal cardLevel As Integer) As System.Xml.XmlNode
            ' cardLevel is an Integer here and is boxed into the array. CreateIndexCard takes its
            ' cardLevel as a String, so callers pass different types to the two operations.
            Dim results() As Object = Me.Invoke("GetAllIndexCardsOf", New Object() {cardLevel})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllIndexCardsOfAsync(ByVal cardLevel As Integer)
            Me.GetAllIndexCardsOfAsync(cardLevel, Nothing)
        End Sub
        
        Public Overloads Sub GetAllIndexCardsOfAsync(ByVal cardLevel As Integer, ByVal userState As Object)
            If (Me.GetAllIndexCardsOfOperationCompleted Is Nothing) Then
                ' Same lazy setup as the other operations: the field is filled once and then
                ' reused for every later GetAllIndexCardsOf call.
                Me.GetAllIndexCardsOfOperationCompleted = AddressOf Me.OnGetAllIndexCardsOfOperationCompleted
            End If
            Me.InvokeAsync("GetAllIndexCardsOf", New Object() {cardLevel}, Me.GetAllIndexCardsOfOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllIndexCardsOfOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllIndexCardsOfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllIndexCardsOfCompleted(Me, New GetAllIndexCardsOfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllIndexCardsForQuery", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllIndexCardsForQuery(ByVal fId As Integer) As System.Xml.XmlNode
            ' The single Integer fId is the only element of the argument array and is serialized
            ' as an int under the element name fId.
            Dim results() As Object = Me.Invoke("GetAllIndexCardsForQuery", New Object() {fId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllIndexCardsForQueryAsync(ByVal fId As Integer)
            Me.GetAllIndexCardsForQueryAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub GetAllIndexCardsForQueryAsync(ByVal fId As Integer, ByVal userState As Object)
            If (Me.GetAllIndexCardsForQueryOperationCompleted Is Nothing) Then
                Me.GetAllIndexCardsForQueryOperationCompleted = AddressOf Me.OnGetAllIndexCardsForQueryOperationCompleted
            End If
            ' InvokeAsync uses the same operation name string as the synchronous call, so both
            ' must change together if the method is renamed.
            Me.InvokeAsync("GetAllIndexCardsForQuery", New Object() {fId}, Me.GetAllIndexCardsForQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllIndexCardsForQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllIndexCardsForQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllIndexCardsForQueryCompleted(Me, New GetAllIndexCardsForQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetIndexCards", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexCards() As System.Xml.XmlNode
            ' Like GetAllIndexCards, this operation takes no arguments and sends an empty
            ' parameter array.
            Dim results() As Object = Me.Invoke("GetIndexCards", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetIndexCardsAsync()
            Me.GetIndexCardsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetIndexCardsAsync(ByVal userState As Object)
            If (Me.GetIndexCardsOperationCompleted Is Nothing) Then
                Me.GetIndexCardsOperationCompleted = AddressOf Me.OnGetIndexCardsOperationCompleted
            End If
            ' The operation name and the empty array repeat the synchronous call so that the same
            ' SOAP message is sent.
            Me.InvokeAsync("GetIndexCards", New Object(-1) {}, Me.GetIndexCardsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIndexCardsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIndexCardsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIndexCardsCompleted(Me, New GetIndexCardsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetIndexCardByName", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexCardByName(ByVal name As String) As System.Xml.XmlNode
            ' A name of Nothing is still placed in the array; how the serializer and server treat
            ' a missing name element is outside this method.
            Dim results() As Object = Me.Invoke("GetIndexCardByName", New Object() {name})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetIndexCardByNameAsync(ByVal name As String)
            Me.GetIndexCardByNameAsync(name, Nothing)
        End Sub
        
        Public Overloads Sub GetIndexCardByNameAsync(ByVal name As String, ByVal userState As Object)
            If (Me.GetIndexCardByNameOperationCompleted Is Nothing) Then
                Me.GetIndexCardByNameOperationCompleted = AddressOf Me.OnGetIndexCardByNameOperationCompleted
            End If
            ' The name string travels unchanged; the proxy does not trim or validate it.
            Me.InvokeAsync("GetIndexCardByName", New Object() {name}, Me.GetIndexCardByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIndexCardByNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIndexCardByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIndexCardByNameCompleted(Me, New GetIndexCardByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetIndexCardById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexCardById(ByVal iId As Long) As System.Xml.XmlNode
            ' iId is a Long, so it is sent as a long; callers holding an Integer id get a widening
            ' conversion here.
            Dim results() As Object = Me.Invoke("GetIndexCardById", New Object() {iId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetIndexCardByIdAsync(ByVal iId As Long)
            Me.GetIndexCardByIdAsync(iId, Nothing)
        End Sub
        
        Public Overloads Sub GetIndexCardByIdAsync(ByVal iId As Long, ByVal userState As Object)
            If (Me.GetIndexCardByIdOperationCompleted Is Nothing) Then
                Me.GetIndexCardByIdOperationCompleted = AddressOf Me.OnGetIndexCardByIdOperationCompleted
            End If
            ' The Long iId is boxed into the array for the asynchronous request exactly as in the
            ' blocking one.
            Me.InvokeAsync("GetIndexCardById", New Object() {iId}, Me.GetIndexCardByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIndexCardByIdOperationCompleted(ByVal arg As Object)
            ' Without a handler on GetIndexCardByIdCompleted, the looked-up card is never
            ' delivered.
            If (Not (Me.GetIndexCardByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIndexCardByIdCompleted(Me, New GetIndexCardByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateIndexCardCloud", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateIndexCardCloud(ByVal name As String, ByVal desc As String) As System.Xml.XmlNode
            ' name and desc are sent as two string elements in that order; the returned node
            ' carries whatever the server replies for the create.
            Dim results() As Object = Me.Invoke("CreateIndexCardCloud", New Object() {name, desc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateIndexCardCloudAsync(ByVal name As String, ByVal desc As String)
            Me.CreateIndexCardCloudAsync(name, desc, Nothing)
        End Sub
        
        Public Overloads Sub CreateIndexCardCloudAsync(ByVal name As String, ByVal desc As String, ByVal userState As Object)
            If (Me.CreateIndexCardCloudOperationCompleted Is Nothing) Then
                Me.CreateIndexCardCloudOperationCompleted = AddressOf Me.OnCreateIndexCardCloudOperationCompleted
            End If
            ' The same two strings in the same order are queued for the asynchronous create.
            Me.InvokeAsync("CreateIndexCardCloud", New Object() {name, desc}, Me.CreateIndexCardCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateIndexCardCloudOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateIndexCardCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateIndexCardCloudCompleted(Me, New CreateIndexCardCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateIndexCard", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateIndexCard(ByVal oid As Long, ByVal name As String, ByVal cardLevel As String, ByVal desc As String, ByVal ruleId As String, ByVal parentId As String, ByVal contentBaseId As String) As System.Xml.XmlNode
            ' Seven values go out positionally: oid as a long, then name, cardLevel, desc, ruleId,
            ' parentId and contentBaseId all as strings. Numeric ids for the last four must
            ' therefore be formatted as text by the caller, and their order here must follow the
            ' signature.
            Dim results() As Object = Me.Invoke("CreateIndexCard", New Object() {oid, name, cardLevel, desc, ruleId, parentId, contentBaseId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateIndexCardAsync(ByVal oid As Long, ByVal name As String, ByVal cardLevel As String, ByVal desc As String, ByVal ruleId As String, ByVal parentId As String, ByVal contentBaseId As String)
            ' All seven create values are forwarded unchanged, with Nothing added as the eighth
            ' argument for userState.
            Me.CreateIndexCardAsync(oid, name, cardLevel, desc, ruleId, parentId, contentBaseId, Nothing)
        End Sub
        
        Public Overloads Sub CreateIndexCardAsync(ByVal oid As Long, ByVal name As String, ByVal cardLevel As String, ByVal desc As String, ByVal ruleId As String, ByVal parentId As String, ByVal contentBaseId As String, ByVal userState As Object)
            If (Me.CreateIndexCardOperationCompleted Is Nothing) Then
                Me.CreateIndexCardOperationCompleted = AddressOf Me.OnCreateIndexCardOperationCompleted
            End If
            ' The asynchronous create repeats the exact seven-element order of the blocking call;
            ' changing one array without the other would send different messages for the same
            ' arguments.
            Me.InvokeAsync("CreateIndexCard", New Object() {oid, name, cardLevel, desc, ruleId, parentId, contentBaseId}, Me.CreateIndexCardOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateIndexCardOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateIndexCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments carry the server's reply to the create, or the error if the
                ' request failed.
                RaiseEvent CreateIndexCardCompleted(Me, New CreateIndexCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllContentBases", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllContentBases() As System.Xml.XmlNode
            ' Takes no arguments, so only the wrapper element for the operation is sent.
            Dim results() As Object = Me.Invoke("GetAllContentBases", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllContentBasesAsync()
            Me.GetAllContentBasesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllContentBasesAsync(ByVal userState As Object)
            If (Me.GetAllContentBasesOperationCompleted Is Nothing) Then
                Me.GetAllContentBasesOperationCompleted = AddressOf Me.OnGetAllContentBasesOperationCompleted
            End If
            ' The empty array and operation name match the blocking GetAllContentBases call.
            Me.InvokeAsync("GetAllContentBases", New Object(-1) {}, Me.GetAllContentBasesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllContentBasesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllContentBasesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers on GetAllContentBasesCompleted receive the node list result through the
                ' typed event arguments.
                RaiseEvent GetAllContentBasesCompleted(Me, New GetAllContentBasesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateIndexCardCloud", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateIndexCardCloud(ByVal iId As Long, ByVal name As String, ByVal desc As String) As System.Xml.XmlNode
            ' iId identifies the cloud to change and name and desc carry the new values. The three
            ' are sent in that order as a long followed by two strings.
            Dim results() As Object = Me.Invoke("UpdateIndexCardCloud", New Object() {iId, name, desc})
            ' As with every operation here, the reply's first element is the XmlNode the server
            ' returned for the update.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
