Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the copy-with-new-name request without blocking; dId, newFolderId and name are
        ''' packed in that order, and userState is not sent to the server but comes back in the
        ''' completed event args so a caller running several copies at once can tell them apart.
        ''' </summary>
        Public Overloads Sub CopyDocumentWithNameAsync(ByVal dId As Long, ByVal newFolderId As String, ByVal name As String, ByVal userState As Object)
            ' The callback field is filled only on the first asynchronous call and reused
            ' afterwards, so repeated calls share one delegate, and the field is never Nothing by
            ' the time InvokeAsync receives it.
            If (Me.CopyDocumentWithNameOperationCompleted Is Nothing) Then
                Me.CopyDocumentWithNameOperationCompleted = AddressOf Me.OnCopyDocumentWithNameOperationCompleted
            End If
            ' InvokeAsync returns at once. When a response, fault or cancellation arrives, the
            ' cached callback receives an InvokeCompletedEventArgs, so server errors surface
            ' through the event's Error property and not as an exception thrown from this method.
            Me.InvokeAsync("CopyDocumentWithName", New Object() {dId, newFolderId, name}, Me.CopyDocumentWithNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous copy finishes; arg is typed Object because the completion
        ''' callback takes one untyped argument.
        ''' </summary>
        Private Sub OnCopyDocumentWithNameOperationCompleted(ByVal arg As Object)
            ' Visual Basic stores an event's handler list in a hidden field named after the event
            ' plus "Event". Testing it for Nothing skips all work when no handler is attached, and
            ' in that case the result and any error of the call are silently discarded.
            If (Not (Me.CopyDocumentWithNameCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast
                ' succeeds; CType would throw InvalidCastException for any other type even with
                ' Option Strict Off.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are moved into the operation-specific
                ' args type, so handlers read a typed result and do not index an Object array
                ' themselves.
                RaiseEvent CopyDocumentWithNameCompleted(Me, New CopyDocumentWithNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute supplies the SOAPAction header and the request and response namespaces.
        ''' With Literal use and Wrapped style, the parameters travel as child elements of one
        ''' wrapper element named after the operation, so renaming a parameter changes the element
        ''' name the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/CopyDocumentWithProps", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyDocumentWithProps(ByVal dId As Long, ByVal newFolderId As String, ByVal propsText As String) As String
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or transport
            ' failure. Values are placed by position, so CopyDocumentWithProps(17, "F1", text)
            ' sends the array {17L, "F1", text}.
            Dim results() As Object = Me.Invoke("CopyDocumentWithProps", New Object() {dId, newFolderId, propsText})
            ' Element 0 of the result array holds the return value. If the reply carries no return
            ' element, it is Nothing and CType yields Nothing without throwing, so callers must be
            ' ready for a Nothing string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CopyDocumentWithPropsAsync(ByVal dId As Long, ByVal newFolderId As String, ByVal propsText As String)
            ' Forwards with Nothing as the user state; the completed event then reports Nothing in
            ' UserState, so concurrent calls made through this overload cannot be told apart by
            ' state.
            Me.CopyDocumentWithPropsAsync(dId, newFolderId, propsText, Nothing)
        End Sub
        
        Public Overloads Sub CopyDocumentWithPropsAsync(ByVal dId As Long, ByVal newFolderId As String, ByVal propsText As String, ByVal userState As Object)
            ' Same lazy caching as the other operations: after the first asynchronous
            ' copy-with-properties call, the delegate is reused for every later one.
            If (Me.CopyDocumentWithPropsOperationCompleted Is Nothing) Then
                Me.CopyDocumentWithPropsOperationCompleted = AddressOf Me.OnCopyDocumentWithPropsOperationCompleted
            End If
            ' The array order dId, newFolderId, propsText must match the blocking
            ' CopyDocumentWithProps signature, because the operation name resolves to that
            ' method's parameter metadata during serialization.
            Me.InvokeAsync("CopyDocumentWithProps", New Object() {dId, newFolderId, propsText}, Me.CopyDocumentWithPropsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyDocumentWithPropsOperationCompleted(ByVal arg As Object)
            ' With no subscriber to CopyDocumentWithPropsCompleted, the server's answer and any
            ' failure are dropped here without notice.
            If (Not (Me.CopyDocumentWithPropsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler receives the String result through the typed args, together with the
                ' Error and Cancelled flags taken from the same InvokeCompletedEventArgs.
                RaiseEvent CopyDocumentWithPropsCompleted(Me, New CopyDocumentWithPropsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has its own SOAPAction and four wrapped parameters; the binding settings otherwise match
        ''' the other copy operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/CopyDocumentWithPropsAndName", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyDocumentWithPropsAndName(ByVal dId As Long, ByVal newFolderId As String, ByVal propsText As String, ByVal name As String) As String
            ' Here name comes last, after propsText, while the name-only copy puts it directly
            ' after newFolderId. Swapping the two string values would still compile and still send
            ' a request, only with each value in the wrong element.
            Dim results() As Object = Me.Invoke("CopyDocumentWithPropsAndName", New Object() {dId, newFolderId, propsText, name})
            ' The String reply is returned as-is; nothing here parses or checks it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CopyDocumentWithPropsAndNameAsync(ByVal dId As Long, ByVal newFolderId As String, ByVal propsText As String, ByVal name As String)
            ' Passes Nothing as userState, so the completed event for this call carries no caller
            ' state.
            Me.CopyDocumentWithPropsAndNameAsync(dId, newFolderId, propsText, name, Nothing)
        End Sub
        
        Public Overloads Sub CopyDocumentWithPropsAndNameAsync(ByVal dId As Long, ByVal newFolderId As String, ByVal propsText As String, ByVal name As String, ByVal userState As Object)
            ' Fills the callback field on first use only; later calls reuse the same delegate.
            If (Me.CopyDocumentWithPropsAndNameOperationCompleted Is Nothing) Then
                Me.CopyDocumentWithPropsAndNameOperationCompleted = AddressOf Me.OnCopyDocumentWithPropsAndNameOperationCompleted
            End If
            ' Sends the same four values in the same order as the blocking version; the trailing
            ' userState stays on the client.
            Me.InvokeAsync("CopyDocumentWithPropsAndName", New Object() {dId, newFolderId, propsText, name}, Me.CopyDocumentWithPropsAndNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyDocumentWithPropsAndNameOperationCompleted(ByVal arg As Object)
            ' No args object is built unless a handler is attached to
            ' CopyDocumentWithPropsAndNameCompleted.
            If (Not (Me.CopyDocumentWithPropsAndNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CopyDocumentWithPropsAndNameCompleted(Me, New CopyDocumentWithPropsAndNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The folder parameter is named folderId, not newFolderId; under Wrapped style that name
        ''' becomes the XML element name, so it differs from the other copy requests on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/CopyDocumentAsLink", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyDocumentAsLink(ByVal dId As Long, ByVal folderId As String) As String
            ' Two values only: the document id as a Long, then the folder id as a String. For
            ' example, CopyDocumentAsLink(8, "F2") sends {8L, "F2"}.
            Dim results() As Object = Me.Invoke("CopyDocumentAsLink", New Object() {dId, folderId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CopyDocumentAsLinkAsync(ByVal dId As Long, ByVal folderId As String)
            ' Convenience overload with no caller state; the completed event's UserState will be
            ' Nothing.
            Me.CopyDocumentAsLinkAsync(dId, folderId, Nothing)
        End Sub
        
        Public Overloads Sub CopyDocumentAsLinkAsync(ByVal dId As Long, ByVal folderId As String, ByVal userState As Object)
            If (Me.CopyDocumentAsLinkOperationCompleted Is Nothing) Then
                Me.CopyDocumentAsLinkOperationCompleted = AddressOf Me.OnCopyDocumentAsLinkOperationCompleted
            End If
            ' The cached callback is passed on every call; the field stays assigned for the
            ' client's lifetime once set.
            Me.InvokeAsync("CopyDocumentAsLink", New Object() {dId, folderId}, Me.CopyDocumentAsLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyDocumentAsLinkOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing subscribes, so the link-copy outcome is lost in that
            ' case.
            If (Not (Me.CopyDocumentAsLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CopyDocumentAsLinkCompleted(Me, New CopyDocumentAsLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return type is XmlNode, so the serializer hands back the reply content as raw XML;
        ''' callers must read the template list from the nodes themselves, and its shape is not
        ''' checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/GetDocumentTemplateList", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentTemplateList(ByVal fId As Long) As System.Xml.XmlNode
            ' The single folder id is boxed as a Long into a one-element array.
            Dim results() As Object = Me.Invoke("GetDocumentTemplateList", New Object() {fId})
            ' The cast assumes element 0 holds an XmlNode or Nothing. An empty reply gives
            ' Nothing, which callers must check before walking child nodes.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetDocumentTemplateListAsync(ByVal fId As Long)
            Me.GetDocumentTemplateListAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub GetDocumentTemplateListAsync(ByVal fId As Long, ByVal userState As Object)
            ' Lazily binds the completion handler for template-list requests.
            If (Me.GetDocumentTemplateListOperationCompleted Is Nothing) Then
                Me.GetDocumentTemplateListOperationCompleted = AddressOf Me.OnGetDocumentTemplateListOperationCompleted
            End If
            ' The XML result reaches the caller only through GetDocumentTemplateListCompleted;
            ' this method itself returns nothing.
            Me.InvokeAsync("GetDocumentTemplateList", New Object() {fId}, Me.GetDocumentTemplateListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocumentTemplateListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocumentTemplateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocumentTemplateListCompleted(Me, New GetDocumentTemplateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two folder ids where the first template operation takes one; both operations
        ''' return raw XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/GetDocumentTemplateListV2", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentTemplateListV2(ByVal targetFolderId As Long, ByVal templateFolderId As Long) As System.Xml.XmlNode
            ' Both ids are Long, so passing templateFolderId first compiles without warning but
            ' sends the values in swapped elements; the order here must remain target, then
            ' template.
            Dim results() As Object = Me.Invoke("GetDocumentTemplateListV2", New Object() {targetFolderId, templateFolderId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetDocumentTemplateListV2Async(ByVal targetFolderId As Long, ByVal templateFolderId As Long)
            ' Forwards both ids unchanged and adds a Nothing user state.
            Me.GetDocumentTemplateListV2Async(targetFolderId, templateFolderId, Nothing)
        End Sub
        
        Public Overloads Sub GetDocumentTemplateListV2Async(ByVal targetFolderId As Long, ByVal templateFolderId As Long, ByVal userState As Object)
            If (Me.GetDocumentTemplateListV2OperationCompleted Is Nothing) Then
                Me.GetDocumentTemplateListV2OperationCompleted = AddressOf Me.OnGetDocumentTemplateListV2OperationCompleted
            End If
            ' Uses the same two-value array and order as the blocking call, with the cached
            ' callback and the caller's state.
            Me.InvokeAsync("GetDocumentTemplateListV2", New Object() {targetFolderId, templateFolderId}, Me.GetDocumentTemplateListV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocumentTemplateListV2OperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the returned XML is discarded.
            If (Not (Me.GetDocumentTemplateListV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocumentTemplateListV2Completed(Me, New GetDocumentTemplateListV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RemoveVersion and RestoreVersion share an identical shape and differ only in the
        ''' operation name. When deriving one from the other, the SOAPAction, the name string in
        ''' Invoke and InvokeAsync, the callback field and the event must all change together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/RemoveVersion", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveVersion(ByVal sId As Long, ByVal vId As Long) As String
            ' sId comes before vId; both are Long, so a transposed call still compiles and reaches
            ' the server with the values reversed.
            Dim results() As Object = Me.Invoke("RemoveVersion", New Object() {sId, vId})
            ' The String reply is handed back unchanged; a missing reply element yields Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RemoveVersionAsync(ByVal sId As Long, ByVal vId As Long)
            ' Supplies Nothing for userState before delegating to the full overload.
            Me.RemoveVersionAsync(sId, vId, Nothing)
        End Sub
        
        Public Overloads Sub RemoveVersionAsync(ByVal sId As Long, ByVal vId As Long, ByVal userState As Object)
            If (Me.RemoveVersionOperationCompleted Is Nothing) Then
                Me.RemoveVersionOperationCompleted = AddressOf Me.OnRemoveVersionOperationCompleted
            End If
            ' Removal runs in the background; its String result arrives in
            ' RemoveVersionCompletedEventArgs.
            Me.InvokeAsync("RemoveVersion", New Object() {sId, vId}, Me.RemoveVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveVersionOperationCompleted(ByVal arg As Object)
            ' Raises RemoveVersionCompleted only when at least one handler is attached.
            If (Not (Me.RemoveVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveVersionCompleted(Me, New RemoveVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/RestoreVersion", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RestoreVersion(ByVal sId As Long, ByVal vId As Long) As String
            ' Same (sId, vId) order as RemoveVersion; for example, RestoreVersion(3, 12) sends
            ' {3L, 12L}.
            Dim results() As Object = Me.Invoke("RestoreVersion", New Object() {sId, vId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RestoreVersionAsync(ByVal sId As Long, ByVal vId As Long)
            Me.RestoreVersionAsync(sId, vId, Nothing)
        End Sub
        
        Public Overloads Sub RestoreVersionAsync(ByVal sId As Long, ByVal vId As Long, ByVal userState As Object)
            ' First asynchronous restore creates the callback; later restores reuse it.
            If (Me.RestoreVersionOperationCompleted Is Nothing) Then
                Me.RestoreVersionOperationCompleted = AddressOf Me.OnRestoreVersionOperationCompleted
            End If
            ' The operation name must read "RestoreVersion" here as well, or the request would be
            ' serialized against a different method's signature.
            Me.InvokeAsync("RestoreVersion", New Object() {sId, vId}, Me.RestoreVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnRestoreVersionOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the restore outcome and any error are dropped.
            If (Not (Me.RestoreVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RestoreVersionCompleted(Me, New RestoreVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the annotations of one object as raw XML; interpreting the node structure is
        ''' left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/GetAnnotationsOfObject", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnnotationsOfObject(ByVal sId As Long) As System.Xml.XmlNode
            ' One Long value, sId, makes up the whole request body.
            Dim results() As Object = Me.Invoke("GetAnnotationsOfObject", New Object() {sId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAnnotationsOfObjectAsync(ByVal sId As Long)
            Me.GetAnnotationsOfObjectAsync(sId, Nothing)
        End Sub
        
        Public Overloads Sub GetAnnotationsOfObjectAsync(ByVal sId As Long, ByVal userState As Object)
            ' Caches the completion callback for annotation-list requests on first use.
            If (Me.GetAnnotationsOfObjectOperationCompleted Is Nothing) Then
                Me.GetAnnotationsOfObjectOperationCompleted = AddressOf Me.OnGetAnnotationsOfObjectOperationCompleted
            End If
            ' Results are delivered through GetAnnotationsOfObjectCompleted together with the
            ' caller's userState.
            Me.InvokeAsync("GetAnnotationsOfObject", New Object() {sId}, Me.GetAnnotationsOfObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAnnotationsOfObjectOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAnnotationsOfObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnnotationsOfObjectCompleted(Me, New GetAnnotationsOfObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a single annotation by its own id, anId, and not by the id of the object it
        ''' belongs to.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/GetAnnotationById", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnnotationById(ByVal anId As Long) As System.Xml.XmlNode
            ' The one-element array carries anId as a Long.
            Dim results() As Object = Me.Invoke("GetAnnotationById", New Object() {anId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAnnotationByIdAsync(ByVal anId As Long)
            Me.GetAnnotationByIdAsync(anId, Nothing)
        End Sub
        
        Public Overloads Sub GetAnnotationByIdAsync(ByVal anId As Long, ByVal userState As Object)
            If (Me.GetAnnotationByIdOperationCompleted Is Nothing) Then
                Me.GetAnnotationByIdOperationCompleted = AddressOf Me.OnGetAnnotationByIdOperationCompleted
            End If
            ' The asynchronous form of the lookup sends the same single value.
            Me.InvokeAsync("GetAnnotationById", New Object() {anId}, Me.GetAnnotationByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAnnotationByIdOperationCompleted(ByVal arg As Object)
            ' The XmlNode result is forwarded only if a handler listens.
            If (Not (Me.GetAnnotationByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnnotationByIdCompleted(Me, New GetAnnotationByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten parameters. The AnnoType value is written by the XML serializer as its member name,
        ''' so the names in that enum must match what the server accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/CreateAnnotation", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateAnnotation(ByVal sId As Long, ByVal type As AnnoType, ByVal page As Integer, ByVal x As Double, ByVal y As Double, ByVal width As Double, ByVal height As Double, ByVal color As Integer, ByVal borderColor As Integer, ByVal message As String) As System.Xml.XmlNode
            ' Values are positional. CreateAnnotation(5, t, 1, 10.0, 20.0, 100.0, 50.0, c, b,
            ' "note") sends exactly those ten in that order, and because x, y, width and height
            ' are all Double, a transposed pair compiles unnoticed.
            Dim results() As Object = Me.Invoke("CreateAnnotation", New Object() {sId, type, page, x, y, width, height, color, borderColor, message})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateAnnotationAsync(ByVal sId As Long, ByVal type As AnnoType, ByVal page As Integer, ByVal x As Double, ByVal y As Double, ByVal width As Double, ByVal height As Double, ByVal color As Integer, ByVal borderColor As Integer, ByVal message As String)
            ' Repeats all ten arguments and adds Nothing as userState.
            Me.CreateAnnotationAsync(sId, type, page, x, y, width, height, color, borderColor, message, Nothing)
        End Sub
        
        Public Overloads Sub CreateAnnotationAsync(ByVal sId As Long, ByVal type As AnnoType, ByVal page As Integer, ByVal x As Double, ByVal y As Double, ByVal width As Double, ByVal height As Double, ByVal color As Integer, ByVal borderColor As Integer, ByVal message As String, ByVal userState As Object)
            ' The creation callback is built once and kept in its field.
            If (Me.CreateAnnotationOperationCompleted Is Nothing) Then
                Me.CreateAnnotationOperationCompleted = AddressOf Me.OnCreateAnnotationOperationCompleted
            End If
            ' The same ten values go into the request; userState, the eleventh argument, is kept
            ' on the client and returned in the event.
            Me.InvokeAsync("CreateAnnotation", New Object() {sId, type, page, x, y, width, height, color, borderColor, message}, Me.CreateAnnotationOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateAnnotationOperationCompleted(ByVal arg As Object)
            ' Event args are built only when CreateAnnotationCompleted has a handler; otherwise
            ' the created annotation's XML is discarded.
            If (Not (Me.CreateAnnotationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateAnnotationCompleted(Me, New CreateAnnotationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the id, position and message are part of this request; page, size, type and colours
        ''' are not sent, so this call cannot change them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/UpdateAnnotation", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateAnnotation(ByVal anId As Long, ByVal x As Double, ByVal y As Double, ByVal message As String) As System.Xml.XmlNode
            ' For example, UpdateAnnotation(40, 15.5, 30.0, "moved") sends {40L, 15.5, 30.0,
            ' "moved"}.
            Dim results() As Object = Me.Invoke("UpdateAnnotation", New Object() {anId, x, y, message})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateAnnotationAsync(ByVal anId As Long, ByVal x As Double, ByVal y As Double, ByVal message As String)
            Me.UpdateAnnotationAsync(anId, x, y, message, Nothing)
        End Sub
        
        ''' <summary>
        ''' Forwards the four update values and the caller state to InvokeAsync through the cached
        ''' callback.
        ''' </summary>
        Public Overloads Sub UpdateAnnotationAsync(ByVal anId As Long, ByVal x As Double, ByVal y As Double, ByVal message As String, ByVal userState As Object)
            If (Me.UpdateAnnotationOperationCompleted Is Nothing) Then
                Me.UpdateAnnotationOperationCompleted = AddressOf Me.OnUpdateAnnotationOperationCompleted
            End If
            Me.InvokeAsync("UpdateAnnotation", New Object() {anId, x, y, message}, Me.UpdateAnnotationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateAnnotationOperationCompleted(ByVal arg As Object)
            ' No handler means the updated annotation's XML is dropped.
            If (Not (Me.UpdateAnnotationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateAnnotationCompleted(Me, New UpdateAnnotationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A tag annotation is created from a page, a position and a message; no type, size or
        ''' colour values exist in this request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/CreateTagAnnotation", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateTagAnnotation(ByVal sId As Long, ByVal page As Integer, ByVal x As Double, ByVal y As Double, ByVal message As String) As System.Xml.XmlNode
            ' Five values in order: sId, page, x, y, message.
            Dim results() As Object = Me.Invoke("CreateTagAnnotation", New Object() {sId, page, x, y, message})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateTagAnnotationAsync(ByVal sId As Long, ByVal page As Integer, ByVal x As Double, ByVal y As Double, ByVal message As String)
            Me.CreateTagAnnotationAsync(sId, page, x, y, message, Nothing)
        End Sub
        
        Public Overloads Sub CreateTagAnnotationAsync(ByVal sId As Long, ByVal page As Integer, ByVal x As Double, ByVal y As Double, ByVal message As String, ByVal userState As Object)
            If (Me.CreateTagAnnotationOperationCompleted Is Nothing) Then
                Me.CreateTagAnnotationOperationCompleted = AddressOf Me.OnCreateTagAnnotationOperationCompleted
            End If
            ' Matches the blocking call's five-value array; userState rides along on the client
            ' side only.
            Me.InvokeAsync("CreateTagAnnotation", New Object() {sId, page, x, y, message}, Me.CreateTagAnnotationOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateTagAnnotationOperationCompleted(ByVal arg As Object)
            ' Skips raising CreateTagAnnotationCompleted when it has no subscribers.
            If (Not (Me.CreateTagAnnotationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTagAnnotationCompleted(Me, New CreateTagAnnotationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletion replies with a String and not XML, unlike the other annotation operations here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/DeleteAnnotation", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteAnnotation(ByVal anId As Long) As String
            ' Only the annotation id is sent.
            Dim results() As Object = Me.Invoke("DeleteAnnotation", New Object() {anId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteAnnotationAsync(ByVal anId As Long)
            Me.DeleteAnnotationAsync(anId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteAnnotationAsync(ByVal anId As Long, ByVal userState As Object)
            If (Me.DeleteAnnotationOperationCompleted Is Nothing) Then
                Me.DeleteAnnotationOperationCompleted = AddressOf Me.OnDeleteAnnotationOperationCompleted
            End If
            ' The delete request runs in the background; success or failure is reported solely
            ' through DeleteAnnotationCompleted.
            Me.InvokeAsync("DeleteAnnotation", New Object() {anId}, Me.DeleteAnnotationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteAnnotationOperationCompleted(ByVal arg As Object)
            ' If nothing listens, a failed delete goes unnoticed by the caller.
            If (Not (Me.DeleteAnnotationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteAnnotationCompleted(Me, New DeleteAnnotationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Records a print action for one document on the server; the String reply is passed back
        ''' uninterpreted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/CreatePrintAuditlog", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreatePrintAuditlog(ByVal dId As Long) As String
            ' The single document id is sent as a Long.
            Dim results() As Object = Me.Invoke("CreatePrintAuditlog", New Object() {dId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CreatePrintAuditlogAsync(ByVal dId As Long)
            Me.CreatePrintAuditlogAsync(dId, Nothing)
        End Sub
        
        Public Overloads Sub CreatePrintAuditlogAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.CreatePrintAuditlogOperationCompleted Is Nothing) Then
                Me.CreatePrintAuditlogOperationCompleted = AddressOf Me.OnCreatePrintAuditlogOperationCompleted
            End If
            ' The asynchronous form sends the same id and reports through
            ' CreatePrintAuditlogCompleted.
            Me.InvokeAsync("CreatePrintAuditlog", New Object() {dId}, Me.CreatePrintAuditlogOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreatePrintAuditlogOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreatePrintAuditlogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreatePrintAuditlogCompleted(Me, New CreatePrintAuditlogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the print entry, with its own SOAPAction and operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/CreateDownloadAuditlog", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDownloadAuditlog(ByVal dId As Long) As String
            ' Sends one Long document id and returns element 0 as a String.
            Dim results() As Object = Me.Invoke("CreateDownloadAuditlog", New Object() {dId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CreateDownloadAuditlogAsync(ByVal dId As Long)
            Me.CreateDownloadAuditlogAsync(dId, Nothing)
        End Sub
        
        Public Overloads Sub CreateDownloadAuditlogAsync(ByVal dId As Long, ByVal userState As Object)
            If (Me.CreateDownloadAuditlogOperationCompleted Is Nothing) Then
                Me.CreateDownloadAuditlogOperationCompleted = AddressOf Me.OnCreateDownloadAuditlogOperationCompleted
            End If
            ' Uses the download-specific callback field, so print and download completions never
            ' share a handler.
            Me.InvokeAsync("CreateDownloadAuditlog", New Object() {dId}, Me.CreateDownloadAuditlogOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDownloadAuditlogOperationCompleted(ByVal arg As Object)
            ' Drops the result when CreateDownloadAuditlogCompleted has no subscriber.
            If (Not (Me.CreateDownloadAuditlogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDownloadAuditlogCompleted(Me, New CreateDownloadAuditlogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads workflow history in a window given by start and count. No range check happens
        ''' here, so zero or negative values are sent to the server as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docarchive.example/3.0/GetWorkflowHistory", RequestNamespace:="http://www.docarchive.example/3.0", ResponseNamespace:="http://www.docarchive.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWorkflowHistory(ByVal dId As Long, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' For example, GetWorkflowHistory(42, 0, 20) sends {42L, 0, 20}, and the reply comes
            ' back as raw XML in element 0.
            Dim results() As Object = Me.Invoke("GetWorkflowHistory", New Object() {dId, start, count})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetWorkflowHistoryAsync(ByVal dId As Long, ByVal start As Integer, ByVal count As Integer)
            ' Adds Nothing as the user state and delegates to the overload that takes a userState
            ' argument.
            Me.GetWorkflowHistoryAsync(dId, start, count, Nothing)
        End Sub
        
    End Class
    
End Namespace
