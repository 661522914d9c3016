' Client-side calls for updating, discarding, publishing, finalizing, deleting, moving and copying
' documents on a SOAP web service, all built on the base class's Invoke and InvokeAsync. Each
' operation has the same shape. A blocking function sends its arguments as an object array and
' casts element 0 of the reply. A short async overload forwards with a Nothing userState, and a
' full async overload creates a completion delegate on first use and starts the call. A private
' callback then turns the base class's completion data into a typed event. The operation name
' string and the order of the array must match the blocking method that carries the SOAP
' attribute, because the base class finds serialization metadata by that name and maps array slots
' to its parameters by position.
Imports System
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace WSDocuments
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        Public Overloads Sub UpdateDocumentXmlAsync(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal xmlString As String)
            ' Passing Nothing as userState means this call cannot be picked out later by its
            ' state, for example with CancelAsync, and its completion event reports Nothing in
            ' UserState. Callers running several UpdateDocumentXml calls at once should use the
            ' other overload with a distinct state object for each call.
            Me.UpdateDocumentXmlAsync(dId, name, desc, propsText, xmlString, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateDocumentXmlAsync(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal xmlString As String, ByVal userState As Object)
            ' The delegate is created only on first use and then kept in the field, so every later
            ' call of this operation hands the same callback to the base class instead of
            ' allocating a new one.
            If (Me.UpdateDocumentXmlOperationCompleted Is Nothing) Then
                Me.UpdateDocumentXmlOperationCompleted = AddressOf Me.OnUpdateDocumentXmlOperationCompleted
            End If
            ' Array order is the wire order: dId, name, desc, propsText, xmlString. Swapping name
            ' and desc would still compile, since both are strings, but each value would be sent
            ' under the other's element.
            Me.InvokeAsync("UpdateDocumentXml", New Object() {dId, name, desc, propsText, xmlString}, Me.UpdateDocumentXmlOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the base class finishes the call. arg is the InvokeCompletedEventArgs built by
        ''' the base class, holding the result array, any exception, the cancelled flag and the
        ''' caller's userState.
        ''' </summary>
        Private Sub OnUpdateDocumentXmlOperationCompleted(ByVal arg As Object)
            ' UpdateDocumentXmlCompletedEvent is the hidden backing field VB creates for the
            ' UpdateDocumentXmlCompleted event. Checking it skips building event arguments when no
            ' handler is attached, because RaiseEvent would then do nothing anyway.
            If (Not (Me.UpdateDocumentXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed into the typed event
                ' arguments unchanged. When Error is set or Cancelled is true, the results may
                ' hold no usable reply, so handlers should check those two first.
                RaiseEvent UpdateDocumentXmlCompleted(Me, New UpdateDocumentXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateDocument", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function UpdateDocument(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte) As System.Xml.XmlNode
            ' Blocks the calling thread until the server replies, and a SOAP fault or transport
            ' failure surfaces here as an exception rather than as a return value. contents is
            ' sent as base64 text, so 3,000 bytes of content become 4,000 characters in the
            ' request.
            Dim results() As Object = Me.Invoke("UpdateDocument", New Object() {dId, name, desc, props, contents})
            ' Element 0 holds the return value. If the server sends no node, Nothing passes
            ' through CType unchanged, because XmlNode is a reference type.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateDocumentAsync(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal contents() As Byte)
            ' Forwards all five values in the same order and supplies Nothing as userState, so the
            ' completion event cannot tell this call apart from other UpdateDocument calls started
            ' the same way.
            Me.UpdateDocumentAsync(dId, name, desc, props, contents, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateDocumentAsync(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal contents() As Byte, ByVal userState As Object)
            ' Only a Nothing check guards this field, with no lock. Two threads starting the first
            ' call together may each create a delegate, which is harmless because both point at
            ' the same method.
            If (Me.UpdateDocumentOperationCompleted Is Nothing) Then
                Me.UpdateDocumentOperationCompleted = AddressOf Me.OnUpdateDocumentOperationCompleted
            End If
            ' This async overload carries no base64 attribute on contents. Encoding follows the
            ' blocking UpdateDocument method, which the base class looks up by the name given
            ' here, so renaming that method without changing this string breaks the call.
            Me.InvokeAsync("UpdateDocument", New Object() {dId, name, desc, props, contents}, Me.UpdateDocumentOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion can finish on a worker thread. The base class posts this callback through the
        ''' synchronization context captured when InvokeAsync started, so a call started on a UI
        ''' thread has its handlers run on that thread.
        ''' </summary>
        Private Sub OnUpdateDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each operation has its own event-argument type, so a handler attached to
                ' UpdateDocumentCompleted never receives completions of UpdateMail or the other
                ' calls, even though all of them share one base-class mechanism.
                RaiseEvent UpdateDocumentCompleted(Me, New UpdateDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateMail", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function UpdateMail(
                                   ByVal dId As Long,
                                   ByVal name As String,
                                   ByVal desc As String,
                                   ByVal props As System.Xml.XmlNode,
                                   <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte,
                                   ByVal mailProp As System.Xml.XmlNode
                                       ) As System.Xml.XmlNode
            ' mailProp comes sixth, after contents. Like props, it is an XmlNode sent with literal
            ' use inside the wrapper element, so its child elements reach the server as markup
            ' rather than as escaped text.
            Dim results() As Object = Me.Invoke("UpdateMail", New Object() {dId, name, desc, props, contents, mailProp})
            ' Like the other Update calls, UpdateMail returns an XmlNode, so callers inspect the
            ' reply's structure rather than a plain string as the Move and Copy calls return.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateMailAsync(
                                             ByVal dId As Long,
                                             ByVal name As String,
                                             ByVal desc As String,
                                             ByVal props As System.Xml.XmlNode,
                                             ByVal contents() As Byte,
                                             ByVal mailProp As System.Xml.XmlNode
                                             )
            ' The Nothing userState means this mail update cannot be cancelled by state and shows
            ' no state in its completion event.
            Me.UpdateMailAsync(dId, name, desc, props, contents, mailProp, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateMailAsync(
                                             ByVal dId As Long,
                                             ByVal name As String,
                                             ByVal desc As String,
                                             ByVal props As System.Xml.XmlNode,
                                             ByVal contents() As Byte,
                                             ByVal mailProp As System.Xml.XmlNode,
                                             ByVal userState As Object
                                             )
            ' Shares no delegate with UpdateDocument: each operation keeps its own completion
            ' field, so the callback for one never raises the other's event.
            If (Me.UpdateMailOperationCompleted Is Nothing) Then
                Me.UpdateMailOperationCompleted = AddressOf Me.OnUpdateMailOperationCompleted
            End If
            ' Six values go out in signature order, ending with mailProp. Dropping mailProp or
            ' moving it ahead of contents would misalign every following slot with the blocking
            ' method's parameters.
            Me.InvokeAsync("UpdateMail", New Object() {dId, name, desc, props, contents, mailProp}, Me.UpdateMailOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once per finished UpdateMail call, whether it succeeded, failed or was cancelled;
        ''' the three cases differ only in the Error and Cancelled values passed on below.
        ''' </summary>
        Private Sub OnUpdateMailOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the completion is dropped silently, so a caller that needs the
            ' reply or the error must attach a handler before starting the call.
            If (Not (Me.UpdateMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four base-class values are handed over in the order the event-argument
                ' constructor expects: results, error, cancelled flag and user state.
                RaiseEvent UpdateMailCompleted(
                                               Me,
                                               New UpdateMailCompletedEventArgs(invokeArgs.Results,
                                                                                invokeArgs.Error,
                                                                                invokeArgs.Cancelled,
                                                                                invokeArgs.UserState
                                                                                ))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateDocumentWithPreview", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function UpdateDocumentWithPreview(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal previewContent() As Byte) As System.Xml.XmlNode
            ' previewContent is a second byte array, base64 encoded separately from contents, and
            ' both travel in one request. For example, a 6,000,000-byte document with a
            ' 300,000-byte preview sends about 8,400,000 characters of base64 text.
            Dim results() As Object = Me.Invoke("UpdateDocumentWithPreview", New Object() {dId, name, desc, props, contents, previewContent})
            ' The same cast pattern as UpdateDocument: the XmlNode reply or Nothing, with faults
            ' raised as exceptions before this line is reached.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub UpdateDocumentWithPreviewAsync(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal contents() As Byte, ByVal previewContent() As Byte)
            ' Keeps the argument order of the blocking call, with contents before previewContent;
            ' both are byte arrays, so swapping them would compile and silently exchange document
            ' and preview.
            Me.UpdateDocumentWithPreviewAsync(dId, name, desc, props, contents, previewContent, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub UpdateDocumentWithPreviewAsync(ByVal dId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal contents() As Byte, ByVal previewContent() As Byte, ByVal userState As Object)
            ' Lazily stores the callback for this operation only; its field is independent of the
            ' UpdateDocument field, though the pattern is the same.
            If (Me.UpdateDocumentWithPreviewOperationCompleted Is Nothing) Then
                Me.UpdateDocumentWithPreviewOperationCompleted = AddressOf Me.OnUpdateDocumentWithPreviewOperationCompleted
            End If
            ' The operation name must match UpdateDocumentWithPreview exactly, because the base
            ' class resolves the SOAP action and parameter metadata from it.
            Me.InvokeAsync("UpdateDocumentWithPreview", New Object() {dId, name, desc, props, contents, previewContent}, Me.UpdateDocumentWithPreviewOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Called by the base class on the captured context after the preview update completes or
        ''' fails.
        ''' </summary>
        Private Sub OnUpdateDocumentWithPreviewOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateDocumentWithPreviewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateDocumentWithPreviewCompleted with the raw base-class values;
                ' extracting the XmlNode from Results happens in the event-argument type, not
                ' here.
                RaiseEvent UpdateDocumentWithPreviewCompleted(Me, New UpdateDocumentWithPreviewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Discard", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function Discard(ByVal dId As Long) As System.Xml.XmlNode
            ' Discard sends only the document id. The Long is written as decimal text inside its
            ' element, so 42 goes out as the content 42, and zero or negative ids are not rejected
            ' on the client.
            Dim results() As Object = Me.Invoke("Discard", New Object() {dId})
            ' Returns the server's XmlNode reply, or Nothing if it sends none.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub DiscardAsync(ByVal dId As Long)
            ' Supplies Nothing as userState, like the other short overloads.
            Me.DiscardAsync(dId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub DiscardAsync(ByVal dId As Long, ByVal userState As Object)
            ' First-use creation of the Discard callback, reused for every later DiscardAsync call
            ' on this proxy instance.
            If (Me.DiscardOperationCompleted Is Nothing) Then
                Me.DiscardOperationCompleted = AddressOf Me.OnDiscardOperationCompleted
            End If
            ' A single-element array, because Discard has one parameter; adding an element here
            ' without changing the blocking method would not match its parameter list.
            Me.InvokeAsync("Discard", New Object() {dId}, Me.DiscardOperationCompleted, userState)
        End Sub

        Private Sub OnDiscardOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler listens, so errors from an unobserved DiscardAsync
            ' call go unseen.
            If (Not (Me.DiscardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw base-class values on; reading the reply from the event arguments
                ' belongs to DiscardCompletedEventArgs.
                RaiseEvent DiscardCompleted(Me, New DiscardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DiscardAll", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function DiscardAll(ByVal dIds As String) As String
            ' DiscardAll takes one String rather than an array of ids, so how several ids are
            ' joined into that string is left to the caller and the server; this proxy sends it
            ' unchanged.
            Dim results() As Object = Me.Invoke("DiscardAll", New Object() {dIds})
            ' Unlike Discard, the reply is a String, not an XmlNode; Nothing comes back if the
            ' server sends no value.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub DiscardAllAsync(ByVal dIds As String)
            ' Forwards the id string with a Nothing userState.
            Me.DiscardAllAsync(dIds, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub DiscardAllAsync(ByVal dIds As String, ByVal userState As Object)
            ' Creates the DiscardAll callback once and keeps it for later calls.
            If (Me.DiscardAllOperationCompleted Is Nothing) Then
                Me.DiscardAllOperationCompleted = AddressOf Me.OnDiscardAllOperationCompleted
            End If
            ' The one-element array holds the whole id string, so even a long list of ids is a
            ' single SOAP parameter.
            Me.InvokeAsync("DiscardAll", New Object() {dIds}, Me.DiscardAllOperationCompleted, userState)
        End Sub

        Private Sub OnDiscardAllOperationCompleted(ByVal arg As Object)
            ' Only builds event arguments when DiscardAllCompleted has a subscriber.
            If (Not (Me.DiscardAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DiscardAllCompleted(Me, New DiscardAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Publish", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function Publish(ByVal dId As Long) As System.Xml.XmlNode
            ' Publish follows the single-id pattern. The Long covers the full 64-bit range and no
            ' check is made here, so the server decides which ids are valid.
            Dim results() As Object = Me.Invoke("Publish", New Object() {dId})
            ' The XmlNode reply is returned as sent, with no client-side inspection of its
            ' content.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub PublishAsync(ByVal dId As Long)
            ' Nothing as userState, so CancelAsync cannot target this Publish call.
            Me.PublishAsync(dId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub PublishAsync(ByVal dId As Long, ByVal userState As Object)
            ' Per-operation callback field, created on the first PublishAsync call.
            If (Me.PublishOperationCompleted Is Nothing) Then
                Me.PublishOperationCompleted = AddressOf Me.OnPublishOperationCompleted
            End If
            ' The name "Publish" selects both the SOAP action and the blocking method whose
            ' parameter list this array must match.
            Me.InvokeAsync("Publish", New Object() {dId}, Me.PublishOperationCompleted, userState)
        End Sub

        Private Sub OnPublishOperationCompleted(ByVal arg As Object)
            ' The hidden backing field of PublishCompleted is tested so that no event arguments
            ' are built when nobody listens.
            If (Not (Me.PublishCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on as they are, so a failed Publish reaches
                ' handlers as data rather than as a thrown exception.
                RaiseEvent PublishCompleted(Me, New PublishCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MarkFinal", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function MarkFinal(ByVal dId As Long) As System.Xml.XmlNode
            ' MarkFinal, like RevertFinal below, sends only the id and returns an XmlNode.
            Dim results() As Object = Me.Invoke("MarkFinal", New Object() {dId})
            ' A failed call never reaches this cast, because Invoke throws first.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub MarkFinalAsync(ByVal dId As Long)
            ' Forwards with Nothing as userState.
            Me.MarkFinalAsync(dId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MarkFinalAsync(ByVal dId As Long, ByVal userState As Object)
            ' Lazy one-time creation of the MarkFinal callback.
            If (Me.MarkFinalOperationCompleted Is Nothing) Then
                Me.MarkFinalOperationCompleted = AddressOf Me.OnMarkFinalOperationCompleted
            End If
            ' The call returns at once; its result arrives only through MarkFinalCompleted.
            Me.InvokeAsync("MarkFinal", New Object() {dId}, Me.MarkFinalOperationCompleted, userState)
        End Sub

        Private Sub OnMarkFinalOperationCompleted(ByVal arg As Object)
            ' Skips raising when there is no subscriber.
            If (Not (Me.MarkFinalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the four base-class values on unchanged.
                RaiseEvent MarkFinalCompleted(Me, New MarkFinalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RevertFinal", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function RevertFinal(ByVal dId As Long) As System.Xml.XmlNode
            ' RevertFinal takes the same Long id as MarkFinal; the two are separate SOAP actions
            ' with separate callbacks and events.
            Dim results() As Object = Me.Invoke("RevertFinal", New Object() {dId})
            ' Returns the XmlNode reply or Nothing.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub RevertFinalAsync(ByVal dId As Long)
            ' Uses Nothing as userState.
            Me.RevertFinalAsync(dId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub RevertFinalAsync(ByVal dId As Long, ByVal userState As Object)
            ' Creates the RevertFinal delegate on first use only.
            If (Me.RevertFinalOperationCompleted Is Nothing) Then
                Me.RevertFinalOperationCompleted = AddressOf Me.OnRevertFinalOperationCompleted
            End If
            ' A single-element argument array matching RevertFinal's one parameter.
            Me.InvokeAsync("RevertFinal", New Object() {dId}, Me.RevertFinalOperationCompleted, userState)
        End Sub

        Private Sub OnRevertFinalOperationCompleted(ByVal arg As Object)
            ' No handler means no event arguments are built.
            If (Not (Me.RevertFinalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands results, error, cancelled flag and state to RevertFinalCompletedEventArgs.
                RaiseEvent RevertFinalCompleted(Me, New RevertFinalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Delete", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function Delete(ByVal dId As String) As String
            ' Delete's id is a String, unlike the Long id of Discard, Publish and the other
            ' single-document calls, so callers must convert, for example passing 42 as "42". No
            ' client-side check rejects Nothing or an empty string.
            Dim results() As Object = Me.Invoke("Delete", New Object() {dId})
            ' Returns the reply as a String.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub DeleteAsync(ByVal dId As String)
            ' Forwards the string id with Nothing as userState.
            Me.DeleteAsync(dId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub DeleteAsync(ByVal dId As String, ByVal userState As Object)
            ' Keeps one Delete callback per proxy instance.
            If (Me.DeleteOperationCompleted Is Nothing) Then
                Me.DeleteOperationCompleted = AddressOf Me.OnDeleteOperationCompleted
            End If
            ' The string id is sent as given, with no parsing or trimming on the client.
            Me.InvokeAsync("Delete", New Object() {dId}, Me.DeleteOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteOperationCompleted(ByVal arg As Object)
            ' Completion of an unobserved DeleteAsync call is discarded.
            If (Not (Me.DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteCompleted with the raw completion values.
                RaiseEvent DeleteCompleted(Me, New DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MoveDocumentWithProps", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function MoveDocumentWithProps(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal propsText As String) As String
            ' newFolderId is a Long in every Move call, while the Copy calls take it as a String,
            ' so the same folder id must be passed in different types depending on the operation.
            ' para is serialized as an RDSecuMoveOption value and propsText as plain text.
            Dim results() As Object = Me.Invoke("MoveDocumentWithProps", New Object() {dId, newFolderId, para, propsText})
            ' Move calls return a String reply rather than an XmlNode.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub MoveDocumentWithPropsAsync(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal propsText As String)
            ' Forwards four values and Nothing as userState.
            Me.MoveDocumentWithPropsAsync(dId, newFolderId, para, propsText, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MoveDocumentWithPropsAsync(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal propsText As String, ByVal userState As Object)
            ' First-use creation of the MoveDocumentWithProps callback.
            If (Me.MoveDocumentWithPropsOperationCompleted Is Nothing) Then
                Me.MoveDocumentWithPropsOperationCompleted = AddressOf Me.OnMoveDocumentWithPropsOperationCompleted
            End If
            ' The order is dId, newFolderId, para, propsText; the two ids are both Long, so
            ' swapping them would compile but move the wrong item into the wrong folder.
            Me.InvokeAsync("MoveDocumentWithProps", New Object() {dId, newFolderId, para, propsText}, Me.MoveDocumentWithPropsOperationCompleted, userState)
        End Sub

        Private Sub OnMoveDocumentWithPropsOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.MoveDocumentWithPropsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion values on unchanged.
                RaiseEvent MoveDocumentWithPropsCompleted(Me, New MoveDocumentWithPropsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MoveDocumentWithPropsV2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function MoveDocumentWithPropsV2(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal propsText As String, ByVal name As String) As String
            ' V2 adds name as a fifth value after propsText. That order is the reverse of
            ' MoveDocumentWithNameAndProps, which sends name before propsText, so moving a call
            ' between the two must swap those string arguments or the server receives them mixed
            ' up.
            Dim results() As Object = Me.Invoke("MoveDocumentWithPropsV2", New Object() {dId, newFolderId, para, propsText, name})
            ' Returns the String reply or Nothing.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub MoveDocumentWithPropsV2Async(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal propsText As String, ByVal name As String)
            ' Keeps the propsText-then-name order of the blocking V2 call.
            Me.MoveDocumentWithPropsV2Async(dId, newFolderId, para, propsText, name, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MoveDocumentWithPropsV2Async(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal propsText As String, ByVal name As String, ByVal userState As Object)
            ' The V2 callback field is separate from the one for MoveDocumentWithProps.
            If (Me.MoveDocumentWithPropsV2OperationCompleted Is Nothing) Then
                Me.MoveDocumentWithPropsV2OperationCompleted = AddressOf Me.OnMoveDocumentWithPropsV2OperationCompleted
            End If
            ' The name "MoveDocumentWithPropsV2" must match the blocking method exactly; sending
            ' "MoveDocumentWithProps" with five values would not match that method's four
            ' parameters.
            Me.InvokeAsync("MoveDocumentWithPropsV2", New Object() {dId, newFolderId, para, propsText, name}, Me.MoveDocumentWithPropsV2OperationCompleted, userState)
        End Sub

        Private Sub OnMoveDocumentWithPropsV2OperationCompleted(ByVal arg As Object)
            ' Builds no event arguments without a subscriber.
            If (Not (Me.MoveDocumentWithPropsV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the V2 event with the raw base-class values.
                RaiseEvent MoveDocumentWithPropsV2Completed(Me, New MoveDocumentWithPropsV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MoveDocument", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function MoveDocument(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption) As String
            ' The plain move sends only the id, target folder and option, with no name or
            ' properties.
            Dim results() As Object = Me.Invoke("MoveDocument", New Object() {dId, newFolderId, para})
            ' Casts element 0 to String.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub MoveDocumentAsync(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption)
            ' Uses Nothing as userState.
            Me.MoveDocumentAsync(dId, newFolderId, para, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MoveDocumentAsync(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal userState As Object)
            ' One-time delegate creation for MoveDocument.
            If (Me.MoveDocumentOperationCompleted Is Nothing) Then
                Me.MoveDocumentOperationCompleted = AddressOf Me.OnMoveDocumentOperationCompleted
            End If
            ' Three values, in signature order.
            Me.InvokeAsync("MoveDocument", New Object() {dId, newFolderId, para}, Me.MoveDocumentOperationCompleted, userState)
        End Sub

        Private Sub OnMoveDocumentOperationCompleted(ByVal arg As Object)
            ' Skips raising when there is no subscriber.
            If (Not (Me.MoveDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion values to MoveDocumentCompletedEventArgs.
                RaiseEvent MoveDocumentCompleted(Me, New MoveDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MoveDocumentWithName", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function MoveDocumentWithName(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal name As String) As String
            ' Adds name as the fourth value after para, with no properties text.
            Dim results() As Object = Me.Invoke("MoveDocumentWithName", New Object() {dId, newFolderId, para, name})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub MoveDocumentWithNameAsync(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal name As String)
            ' Forwards with Nothing as userState.
            Me.MoveDocumentWithNameAsync(dId, newFolderId, para, name, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MoveDocumentWithNameAsync(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal name As String, ByVal userState As Object)
            ' Lazily creates the MoveDocumentWithName callback.
            If (Me.MoveDocumentWithNameOperationCompleted Is Nothing) Then
                Me.MoveDocumentWithNameOperationCompleted = AddressOf Me.OnMoveDocumentWithNameOperationCompleted
            End If
            ' Order is dId, newFolderId, para, name.
            Me.InvokeAsync("MoveDocumentWithName", New Object() {dId, newFolderId, para, name}, Me.MoveDocumentWithNameOperationCompleted, userState)
        End Sub

        Private Sub OnMoveDocumentWithNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.MoveDocumentWithNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises MoveDocumentWithNameCompleted with the unchanged values.
                RaiseEvent MoveDocumentWithNameCompleted(Me, New MoveDocumentWithNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MoveDocumentWithNameAndProps", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function MoveDocumentWithNameAndProps(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal name As String, ByVal propsText As String) As String
            ' Sends name before propsText, the reverse of MoveDocumentWithPropsV2.
            Dim results() As Object = Me.Invoke("MoveDocumentWithNameAndProps", New Object() {dId, newFolderId, para, name, propsText})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub MoveDocumentWithNameAndPropsAsync(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal name As String, ByVal propsText As String)
            ' Keeps the name-then-propsText order.
            Me.MoveDocumentWithNameAndPropsAsync(dId, newFolderId, para, name, propsText, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub MoveDocumentWithNameAndPropsAsync(ByVal dId As Long, ByVal newFolderId As Long, ByVal para As RDSecuMoveOption, ByVal name As String, ByVal propsText As String, ByVal userState As Object)
            If (Me.MoveDocumentWithNameAndPropsOperationCompleted Is Nothing) Then
                Me.MoveDocumentWithNameAndPropsOperationCompleted = AddressOf Me.OnMoveDocumentWithNameAndPropsOperationCompleted
            End If
            ' The array order must match the blocking method exactly, because both trailing values
            ' are strings.
            Me.InvokeAsync("MoveDocumentWithNameAndProps", New Object() {dId, newFolderId, para, name, propsText}, Me.MoveDocumentWithNameAndPropsOperationCompleted, userState)
        End Sub

        Private Sub OnMoveDocumentWithNameAndPropsOperationCompleted(ByVal arg As Object)
            If (Not (Me.MoveDocumentWithNameAndPropsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw completion values on.
                RaiseEvent MoveDocumentWithNameAndPropsCompleted(Me, New MoveDocumentWithNameAndPropsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CopyDocument", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function CopyDocument(ByVal dId As Long, ByVal newFolderId As String) As String
            ' The target folder is a String here, unlike the Long newFolderId of the Move calls;
            ' no move option is sent.
            Dim results() As Object = Me.Invoke("CopyDocument", New Object() {dId, newFolderId})
            ' Returns the String reply or Nothing.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub CopyDocumentAsync(ByVal dId As Long, ByVal newFolderId As String)
            ' Forwards with Nothing as userState.
            Me.CopyDocumentAsync(dId, newFolderId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub CopyDocumentAsync(ByVal dId As Long, ByVal newFolderId As String, ByVal userState As Object)
            ' Creates the CopyDocument callback once.
            If (Me.CopyDocumentOperationCompleted Is Nothing) Then
                Me.CopyDocumentOperationCompleted = AddressOf Me.OnCopyDocumentOperationCompleted
            End If
            ' Two values: a Long id and a String folder.
            Me.InvokeAsync("CopyDocument", New Object() {dId, newFolderId}, Me.CopyDocumentOperationCompleted, userState)
        End Sub

        Private Sub OnCopyDocumentOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.CopyDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CopyDocumentCompleted with the raw values.
                RaiseEvent CopyDocumentCompleted(Me, New CopyDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CopyDocumentWithName", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function CopyDocumentWithName(ByVal dId As Long, ByVal newFolderId As String, ByVal name As String) As String
            ' Adds name after the String folder id.
            Dim results() As Object = Me.Invoke("CopyDocumentWithName", New Object() {dId, newFolderId, name})
            ' Casts element 0 to String.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub CopyDocumentWithNameAsync(ByVal dId As Long, ByVal newFolderId As String, ByVal name As String)
            ' Forwards the three values with Nothing as userState to the four-argument overload.
            Me.CopyDocumentWithNameAsync(dId, newFolderId, name, Nothing)
        End Sub

    End Class

End Namespace
