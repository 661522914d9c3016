' Wraps a SOAP web service in a client proxy for index card access permissions, importing lookup
' items and replacing project codes. Each operation has a blocking call that returns the first
' entry of the result array, cast to the declared type. Most operations also have an event-based
' async form, made of three parts: an Async overload that caches a SendOrPostCallback and hands
' the arguments to InvokeAsync, a private handler that turns the protocol's
' InvokeCompletedEventArgs into a typed args object, and the matching Completed event. The
' per-operation callback fields are the only state shared across calls. A handler must be attached
' to the Completed event before the call finishes, or the outcome is dropped. The typed args
' classes hold the raw result array and throw the recorded failure when Result is read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSIndexCards
    
    Partial Public Class IndexCards
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for ImportLookupItem calls. It is Nothing until the first
        ''' ImportLookupItemAsync call creates it, and that same instance is reused for every later
        ''' call.
        ''' </summary>
        Private ImportLookupItemOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetIndexCardAccessPermission. Each operation keeps its own
        ''' field, so every completion reaches its own handler and raises only its own event.
        ''' </summary>
        Private GetIndexCardAccessPermissionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for CreateIndexCardAccessPermission. It is created the first time
        ''' the nine-argument async overload runs.
        ''' </summary>
        Private CreateIndexCardAccessPermissionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for UpdateIndexCardAccessPermission. It is set lazily, in the same
        ''' way as the others.
        ''' </summary>
        Private UpdateIndexCardAccessPermissionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for DeleteIndexCardAccessPermission. It is bound to
        ''' OnDeleteIndexCardAccessPermissionOperationCompleted on first async use.
        ''' </summary>
        Private DeleteIndexCardAccessPermissionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for ReplaceProjectCode. It stays Nothing if only the blocking
        ''' ReplaceProjectCode is ever called.
        ''' </summary>
        Private ReplaceProjectCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Overloads Sub ImportLookupItemAsync(ByVal name As String, ByVal identifier As String, ByVal userState As Object)
            ' The delegate is built only once per proxy instance. Because it is bound to Me,
            ' completions always come back to this proxy's handler.
            If (Me.ImportLookupItemOperationCompleted Is Nothing) Then
                Me.ImportLookupItemOperationCompleted = AddressOf Me.OnImportLookupItemOperationCompleted
            End If
            ' InvokeAsync serializes name and then identifier, returns at once, and later runs the
            ' cached callback with the outcome. The operation name string must match a web method
            ' of this proxy, because the protocol looks up that method's SOAP metadata by this
            ' name. userState is passed through unchanged to the completion args, and CancelAsync
            ' uses it as the key to pick this call.
            Me.InvokeAsync("ImportLookupItem", New Object() {name, identifier}, Me.ImportLookupItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion object from the protocol and turns it into the typed
        ''' ImportLookupItemCompleted event.
        ''' </summary>
        Private Sub OnImportLookupItemOperationCompleted(ByVal arg As Object)
            ' ImportLookupItemCompletedEvent is the hidden backing field VB keeps for the event,
            ' and it is Nothing when no handler is attached. In that case nothing is raised and
            ' the result, including any error, is lost.
            If (Not (Me.ImportLookupItemCompletedEvent) Is Nothing) Then
                ' The object always comes from InvokeAsync as an InvokeCompletedEventArgs, so this
                ' narrowing cast matches what the protocol delivers.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed into the typed args in that
                ' order, the same order the constructors of the args classes below expect. The
                ' handler receives this proxy as sender.
                RaiseEvent ImportLookupItemCompleted(Me, New ImportLookupItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetIndexCardAccessPermission", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function GetIndexCardAccessPermission(ByVal iId As Long) As System.Xml.XmlNode
            ' Invoke blocks until the response arrives. It maps the object array by position onto
            ' this method's parameters, so the array order must follow the signature. A SOAP fault
            ' surfaces as an exception thrown here, not as a return value.
            Dim results() As Object = Me.Invoke("GetIndexCardAccessPermission", New Object() {iId})
            ' results(0) is the deserialized return value. With literal, wrapped binding the
            ' return element comes back as a raw XmlNode, so reading the permission data out of it
            ' is left to the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIndexCardAccessPermissionAsync(ByVal iId As Long)
            ' Passes Nothing as userState, so the handler sees UserState as Nothing and
            ' CancelAsync cannot single out this call by a state object.
            Me.GetIndexCardAccessPermissionAsync(iId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIndexCardAccessPermissionAsync(ByVal iId As Long, ByVal userState As Object)
            ' The callback is cached on first use, in the same way as the ImportLookupItem
            ' delegate.
            If (Me.GetIndexCardAccessPermissionOperationCompleted Is Nothing) Then
                Me.GetIndexCardAccessPermissionOperationCompleted = AddressOf Me.OnGetIndexCardAccessPermissionOperationCompleted
            End If
            ' iId is boxed as a Long and sent as the only parameter. The same name string also
            ' appears in the SOAP method attribute of the blocking call.
            Me.InvokeAsync("GetIndexCardAccessPermission", New Object() {iId}, Me.GetIndexCardAccessPermissionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion into GetIndexCardAccessPermissionCompleted, and raises it only
        ''' if the event has a handler.
        ''' </summary>
        Private Sub OnGetIndexCardAccessPermissionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIndexCardAccessPermissionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the result array unchanged, so the handler reads the
                ' returned node from its first entry.
                RaiseEvent GetIndexCardAccessPermissionCompleted(Me, New GetIndexCardAccessPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateIndexCardAccessPermission", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function CreateIndexCardAccessPermission(ByVal iId As Long, ByVal rId As Long, ByVal plId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String) As System.Xml.XmlNode
            ' The eight values go in parameter order: iId, rId, plId, the fn1 and cv1 pair, cond,
            ' then the fn2 and cv2 pair. Swapping two String entries would still serialize without
            ' error, but each value would be sent under the wrong parameter element.
            Dim results() As Object = Me.Invoke("CreateIndexCardAccessPermission", New Object() {iId, rId, plId, fn1, cv1, cond, fn2, cv2})
            ' The service's reply for the created permission comes back as an XmlNode and is not
            ' interpreted here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateIndexCardAccessPermissionAsync(ByVal iId As Long, ByVal rId As Long, ByVal plId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String)
            ' Forwards to the overload with userState set to Nothing, keeping the argument order
            ' unchanged.
            Me.CreateIndexCardAccessPermissionAsync(iId, rId, plId, fn1, cv1, cond, fn2, cv2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateIndexCardAccessPermissionAsync(ByVal iId As Long, ByVal rId As Long, ByVal plId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String, ByVal userState As Object)
            ' The delegate is created on first async use, and later calls reuse the cached
            ' instance.
            If (Me.CreateIndexCardAccessPermissionOperationCompleted Is Nothing) Then
                Me.CreateIndexCardAccessPermissionOperationCompleted = AddressOf Me.OnCreateIndexCardAccessPermissionOperationCompleted
            End If
            ' The argument array must keep the same order as the blocking
            ' CreateIndexCardAccessPermission, because both are mapped onto the same web method.
            Me.InvokeAsync("CreateIndexCardAccessPermission", New Object() {iId, rId, plId, fn1, cv1, cond, fn2, cv2}, Me.CreateIndexCardAccessPermissionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreateIndexCardAccessPermissionCompleted only when a handler exists. Otherwise
        ''' the completion is ignored.
        ''' </summary>
        Private Sub OnCreateIndexCardAccessPermissionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateIndexCardAccessPermissionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateIndexCardAccessPermissionCompleted(Me, New CreateIndexCardAccessPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateIndexCardAccessPermission", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function UpdateIndexCardAccessPermission(ByVal iId As Long, ByVal icaId As Long, ByVal plId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String) As System.Xml.XmlNode
            ' Same shape as the create call, except that the second Long is icaId instead of rId.
            ' The array follows that order exactly.
            Dim results() As Object = Me.Invoke("UpdateIndexCardAccessPermission", New Object() {iId, icaId, plId, fn1, cv1, cond, fn2, cv2})
            ' Returns the first result entry as an XmlNode, leaving its content to the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateIndexCardAccessPermissionAsync(ByVal iId As Long, ByVal icaId As Long, ByVal plId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String)
            ' The convenience overload without a userState passes Nothing for it.
            Me.UpdateIndexCardAccessPermissionAsync(iId, icaId, plId, fn1, cv1, cond, fn2, cv2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateIndexCardAccessPermissionAsync(ByVal iId As Long, ByVal icaId As Long, ByVal plId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String, ByVal userState As Object)
            ' Lazily binds the update completion handler, once per proxy instance.
            If (Me.UpdateIndexCardAccessPermissionOperationCompleted Is Nothing) Then
                Me.UpdateIndexCardAccessPermissionOperationCompleted = AddressOf Me.OnUpdateIndexCardAccessPermissionOperationCompleted
            End If
            ' The eight values match the blocking update's parameter order, so both call forms
            ' send identical requests.
            Me.InvokeAsync("UpdateIndexCardAccessPermission", New Object() {iId, icaId, plId, fn1, cv1, cond, fn2, cv2}, Me.UpdateIndexCardAccessPermissionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the update outcome through UpdateIndexCardAccessPermissionCompleted, and only
        ''' if the event has a handler.
        ''' </summary>
        Private Sub OnUpdateIndexCardAccessPermissionOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateIndexCardAccessPermissionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateIndexCardAccessPermissionCompleted(Me, New UpdateIndexCardAccessPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteIndexCardAccessPermission", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function DeleteIndexCardAccessPermission(ByVal iId As Long, ByVal icaId As Long) As String
            ' Only iId and icaId are sent. Unlike the other permission calls, the reply is
            ' declared as a plain String, not an XmlNode.
            Dim results() As Object = Me.Invoke("DeleteIndexCardAccessPermission", New Object() {iId, icaId})
            ' Casting Nothing to String yields Nothing, so an empty return value reaches the
            ' caller as Nothing rather than causing an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteIndexCardAccessPermissionAsync(ByVal iId As Long, ByVal icaId As Long)
            ' Starts the delete without a state object, forwarding Nothing as userState.
            Me.DeleteIndexCardAccessPermissionAsync(iId, icaId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteIndexCardAccessPermissionAsync(ByVal iId As Long, ByVal icaId As Long, ByVal userState As Object)
            ' Caches the delete completion delegate the first time it is needed.
            If (Me.DeleteIndexCardAccessPermissionOperationCompleted Is Nothing) Then
                Me.DeleteIndexCardAccessPermissionOperationCompleted = AddressOf Me.OnDeleteIndexCardAccessPermissionOperationCompleted
            End If
            ' Sends iId and icaId in this order. The outcome arrives later through
            ' DeleteIndexCardAccessPermissionCompleted.
            Me.InvokeAsync("DeleteIndexCardAccessPermission", New Object() {iId, icaId}, Me.DeleteIndexCardAccessPermissionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the delete event with the typed args when a handler is attached. Otherwise the
        ''' result is dropped.
        ''' </summary>
        Private Sub OnDeleteIndexCardAccessPermissionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteIndexCardAccessPermissionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteIndexCardAccessPermissionCompleted(Me, New DeleteIndexCardAccessPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ReplaceProjectCode", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function ReplaceProjectCode(ByVal oldProjectCode As String, ByVal newProjectCode As String) As String
            ' Sends oldProjectCode first and newProjectCode second. Reversing them would send each
            ' code under the other's parameter element.
            Dim results() As Object = Me.Invoke("ReplaceProjectCode", New Object() {oldProjectCode, newProjectCode})
            ' The service's answer is returned as a String. A Nothing value passes through
            ' unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceProjectCodeAsync(ByVal oldProjectCode As String, ByVal newProjectCode As String)
            ' Passes Nothing as userState to the full overload.
            Me.ReplaceProjectCodeAsync(oldProjectCode, newProjectCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReplaceProjectCodeAsync(ByVal oldProjectCode As String, ByVal newProjectCode As String, ByVal userState As Object)
            ' Binds the ReplaceProjectCode completion handler on first async use.
            If (Me.ReplaceProjectCodeOperationCompleted Is Nothing) Then
                Me.ReplaceProjectCodeOperationCompleted = AddressOf Me.OnReplaceProjectCodeOperationCompleted
            End If
            ' Both codes travel in the same order as in the blocking call.
            Me.InvokeAsync("ReplaceProjectCode", New Object() {oldProjectCode, newProjectCode}, Me.ReplaceProjectCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the raw completion into ReplaceProjectCodeCompleted, and only when a handler
        ''' exists.
        ''' </summary>
        Private Sub OnReplaceProjectCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReplaceProjectCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReplaceProjectCodeCompleted(Me, New ReplaceProjectCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Event ImportLookupItemCompleted As ImportLookupItemCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIndexCardAccessPermissionCompleted As GetIndexCardAccessPermissionCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateIndexCardAccessPermissionCompleted As CreateIndexCardAccessPermissionCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateIndexCardAccessPermissionCompleted As UpdateIndexCardAccessPermissionCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteIndexCardAccessPermissionCompleted As DeleteIndexCardAccessPermissionCompletedEventHandler
        
        '''<remarks/>
        Public Event ReplaceProjectCodeCompleted As ReplaceProjectCodeCompletedEventHandler
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base member and exposes cancellation on this type, passing
            ' userState through unchanged. Only a call started with that same userState object is
            ' targeted, so calls started through the overloads without a state object cannot be
            ' picked out this way.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before any parsing. Parsing would throw on such input.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for relative or malformed strings, so only
            ' absolute URLs reach the checks below.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            Else
                Return false
            End If
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllIndexCardsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the result array exactly as passed in. Only entry 0, the operation's return value,
        ''' is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, so only code in this assembly can build these args. The exception,
        ''' the cancelled flag and userState go to AsyncCompletedEventArgs, which exposes them as
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
                ' cancelled. If the call failed, it throws a TargetInvocationException wrapping
                ' Error. Result therefore returns a value only after a successful call.
                Me.RaiseExceptionIfNecessary
                ' Reads the first entry as an XmlNode. The array is not checked, so it must hold
                ' at least one entry when the call succeeded.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllIndexCardsAdvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array of the completed GetAllIndexCardsAdv call, stored exactly as passed to the
        ''' constructor.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the failure, cancellation and state details to the base class, and keeps the
        ''' result array for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Guards Result: a cancelled or failed call throws here instead of returning a
                ' node.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllIndexCardsOfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of a GetAllIndexCardsOf call. Entry 0 carries the return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction contract as the other args classes: results first, then the exception,
        ''' the cancelled flag and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Handlers should check Error and Cancelled before reading Result, because this
                ' line throws in either case.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllIndexCardsForQueryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array of a GetAllIndexCardsForQuery completion, kept as passed in.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend construction keeps creation inside this assembly's completion handlers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' The first result entry is returned as an XmlNode. Interpreting the node is left
                ' to the caller.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetIndexCardsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the results of a GetIndexCards completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base class arguments are passed straight through, and only the array is kept locally.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A cancelled or failed call makes Result throw rather than return Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetIndexCardByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results of a GetIndexCardByName completion, with the return value at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception, the cancelled flag and userState go to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to XmlNode. If entry 0 holds Nothing, Result returns Nothing.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetIndexCardByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of a GetIndexCardById completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructor parameters follow the Results, Error, Cancelled, UserState order used by the
        ''' completion handlers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Failure and cancellation are raised here, before any access to the array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateIndexCardCloudCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array of a CreateIndexCardCloud completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array by reference and sends everything else to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the first entry as an XmlNode, the same as the other node-returning args
                ' classes.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateIndexCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a CreateIndexCard completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, used only with arguments taken from InvokeCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Reading Result after a failed create throws a TargetInvocationException that
                ' wraps the failure.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllContentBasesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a GetAllContentBases completion, with the return value at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the completion details to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned node is passed through without inspection.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateIndexCardCloudCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of an UpdateIndexCardCloud completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-argument contract as the sibling args classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Cancellation makes Result throw InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateIndexCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of an UpdateIndexCard completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array and sends the error and state to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns entry 0 as an XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateFieldCloudCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of an UpdateFieldCloud completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor keeps the array reference. Its entries are read only when Result is
        ''' accessed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Guard first, then the cast, so a failed call never reaches the array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of an UpdateField completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor taking the same four values as the others.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' The first entry is cast to XmlNode for the caller.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetFieldListsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a GetFieldLists completion, with index 0 holding the return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Sends the error, cancellation and state to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws for a cancelled or failed call before the value is returned.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateFieldCloudCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a CreateFieldCloud completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction order: results, exception, cancelled, userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the node from entry 0.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a CreateField completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array and passes the rest to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Handlers must check Error first, or reading Result will throw.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateStringFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a CreateStringField completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor shared in form with the other field-creation args classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns entry 0 as an XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateIntegerFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a CreateIntegerField completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the completion details to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Cancelled or failed calls throw here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateDecimalFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a CreateDecimalField completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array as passed in.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' The node is returned without interpretation.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateDateFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a CreateDateField completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-value constructor as its siblings.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Guards the read against cancellation and failure.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CreateBooleanFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a CreateBooleanField completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the exception, the cancelled flag and userState upward.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the first entry as an XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeleteIndexCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a DeleteIndexCard completion. Here entry 0 holds a String, not a node.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array and sends the other completion details to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result on a failed or cancelled delete throws rather than returning a
                ' message.
                Me.RaiseExceptionIfNecessary
                ' Casts entry 0 to String. A Nothing entry comes back as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeleteIndexFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of a DeleteIndexField completion. Like DeleteIndexCard, its value is a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor in the same four-argument order.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Raises the recorded failure or cancellation before the value is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first entry as a String, so a Nothing entry passes through as
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
