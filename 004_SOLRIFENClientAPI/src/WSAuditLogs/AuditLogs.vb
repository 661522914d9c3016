' Acts as a client proxy for a SOAP audit-log service. Each remote operation is a blocking
' function that calls Invoke and casts the returned slots, plus two Async overloads. Those
' overloads call InvokeAsync, and a private callback later raises the matching Completed event.
' The constructor reads the endpoint from application settings and switches on default credentials
' only when that endpoint is a localhost address on a port of 1024 or above. The shadowing Url and
' UseDefaultCredentials properties share a flag, so that this automatic choice is undone when the
' endpoint moves off localhost, but only if the caller never set credentials themselves.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSAuditLogs
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding whose operations the methods below map to, and
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="AuditLogsSoap", [Namespace]:="http://www.docservice.example/3.0")>  _
    Public Class AuditLogs
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these per-operation callback fields stays Nothing until the first Async call for
        ''' that operation creates it. Later calls then reuse the same delegate instead of
        ''' allocating a new one each time.
        ''' </summary>
        Private GetAuditLogYearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuditLogOfSecuObjectScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuditLogOfSecuObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuditLogOfSecuObjectSimpleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuditLogScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAuditLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetChangeLogOfFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrentLogSinceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself turned default credentials on for a local
        ''' endpoint. It becomes true when the constructor saw a non-local endpoint, and whenever a
        ''' caller assigns UseDefaultCredentials. The Url setter reads it to decide whether it may
        ''' switch credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This goes through the shadowing Url setter. At this point the flag is still False,
            ' and the base URL test returns false for a Nothing URL, so the setter's condition
            ' fails and it just stores the configured value.
            Me.Url = My.MySettings.Default.SOLRIFEN_ClientAPI_WSAuditLogs_AuditLogs
            ' For example, a configured endpoint on localhost port 8080 passes the test, so
            ' default credentials are turned on. The flag is left false to mark that choice as
            ' automatic and therefore reversible.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the choice counts as settled, so later Url changes never
                ' touch credentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, credentials were
                ' set automatically, and the new endpoint is not local. Starting on localhost port
                ' 8080 and moving to a remote host turns credentials off, while moving to
                ' localhost port 5000 keeps them on. The write goes to MyBase, so the flag stays
                ' false, and moving back to localhost later does not turn credentials on again.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the test above, because that test has to read the
                ' old endpoint from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment, even of the current value, marks the choice as explicit. From
                ' then on the Url setter leaves credentials alone.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each of these events is raised at most once per Async call, when the reply, a fault or a
        ''' cancellation arrives. Its arguments carry the invoke results, the error, the cancelled
        ''' flag and the caller's user state.
        ''' </summary>
        Public Event GetAuditLogYearCompleted As GetAuditLogYearCompletedEventHandler
        
        Public Event GetAuditLogOfSecuObjectScriptCompleted As GetAuditLogOfSecuObjectScriptCompletedEventHandler
        
        Public Event GetAuditLogOfSecuObjectCompleted As GetAuditLogOfSecuObjectCompletedEventHandler
        
        Public Event GetAuditLogOfSecuObjectSimpleCompleted As GetAuditLogOfSecuObjectSimpleCompletedEventHandler
        
        Public Event GetAuditLogScriptCompleted As GetAuditLogScriptCompletedEventHandler
        
        Public Event GetAuditLogCompleted As GetAuditLogCompletedEventHandler
        
        Public Event GetChangeLogOfFolderCompleted As GetChangeLogOfFolderCompletedEventHandler
        
        Public Event GetCurrentLogSinceCompleted As GetCurrentLogSinceCompletedEventHandler
        
        ''' <summary>
        ''' Invoke finds this attribute through the method name passed to it, so the string in
        ''' Invoke must stay equal to this function's name. The request and response are
        ''' document/literal and wrapped in an element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetAuditLogYear", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuditLogYear() As System.Xml.XmlNode
            ' There are no parameters, so an empty argument array is sent. Slot 0 of the results
            ' holds the return value, and a SOAP fault surfaces from Invoke as an exception rather
            ' than as a result.
            Dim results() As Object = Me.Invoke("GetAuditLogYear", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAuditLogYearAsync()
            ' Passes Nothing as the user state, so the Completed event reports Nothing in
            ' UserState.
            Me.GetAuditLogYearAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback delegate is created on first use. userState travels with the call, comes
        ''' back in the event arguments, and is the key that CancelAsync uses to find the pending
        ''' call.
        ''' </summary>
        Public Overloads Sub GetAuditLogYearAsync(ByVal userState As Object)
            If (Me.GetAuditLogYearOperationCompleted Is Nothing) Then
                Me.GetAuditLogYearOperationCompleted = AddressOf Me.OnGetAuditLogYearOperationCompleted
            End If
            Me.InvokeAsync("GetAuditLogYear", New Object(-1) {}, Me.GetAuditLogYearOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes. The GetAuditLogYearCompletedEvent backing field is
        ''' Nothing while no handler is attached, and in that case the reply is dropped without
        ''' raising anything.
        ''' </summary>
        Private Sub OnGetAuditLogYearOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuditLogYearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuditLogYearCompleted(Me, New GetAuditLogYearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetAuditLogOfSecuObjectScript", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuditLogOfSecuObjectScript(ByVal sId As Long, ByVal expression As String, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' The array order must match this function's parameter order, because Invoke binds
            ' array positions to the parameters declared on the method.
            Dim results() As Object = Me.Invoke("GetAuditLogOfSecuObjectScript", New Object() {sId, expression, start, count})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAuditLogOfSecuObjectScriptAsync(ByVal sId As Long, ByVal expression As String, ByVal start As Integer, ByVal count As Integer)
            Me.GetAuditLogOfSecuObjectScriptAsync(sId, expression, start, count, Nothing)
        End Sub
        
        Public Overloads Sub GetAuditLogOfSecuObjectScriptAsync(ByVal sId As Long, ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetAuditLogOfSecuObjectScriptOperationCompleted Is Nothing) Then
                Me.GetAuditLogOfSecuObjectScriptOperationCompleted = AddressOf Me.OnGetAuditLogOfSecuObjectScriptOperationCompleted
            End If
            ' The same four values go out as in the blocking call. The XML reply arrives only
            ' through the Completed event's results.
            Me.InvokeAsync("GetAuditLogOfSecuObjectScript", New Object() {sId, expression, start, count}, Me.GetAuditLogOfSecuObjectScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAuditLogOfSecuObjectScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuditLogOfSecuObjectScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuditLogOfSecuObjectScriptCompleted(Me, New GetAuditLogOfSecuObjectScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetAuditLogOfSecuObject", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuditLogOfSecuObject(ByVal sId As Long, ByRef expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GetAuditLogOfSecuObject", New Object() {sId, expression, start, count})
            ' Slot 1 holds the returned value of the ByRef parameter, and slot 0 the function
            ' result. Swapping these indexes would hand the caller the wrong node in each place.
            expression = CType(results(1),System.Xml.XmlNode)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Here expression is passed ByVal, so the caller's variable is never updated. The node the
        ''' service sends back is available only through the Completed event's results.
        ''' </summary>
        Public Overloads Sub GetAuditLogOfSecuObjectAsync(ByVal sId As Long, ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer)
            Me.GetAuditLogOfSecuObjectAsync(sId, expression, start, count, Nothing)
        End Sub
        
        Public Overloads Sub GetAuditLogOfSecuObjectAsync(ByVal sId As Long, ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetAuditLogOfSecuObjectOperationCompleted Is Nothing) Then
                Me.GetAuditLogOfSecuObjectOperationCompleted = AddressOf Me.OnGetAuditLogOfSecuObjectOperationCompleted
            End If
            ' The request carries the same four values as the blocking call, including the
            ' expression node as it was at the time of the call.
            Me.InvokeAsync("GetAuditLogOfSecuObject", New Object() {sId, expression, start, count}, Me.GetAuditLogOfSecuObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAuditLogOfSecuObjectOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuditLogOfSecuObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuditLogOfSecuObjectCompleted(Me, New GetAuditLogOfSecuObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetAuditLogOfSecuObjectSimple", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuditLogOfSecuObjectSimple(ByVal sId As Long, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' Differs from GetAuditLogOfSecuObjectScript only in sending no expression; sId, start
            ' and count are sent in that order.
            Dim results() As Object = Me.Invoke("GetAuditLogOfSecuObjectSimple", New Object() {sId, start, count})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAuditLogOfSecuObjectSimpleAsync(ByVal sId As Long, ByVal start As Integer, ByVal count As Integer)
            Me.GetAuditLogOfSecuObjectSimpleAsync(sId, start, count, Nothing)
        End Sub
        
        Public Overloads Sub GetAuditLogOfSecuObjectSimpleAsync(ByVal sId As Long, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetAuditLogOfSecuObjectSimpleOperationCompleted Is Nothing) Then
                Me.GetAuditLogOfSecuObjectSimpleOperationCompleted = AddressOf Me.OnGetAuditLogOfSecuObjectSimpleOperationCompleted
            End If
            Me.InvokeAsync("GetAuditLogOfSecuObjectSimple", New Object() {sId, start, count}, Me.GetAuditLogOfSecuObjectSimpleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' As with the other callbacks, the event is raised only when at least one handler is
        ''' attached at the moment the reply arrives.
        ''' </summary>
        Private Sub OnGetAuditLogOfSecuObjectSimpleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuditLogOfSecuObjectSimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuditLogOfSecuObjectSimpleCompleted(Me, New GetAuditLogOfSecuObjectSimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetAuditLogScript", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuditLogScript(ByVal expression As String, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' Sends expression as a plain string, unlike GetAuditLog, which sends it as an XML
            ' node and receives one back.
            Dim results() As Object = Me.Invoke("GetAuditLogScript", New Object() {expression, start, count})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAuditLogScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer)
            Me.GetAuditLogScriptAsync(expression, start, count, Nothing)
        End Sub
        
        Public Overloads Sub GetAuditLogScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetAuditLogScriptOperationCompleted Is Nothing) Then
                Me.GetAuditLogScriptOperationCompleted = AddressOf Me.OnGetAuditLogScriptOperationCompleted
            End If
            Me.InvokeAsync("GetAuditLogScript", New Object() {expression, start, count}, Me.GetAuditLogScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAuditLogScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuditLogScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuditLogScriptCompleted(Me, New GetAuditLogScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetAuditLog", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuditLog(ByRef expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer) As System.Xml.XmlNode
            ' As in GetAuditLogOfSecuObject, slot 1 carries the service's updated expression node,
            ' which overwrites the caller's ByRef argument before slot 0 is returned.
            Dim results() As Object = Me.Invoke("GetAuditLog", New Object() {expression, start, count})
            expression = CType(results(1),System.Xml.XmlNode)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAuditLogAsync(ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer)
            Me.GetAuditLogAsync(expression, start, count, Nothing)
        End Sub
        
        ''' <summary>
        ''' The expression node is sent ByVal here, so only the event's results expose what the
        ''' service sent back for it.
        ''' </summary>
        Public Overloads Sub GetAuditLogAsync(ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetAuditLogOperationCompleted Is Nothing) Then
                Me.GetAuditLogOperationCompleted = AddressOf Me.OnGetAuditLogOperationCompleted
            End If
            Me.InvokeAsync("GetAuditLog", New Object() {expression, start, count}, Me.GetAuditLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAuditLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuditLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuditLogCompleted(Me, New GetAuditLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetChangeLogOfFolder", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChangeLogOfFolder(ByVal fId As Long, ByVal since As Date) As System.Xml.XmlNode
            ' since is serialized as an XML date-time value next to fId. The result in slot 0 is
            ' cast to an XmlNode.
            Dim results() As Object = Me.Invoke("GetChangeLogOfFolder", New Object() {fId, since})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetChangeLogOfFolderAsync(ByVal fId As Long, ByVal since As Date)
            Me.GetChangeLogOfFolderAsync(fId, since, Nothing)
        End Sub
        
        Public Overloads Sub GetChangeLogOfFolderAsync(ByVal fId As Long, ByVal since As Date, ByVal userState As Object)
            If (Me.GetChangeLogOfFolderOperationCompleted Is Nothing) Then
                Me.GetChangeLogOfFolderOperationCompleted = AddressOf Me.OnGetChangeLogOfFolderOperationCompleted
            End If
            ' The argument array must keep fId before since so that it lines up with the
            ' parameters of GetChangeLogOfFolder.
            Me.InvokeAsync("GetChangeLogOfFolder", New Object() {fId, since}, Me.GetChangeLogOfFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChangeLogOfFolderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetChangeLogOfFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetChangeLogOfFolderCompleted(Me, New GetChangeLogOfFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.docservice.example/3.0/GetCurrentLogSince", RequestNamespace:="http://www.docservice.example/3.0", ResponseNamespace:="http://www.docservice.example/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrentLogSince() As String
            ' Unlike the other operations, this one returns a String. If the service sends no
            ' value, the cast gives Nothing rather than throwing.
            Dim results() As Object = Me.Invoke("GetCurrentLogSince", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCurrentLogSinceAsync()
            Me.GetCurrentLogSinceAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetCurrentLogSinceAsync(ByVal userState As Object)
            If (Me.GetCurrentLogSinceOperationCompleted Is Nothing) Then
                Me.GetCurrentLogSinceOperationCompleted = AddressOf Me.OnGetCurrentLogSinceOperationCompleted
            End If
            ' It takes no arguments, so only the callback and the user state distinguish this
            ' call.
            Me.InvokeAsync("GetCurrentLogSince", New Object(-1) {}, Me.GetCurrentLogSinceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrentLogSinceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrentLogSinceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCurrentLogSinceCompleted(Me, New GetCurrentLogSinceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending call started with this same
        ''' userState. That call's Completed event then reports Cancelled as true.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns true only for a host equal to localhost, in any letter case, on a port of 1024
        ''' or above. Localhost on port 8080 is true. Localhost with no port gives the scheme
        ''' default of 80 and is therefore false. A numeric loopback address on port 8080 is also
        ''' false, because the host text is compared, not the address it points to.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' A Nothing URL is reported as not local before any parsing, which lets the Url setter
            ' test a base URL that has not been set yet.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which then surfaces from the constructor or the Url setter of this class.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
