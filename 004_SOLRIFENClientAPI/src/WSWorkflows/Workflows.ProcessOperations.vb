' Client-side calls to a SOAP web service over HTTP, with one group of members for each remote
' operation. Each operation has a blocking function that passes its operation name and an argument
' array to the base class Invoke, then casts the first element of the returned array. It also has
' a pair of asynchronous overloads: the shorter one forwards Nothing as userState, and the longer
' one creates a callback delegate once, keeps it in a field for that operation, and starts
' InvokeAsync with it. When a call finishes, the private callback raises the matching Completed
' event with the results, error, cancellation flag and userState, but only if a handler is
' attached at that moment.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWorkflows
    
    Partial Public Class Workflows
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Blocking call to the remote GetTemplateListScript operation. The attribute gives the
        ''' SOAPAction header value and the namespace of the request and response wrapper elements.
        ''' It also says parameters go out as literal XML without encoding type annotations, wrapped
        ''' in one element named after the operation. Every operation in this class repeats this
        ''' shape in its own attribute, so editing one attribute changes only that operation's
        ''' messages.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTemplateListScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateListScript(ByVal expression As String) As System.Xml.XmlNode
            ' Invoke finds this method by the name string through reflection and serializes the
            ' array by position against its parameters. The string must therefore stay equal to
            ' the method name, and the array must list the arguments in declaration order. The
            ' call blocks until the response arrives; a SOAP fault surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("GetTemplateListScript", New Object() {expression})
            ' The returned array holds the return value at index 0, followed by any ByRef values.
            ' If index 0 is Nothing, CType yields Nothing rather than throwing, so callers should
            ' check the node before using it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completion event cannot
        ''' tell this call apart from other concurrent calls started the same way.
        ''' </summary>
        Public Overloads Sub GetTemplateListScriptAsync(ByVal expression As String)
            Me.GetTemplateListScriptAsync(expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once without waiting for the service; the result arrives later through
        ''' GetTemplateListScriptCompleted. userState comes back unchanged in the event arguments
        ''' and can also be given to CancelAsync to cancel this particular call.
        ''' </summary>
        Public Overloads Sub GetTemplateListScriptAsync(ByVal expression As String, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and then kept in the
            ' field. Later calls reuse that one delegate instead of allocating a new one, and all
            ' pending calls share it, relying on userState to tell them apart.
            If (Me.GetTemplateListScriptOperationCompleted Is Nothing) Then
                Me.GetTemplateListScriptOperationCompleted = AddressOf Me.OnGetTemplateListScriptOperationCompleted
            End If
            ' InvokeAsync records the caller's synchronization context, so the callback, and
            ' therefore the Completed event, is posted back to that context, for example the UI
            ' thread of a Windows Forms program.
            Me.InvokeAsync("GetTemplateListScript", New Object() {expression}, Me.GetTemplateListScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback the base class runs for each finished asynchronous GetTemplateListScript call,
        ''' whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetTemplateListScriptOperationCompleted(ByVal arg As Object)
            ' GetTemplateListScriptCompletedEvent is the event's backing delegate. Testing it
            ' first skips building event arguments when no handler is attached, which also means a
            ' result that completes with no subscriber is discarded.
            If (Not (Me.GetTemplateListScriptCompletedEvent) Is Nothing) Then
                ' The base class hands over its completion data as InvokeCompletedEventArgs boxed
                ' in Object, so this cast recovers the results, error, cancellation flag and
                ' userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results has the same layout the synchronous call receives, with the return value
                ' at index 0. When Error is set or Cancelled is True the array may hold no usable
                ' value, so handlers should inspect those first.
                RaiseEvent GetTemplateListScriptCompleted(Me, New GetTemplateListScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation, so the request body is only the wrapper element named after the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTemplateListWithThumbnail", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateListWithThumbnail() As System.Xml.XmlNode
            ' New Object(-1) {} is an array whose upper bound is -1, meaning zero elements, which
            ' matches this method's empty parameter list.
            Dim results() As Object = Me.Invoke("GetTemplateListWithThumbnail", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetTemplateListWithThumbnailAsync()
            ' Forwards with Nothing as userState; the result arrives through
            ' GetTemplateListWithThumbnailCompleted.
            Me.GetTemplateListWithThumbnailAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateListWithThumbnailAsync(ByVal userState As Object)
            If (Me.GetTemplateListWithThumbnailOperationCompleted Is Nothing) Then
                Me.GetTemplateListWithThumbnailOperationCompleted = AddressOf Me.OnGetTemplateListWithThumbnailOperationCompleted
            End If
            Me.InvokeAsync("GetTemplateListWithThumbnail", New Object(-1) {}, Me.GetTemplateListWithThumbnailOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateListWithThumbnailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTemplateListWithThumbnailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTemplateListWithThumbnailCompleted(Me, New GetTemplateListWithThumbnailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the instance folder list. Like the thumbnail list, it sends no
        ''' arguments and returns the response element as an XmlNode for the caller to navigate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetInstanceFolderList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInstanceFolderList() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetInstanceFolderList", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetInstanceFolderListAsync()
            Me.GetInstanceFolderListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other asynchronous starters: a callback created once and reused, and
        ''' a userState echoed back in GetInstanceFolderListCompleted.
        ''' </summary>
        Public Overloads Sub GetInstanceFolderListAsync(ByVal userState As Object)
            If (Me.GetInstanceFolderListOperationCompleted Is Nothing) Then
                Me.GetInstanceFolderListOperationCompleted = AddressOf Me.OnGetInstanceFolderListOperationCompleted
            End If
            Me.InvokeAsync("GetInstanceFolderList", New Object(-1) {}, Me.GetInstanceFolderListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInstanceFolderListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInstanceFolderListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInstanceFolderListCompleted(Me, New GetInstanceFolderListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends sIdList as a single string and returns the service's reply as text. The proxy
        ''' passes the list through unchanged, so any splitting or formatting of its items is up to
        ''' the caller and the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/TerminateProcess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TerminateProcess(ByVal sIdList As String) As String
            Dim results() As Object = Me.Invoke("TerminateProcess", New Object() {sIdList})
            ' Unlike the XmlNode operations, the reply is cast to String, so a Nothing result
            ' comes back as Nothing, not as an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TerminateProcessAsync(ByVal sIdList As String)
            Me.TerminateProcessAsync(sIdList, Nothing)
        End Sub
        
        Public Overloads Sub TerminateProcessAsync(ByVal sIdList As String, ByVal userState As Object)
            If (Me.TerminateProcessOperationCompleted Is Nothing) Then
                Me.TerminateProcessOperationCompleted = AddressOf Me.OnTerminateProcessOperationCompleted
            End If
            Me.InvokeAsync("TerminateProcess", New Object() {sIdList}, Me.TerminateProcessOperationCompleted, userState)
        End Sub
        
        Private Sub OnTerminateProcessOperationCompleted(ByVal arg As Object)
            If (Not (Me.TerminateProcessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TerminateProcessCompleted(Me, New TerminateProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature and message shape as TerminateProcess; only the operation name and
        ''' SOAPAction differ. Swapping those strings between the two methods would call the other
        ''' remote action without any compile-time error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CancelProcess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelProcess(ByVal sIdList As String) As String
            Dim results() As Object = Me.Invoke("CancelProcess", New Object() {sIdList})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CancelProcessAsync(ByVal sIdList As String)
            Me.CancelProcessAsync(sIdList, Nothing)
        End Sub
        
        ''' <summary>
        ''' Cancelling this call through CancelAsync with its userState aborts the pending request
        ''' on this client, and the completion event then reports Cancelled.
        ''' </summary>
        Public Overloads Sub CancelProcessAsync(ByVal sIdList As String, ByVal userState As Object)
            If (Me.CancelProcessOperationCompleted Is Nothing) Then
                Me.CancelProcessOperationCompleted = AddressOf Me.OnCancelProcessOperationCompleted
            End If
            Me.InvokeAsync("CancelProcess", New Object() {sIdList}, Me.CancelProcessOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelProcessOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelProcessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelProcessCompleted(Me, New CancelProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The widest operation in this class: eleven values go out in one wrapped request. Long,
        ''' Integer and Boolean arguments are written as XML schema long, int and boolean, while
        ''' deadline and cancelDay travel as plain strings. Their format is neither checked nor
        ''' converted here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/StartAdhocRouting", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartAdhocRouting(ByVal sIdList As String, ByVal instanceFid As Long, ByVal subject As String, ByVal body As String, ByVal recipient As String, ByVal type As String, ByVal includeOriginal As Boolean, ByVal deadline As String, ByVal cancelDay As String, ByVal scope As String, ByVal priority As Integer) As System.Xml.XmlNode
            ' The array order mirrors the parameter list exactly. Adding or reordering a parameter
            ' in the signature without making the same change here and in the asynchronous
            ' overload would send values under the wrong element names.
            Dim results() As Object = Me.Invoke("StartAdhocRouting", New Object() {sIdList, instanceFid, subject, body, recipient, type, includeOriginal, deadline, cancelDay, scope, priority})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub StartAdhocRoutingAsync(ByVal sIdList As String, ByVal instanceFid As Long, ByVal subject As String, ByVal body As String, ByVal recipient As String, ByVal type As String, ByVal includeOriginal As Boolean, ByVal deadline As String, ByVal cancelDay As String, ByVal scope As String, ByVal priority As Integer)
            ' Forwards every argument in the same order and appends Nothing as userState.
            Me.StartAdhocRoutingAsync(sIdList, instanceFid, subject, body, recipient, type, includeOriginal, deadline, cancelDay, scope, priority, Nothing)
        End Sub
        
        Public Overloads Sub StartAdhocRoutingAsync(ByVal sIdList As String, ByVal instanceFid As Long, ByVal subject As String, ByVal body As String, ByVal recipient As String, ByVal type As String, ByVal includeOriginal As Boolean, ByVal deadline As String, ByVal cancelDay As String, ByVal scope As String, ByVal priority As Integer, ByVal userState As Object)
            If (Me.StartAdhocRoutingOperationCompleted Is Nothing) Then
                Me.StartAdhocRoutingOperationCompleted = AddressOf Me.OnStartAdhocRoutingOperationCompleted
            End If
            ' This array must stay identical to the one in the synchronous function, because
            ' InvokeAsync also serializes against the parameters of the method named by the
            ' string.
            Me.InvokeAsync("StartAdhocRouting", New Object() {sIdList, instanceFid, subject, body, recipient, type, includeOriginal, deadline, cancelDay, scope, priority}, Me.StartAdhocRoutingOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartAdhocRoutingOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartAdhocRoutingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartAdhocRoutingCompleted(Me, New StartAdhocRoutingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three remote operations update form XML here, and picking one picks which server action
        ''' runs. This one adds a bypass flag to what UpdateFormXMLV2 sends, and both return an
        ''' XmlNode. UpdateFormXML takes a different set of identifiers and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateFormXMLV3", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFormXMLV3(ByVal witrId As Long, ByVal sId As Long, ByVal vId As Long, ByVal xmlString As String, ByVal bypass As Boolean) As System.Xml.XmlNode
            ' xmlString is sent as the text content of a string element, so the serializer escapes
            ' its markup instead of embedding it as child elements.
            Dim results() As Object = Me.Invoke("UpdateFormXMLV3", New Object() {witrId, sId, vId, xmlString, bypass})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateFormXMLV3Async(ByVal witrId As Long, ByVal sId As Long, ByVal vId As Long, ByVal xmlString As String, ByVal bypass As Boolean)
            Me.UpdateFormXMLV3Async(witrId, sId, vId, xmlString, bypass, Nothing)
        End Sub
        
        ''' <summary>
        ''' bypass is serialized as an XML schema boolean after xmlString, in the same position as
        ''' in the synchronous call.
        ''' </summary>
        Public Overloads Sub UpdateFormXMLV3Async(ByVal witrId As Long, ByVal sId As Long, ByVal vId As Long, ByVal xmlString As String, ByVal bypass As Boolean, ByVal userState As Object)
            If (Me.UpdateFormXMLV3OperationCompleted Is Nothing) Then
                Me.UpdateFormXMLV3OperationCompleted = AddressOf Me.OnUpdateFormXMLV3OperationCompleted
            End If
            Me.InvokeAsync("UpdateFormXMLV3", New Object() {witrId, sId, vId, xmlString, bypass}, Me.UpdateFormXMLV3OperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFormXMLV3OperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFormXMLV3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFormXMLV3Completed(Me, New UpdateFormXMLV3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same identifiers and XML text as UpdateFormXMLV3 but without the bypass flag; it is a
        ''' separate remote operation, not a default-valued overload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateFormXMLV2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFormXMLV2(ByVal witrId As Long, ByVal sId As Long, ByVal vId As Long, ByVal xmlString As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("UpdateFormXMLV2", New Object() {witrId, sId, vId, xmlString})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateFormXMLV2Async(ByVal witrId As Long, ByVal sId As Long, ByVal vId As Long, ByVal xmlString As String)
            Me.UpdateFormXMLV2Async(witrId, sId, vId, xmlString, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFormXMLV2Async(ByVal witrId As Long, ByVal sId As Long, ByVal vId As Long, ByVal xmlString As String, ByVal userState As Object)
            If (Me.UpdateFormXMLV2OperationCompleted Is Nothing) Then
                Me.UpdateFormXMLV2OperationCompleted = AddressOf Me.OnUpdateFormXMLV2OperationCompleted
            End If
            Me.InvokeAsync("UpdateFormXMLV2", New Object() {witrId, sId, vId, xmlString}, Me.UpdateFormXMLV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFormXMLV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFormXMLV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFormXMLV2Completed(Me, New UpdateFormXMLV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes witrId, wfId and the XML text, and returns a string reply instead of a node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateFormXML", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFormXML(ByVal witrId As Long, ByVal wfId As Long, ByVal xmlString As String) As String
            Dim results() As Object = Me.Invoke("UpdateFormXML", New Object() {witrId, wfId, xmlString})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateFormXMLAsync(ByVal witrId As Long, ByVal wfId As Long, ByVal xmlString As String)
            ' Forwards with Nothing as userState; the string reply arrives at index 0 of the
            ' event's Results.
            Me.UpdateFormXMLAsync(witrId, wfId, xmlString, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFormXMLAsync(ByVal witrId As Long, ByVal wfId As Long, ByVal xmlString As String, ByVal userState As Object)
            If (Me.UpdateFormXMLOperationCompleted Is Nothing) Then
                Me.UpdateFormXMLOperationCompleted = AddressOf Me.OnUpdateFormXMLOperationCompleted
            End If
            Me.InvokeAsync("UpdateFormXML", New Object() {witrId, wfId, xmlString}, Me.UpdateFormXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFormXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFormXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFormXMLCompleted(Me, New UpdateFormXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by a single Long folder id, which is serialized as an XML schema long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetIndexcardByFolderId", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexcardByFolderId(ByVal fId As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetIndexcardByFolderId", New Object() {fId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetIndexcardByFolderIdAsync(ByVal fId As Long)
            Me.GetIndexcardByFolderIdAsync(fId, Nothing)
        End Sub
        
        Public Overloads Sub GetIndexcardByFolderIdAsync(ByVal fId As Long, ByVal userState As Object)
            If (Me.GetIndexcardByFolderIdOperationCompleted Is Nothing) Then
                Me.GetIndexcardByFolderIdOperationCompleted = AddressOf Me.OnGetIndexcardByFolderIdOperationCompleted
            End If
            Me.InvokeAsync("GetIndexcardByFolderId", New Object() {fId}, Me.GetIndexcardByFolderIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIndexcardByFolderIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIndexcardByFolderIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIndexcardByFolderIdCompleted(Me, New GetIndexcardByFolderIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Besides three strings, this operation sends two XmlNode arguments. dataNode and
        ''' fileIdentifiers are written into the request as XML elements rather than as escaped
        ''' text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ResumeProcess", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResumeProcess(ByVal token As String, ByVal result As String, ByVal comment As String, ByVal dataNode As System.Xml.XmlNode, ByVal fileIdentifiers As System.Xml.XmlNode) As String
            ' token, result and comment go out in that order ahead of the two nodes, and the reply
            ' text is read from index 0.
            Dim results() As Object = Me.Invoke("ResumeProcess", New Object() {token, result, comment, dataNode, fileIdentifiers})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ResumeProcessAsync(ByVal token As String, ByVal result As String, ByVal comment As String, ByVal dataNode As System.Xml.XmlNode, ByVal fileIdentifiers As System.Xml.XmlNode)
            Me.ResumeProcessAsync(token, result, comment, dataNode, fileIdentifiers, Nothing)
        End Sub
        
        Public Overloads Sub ResumeProcessAsync(ByVal token As String, ByVal result As String, ByVal comment As String, ByVal dataNode As System.Xml.XmlNode, ByVal fileIdentifiers As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ResumeProcessOperationCompleted Is Nothing) Then
                Me.ResumeProcessOperationCompleted = AddressOf Me.OnResumeProcessOperationCompleted
            End If
            Me.InvokeAsync("ResumeProcess", New Object() {token, result, comment, dataNode, fileIdentifiers}, Me.ResumeProcessOperationCompleted, userState)
        End Sub
        
        Private Sub OnResumeProcessOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResumeProcessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResumeProcessCompleted(Me, New ResumeProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dataNode is ByRef: the service returns a value for it alongside the main result, and
        ''' this function replaces the caller's variable with that returned node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/StartNewInstanceWithData", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartNewInstanceWithData(ByVal tId As Long, ByVal docId As String, ByRef dataNode As System.Xml.XmlNode, ByVal priority As Integer) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("StartNewInstanceWithData", New Object() {tId, docId, dataNode, priority})
            ' Index 1 holds the value for dataNode because ByRef parameters follow the return
            ' value in the results array. After this line the caller's variable refers to the node
            ' from the response, not the one it passed in.
            dataNode = CType(results(1),System.Xml.XmlNode)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The asynchronous overloads take dataNode ByVal, so the caller's variable is never
        ''' updated. The returned node is available only from the Results array of
        ''' StartNewInstanceWithDataCompleted, at index 1.
        ''' </summary>
        Public Overloads Sub StartNewInstanceWithDataAsync(ByVal tId As Long, ByVal docId As String, ByVal dataNode As System.Xml.XmlNode, ByVal priority As Integer)
            Me.StartNewInstanceWithDataAsync(tId, docId, dataNode, priority, Nothing)
        End Sub
        
        Public Overloads Sub StartNewInstanceWithDataAsync(ByVal tId As Long, ByVal docId As String, ByVal dataNode As System.Xml.XmlNode, ByVal priority As Integer, ByVal userState As Object)
            If (Me.StartNewInstanceWithDataOperationCompleted Is Nothing) Then
                Me.StartNewInstanceWithDataOperationCompleted = AddressOf Me.OnStartNewInstanceWithDataOperationCompleted
            End If
            ' The argument array matches the synchronous call, including dataNode in third
            ' position, so both paths produce the same request.
            Me.InvokeAsync("StartNewInstanceWithData", New Object() {tId, docId, dataNode, priority}, Me.StartNewInstanceWithDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartNewInstanceWithDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartNewInstanceWithDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartNewInstanceWithDataCompleted(Me, New StartNewInstanceWithDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one workflow instance by its Long id and returns the response element as a node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetWorkflowInstanceById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWorkflowInstanceById(ByVal wiId As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetWorkflowInstanceById", New Object() {wiId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetWorkflowInstanceByIdAsync(ByVal wiId As Long)
            Me.GetWorkflowInstanceByIdAsync(wiId, Nothing)
        End Sub
        
        Public Overloads Sub GetWorkflowInstanceByIdAsync(ByVal wiId As Long, ByVal userState As Object)
            If (Me.GetWorkflowInstanceByIdOperationCompleted Is Nothing) Then
                Me.GetWorkflowInstanceByIdOperationCompleted = AddressOf Me.OnGetWorkflowInstanceByIdOperationCompleted
            End If
            Me.InvokeAsync("GetWorkflowInstanceById", New Object() {wiId}, Me.GetWorkflowInstanceByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWorkflowInstanceByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWorkflowInstanceByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWorkflowInstanceByIdCompleted(Me, New GetWorkflowInstanceByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the result depends only on what the service returns at the time
        ''' of the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetNextDCIPConnectObject", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNextDCIPConnectObject() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetNextDCIPConnectObject", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetNextDCIPConnectObjectAsync()
            Me.GetNextDCIPConnectObjectAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetNextDCIPConnectObjectAsync(ByVal userState As Object)
            If (Me.GetNextDCIPConnectObjectOperationCompleted Is Nothing) Then
                Me.GetNextDCIPConnectObjectOperationCompleted = AddressOf Me.OnGetNextDCIPConnectObjectOperationCompleted
            End If
            Me.InvokeAsync("GetNextDCIPConnectObject", New Object(-1) {}, Me.GetNextDCIPConnectObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNextDCIPConnectObjectOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNextDCIPConnectObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNextDCIPConnectObjectCompleted(Me, New GetNextDCIPConnectObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return attribute declares the response element as base64Binary, so the serializer
        ''' decodes the base64 text into the returned byte array. The bytes are handed back as
        ''' received, with no check on their content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ConvertEFormToPDF", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConvertEFormToPDF(ByVal vId As Long) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("ConvertEFormToPDF", New Object() {vId})
            ' If results(0) is Nothing the function returns Nothing, so callers should test the
            ' array before writing it out.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ConvertEFormToPDFAsync(ByVal vId As Long)
            Me.ConvertEFormToPDFAsync(vId, Nothing)
        End Sub
        
        Public Overloads Sub ConvertEFormToPDFAsync(ByVal vId As Long, ByVal userState As Object)
            If (Me.ConvertEFormToPDFOperationCompleted Is Nothing) Then
                Me.ConvertEFormToPDFOperationCompleted = AddressOf Me.OnConvertEFormToPDFOperationCompleted
            End If
            Me.InvokeAsync("ConvertEFormToPDF", New Object() {vId}, Me.ConvertEFormToPDFOperationCompleted, userState)
        End Sub
        
        Private Sub OnConvertEFormToPDFOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConvertEFormToPDFCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConvertEFormToPDFCompleted(Me, New ConvertEFormToPDFCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same byte-array return as ConvertEFormToPDF, plus an Integer exportId sent as an XML
        ''' schema int after vId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ConvertEFormToExcel", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConvertEFormToExcel(ByVal vId As Long, ByVal exportId As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("ConvertEFormToExcel", New Object() {vId, exportId})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ConvertEFormToExcelAsync(ByVal vId As Long, ByVal exportId As Integer)
            Me.ConvertEFormToExcelAsync(vId, exportId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same reuse pattern, storing the delegate for
        ''' OnConvertEFormToExcelOperationCompleted in its field on the first call.
        ''' </summary>
        Public Overloads Sub ConvertEFormToExcelAsync(ByVal vId As Long, ByVal exportId As Integer, ByVal userState As Object)
            If (Me.ConvertEFormToExcelOperationCompleted Is Nothing) Then
                Me.ConvertEFormToExcelOperationCompleted = AddressOf Me.OnConvertEFormToExcelOperationCompleted
            End If
            ' The whole file arrives in one response and is decoded into memory before the
            ' completion event fires, so memory use grows with the size of the export.
            Me.InvokeAsync("ConvertEFormToExcel", New Object() {vId, exportId}, Me.ConvertEFormToExcelOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
