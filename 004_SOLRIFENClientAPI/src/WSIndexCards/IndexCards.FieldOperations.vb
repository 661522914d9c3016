' Wraps remote SOAP operations that update, list, create, reorder and delete index cards and their
' fields. Most operations come as a blocking call and an event-based asynchronous call;
' MoveIndexfieldAsync is the one pair here without its completion handler in this file. A blocking
' method packs its arguments into an object array in signature order, hands that array and its own
' name to the inherited Invoke, and casts the first returned value to XmlNode or String. Each
' short async overload forwards to the overload taking userState, which creates a completion
' callback on first use, keeps it in a per-operation field and calls InvokeAsync. When a request
' finishes, that callback unpacks the base class's completion arguments and raises the matching
' Completed event, but only while a handler is attached.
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
        
        '''<remarks/>
        Public Overloads Sub UpdateIndexCardCloudAsync(ByVal iId As Long, ByVal name As String, ByVal desc As String)
            ' Passes Nothing as userState, so a handler of UpdateIndexCardCloudCompleted gets
            ' Nothing in UserState and cannot use it to tell concurrent calls from this overload
            ' apart.
            Me.UpdateIndexCardCloudAsync(iId, name, desc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateIndexCardCloudAsync(ByVal iId As Long, ByVal name As String, ByVal desc As String, ByVal userState As Object)
            ' The callback delegate is built on the first asynchronous call and kept in this
            ' field, so later calls reuse the same delegate instead of making a new one each time.
            If (Me.UpdateIndexCardCloudOperationCompleted Is Nothing) Then
                Me.UpdateIndexCardCloudOperationCompleted = AddressOf Me.OnUpdateIndexCardCloudOperationCompleted
            End If
            ' Returns before the server answers; the three values must follow the parameter order
            ' of this class's UpdateIndexCardCloud method, because the base class finds that
            ' method's SOAP metadata through the name string and maps the array onto its
            ' parameters by position.
            Me.InvokeAsync("UpdateIndexCardCloud", New Object() {iId, name, desc}, Me.UpdateIndexCardCloudOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the request ends; the argument arrives typed as Object
        ''' because the callback delegate is untyped, so it is cast before use.
        ''' </summary>
        Private Sub OnUpdateIndexCardCloudOperationCompleted(ByVal arg As Object)
            ' UpdateIndexCardCloudCompletedEvent is the hidden field Visual Basic keeps for the
            ' event; it is Nothing while no handler is attached, and in that case the result, any
            ' error and the cancel flag are discarded without notice.
            If (Not (Me.UpdateIndexCardCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into an args object of a type
                ' specific to this operation, so subscribers receive the outcome under that type
                ' rather than as the raw InvokeCompletedEventArgs.
                RaiseEvent UpdateIndexCardCloudCompleted(Me, New UpdateIndexCardCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateIndexCard", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateIndexCard(ByVal iId As Long, ByVal oid As Long, ByVal name As String, ByVal desc As String, ByVal ruleId As String, ByVal parentId As String, ByVal contentBaseId As String) As System.Xml.XmlNode
            ' Blocks until the response arrives; per the Wrapped, Literal attribute, the seven
            ' values become child elements of one wrapper element in the request namespace, and a
            ' SOAP fault from the server surfaces here as an exception instead of a return value.
            Dim results() As Object = Me.Invoke("UpdateIndexCard", New Object() {iId, oid, name, desc, ruleId, parentId, contentBaseId})
            ' The first element of the results array is the operation's return value, handed back
            ' as a raw XmlNode for the caller to read; CType of Nothing to XmlNode yields Nothing
            ' rather than throwing, so callers should check for it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateIndexCardAsync(ByVal iId As Long, ByVal oid As Long, ByVal name As String, ByVal desc As String, ByVal ruleId As String, ByVal parentId As String, ByVal contentBaseId As String)
            ' For example, UpdateIndexCardAsync(7, 3, "Invoice", "text", "r1", "p1", "c1") reaches
            ' the overload below with the same seven values and userState Nothing.
            Me.UpdateIndexCardAsync(iId, oid, name, desc, ruleId, parentId, contentBaseId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateIndexCardAsync(ByVal iId As Long, ByVal oid As Long, ByVal name As String, ByVal desc As String, ByVal ruleId As String, ByVal parentId As String, ByVal contentBaseId As String, ByVal userState As Object)
            ' Same lazy setup as the other operations: the field is filled once with a delegate to
            ' OnUpdateIndexCardOperationCompleted and reused by every later call of either
            ' overload.
            If (Me.UpdateIndexCardOperationCompleted Is Nothing) Then
                Me.UpdateIndexCardOperationCompleted = AddressOf Me.OnUpdateIndexCardOperationCompleted
            End If
            ' The array repeats the order of the blocking UpdateIndexCard signature; iId and oid
            ' are both Long, so swapping them would still compile and would send the IDs in the
            ' wrong positions with no local error.
            Me.InvokeAsync("UpdateIndexCard", New Object() {iId, oid, name, desc, ruleId, parentId, contentBaseId}, Me.UpdateIndexCardOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateIndexCardOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to UpdateIndexCardCompleted the completion is dropped,
            ' including any exception stored in Error, so callers that need failures reported must
            ' attach a handler before starting the call.
            If (Not (Me.UpdateIndexCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed back unchanged from the InvokeAsync call, letting one
                ' handler match each completion to the call that started it.
                RaiseEvent UpdateIndexCardCompleted(Me, New UpdateIndexCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateFieldCloud", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFieldCloud(ByVal icId As Long, ByVal fiId As Long, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String) As System.Xml.XmlNode
            ' length and format travel as strings, so this client does no numeric parsing or range
            ' check on them; whatever they contain is sent as element text.
            Dim results() As Object = Me.Invoke("UpdateFieldCloud", New Object() {icId, fiId, name, length, format, defaultValue})
            ' Returns the response as an XmlNode; a server fault has already been raised as an
            ' exception by Invoke, so reaching this line means a response was received.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateFieldCloudAsync(ByVal icId As Long, ByVal fiId As Long, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String)
            ' Forwards the six values unchanged with userState Nothing to the full overload below.
            Me.UpdateFieldCloudAsync(icId, fiId, name, length, format, defaultValue, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateFieldCloudAsync(ByVal icId As Long, ByVal fiId As Long, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String, ByVal userState As Object)
            If (Me.UpdateFieldCloudOperationCompleted Is Nothing) Then
                Me.UpdateFieldCloudOperationCompleted = AddressOf Me.OnUpdateFieldCloudOperationCompleted
            End If
            ' The array must keep icId, fiId, name, length, format, defaultValue in exactly this
            ' order to line up with the UpdateFieldCloud method's parameters.
            Me.InvokeAsync("UpdateFieldCloud", New Object() {icId, fiId, name, length, format, defaultValue}, Me.UpdateFieldCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFieldCloudOperationCompleted(ByVal arg As Object)
            ' Same guard as the other handlers: without a subscriber to UpdateFieldCloudCompleted,
            ' the outcome of the call is lost.
            If (Not (Me.UpdateFieldCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFieldCloudCompleted(Me, New UpdateFieldCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateField(ByVal icId As Long, ByVal fiId As Long, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As String, ByVal lookupInputType As String, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal isIncludedSummary As Boolean) As System.Xml.XmlNode
            ' Fourteen values are sent by position; the last five are Boolean, and as value types
            ' they are always written to the request, so a flag left False is sent as false rather
            ' than omitted.
            Dim results() As Object = Me.Invoke("UpdateField", New Object() {icId, fiId, name, length, format, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl, isIncludedSummary})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateFieldAsync(ByVal icId As Long, ByVal fiId As Long, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As String, ByVal lookupInputType As String, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal isIncludedSummary As Boolean)
            ' Adds userState Nothing as a fifteenth argument; all fourteen operation values keep
            ' their positions.
            Me.UpdateFieldAsync(icId, fiId, name, length, format, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl, isIncludedSummary, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateFieldAsync(ByVal icId As Long, ByVal fiId As Long, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As String, ByVal lookupInputType As String, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal isIncludedSummary As Boolean, ByVal userState As Object)
            ' Created once per client instance and reused for every UpdateField call made through
            ' either async overload.
            If (Me.UpdateFieldOperationCompleted Is Nothing) Then
                Me.UpdateFieldOperationCompleted = AddressOf Me.OnUpdateFieldOperationCompleted
            End If
            ' This array must match the one in the blocking UpdateField exactly; adding a
            ' parameter means changing both arrays and both async signatures together.
            Me.InvokeAsync("UpdateField", New Object() {icId, fiId, name, length, format, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl, isIncludedSummary}, Me.UpdateFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args object receives the same Results array the blocking call would
                ' return, with the XmlNode as its first element.
                RaiseEvent UpdateFieldCompleted(Me, New UpdateFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetFieldLists", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFieldLists(ByVal icId As Long) As System.Xml.XmlNode
            ' Only the card ID is sent, and the whole field list comes back as one XmlNode that
            ' the caller must walk itself.
            Dim results() As Object = Me.Invoke("GetFieldLists", New Object() {icId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFieldListsAsync(ByVal icId As Long)
            ' For example, GetFieldListsAsync(42) becomes GetFieldListsAsync(42, Nothing), and
            ' later GetFieldListsCompleted reports UserState as Nothing.
            Me.GetFieldListsAsync(icId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFieldListsAsync(ByVal icId As Long, ByVal userState As Object)
            If (Me.GetFieldListsOperationCompleted Is Nothing) Then
                Me.GetFieldListsOperationCompleted = AddressOf Me.OnGetFieldListsOperationCompleted
            End If
            ' A one-element array still has to be an array, because InvokeAsync always takes the
            ' parameters as an object array matched to the method by position.
            Me.InvokeAsync("GetFieldLists", New Object() {icId}, Me.GetFieldListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFieldListsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFieldListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context the base class uses for completions, not inside this
                ' method's caller, so handlers should not rely on running on the thread that
                ' started the request.
                RaiseEvent GetFieldListsCompleted(Me, New GetFieldListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateFieldCloud", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateFieldCloud(ByVal icId As Long, ByVal type As EIndexFieldType, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String) As System.Xml.XmlNode
            ' type is placed in the array as an EIndexFieldType and serialized from that declared
            ' type, so the value sent follows that type's serialization rules rather than a string
            ' chosen here.
            Dim results() As Object = Me.Invoke("CreateFieldCloud", New Object() {icId, type, name, length, format, defaultValue})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateFieldCloudAsync(ByVal icId As Long, ByVal type As EIndexFieldType, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String)
            ' Forwards all six values with userState Nothing.
            Me.CreateFieldCloudAsync(icId, type, name, length, format, defaultValue, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateFieldCloudAsync(ByVal icId As Long, ByVal type As EIndexFieldType, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String, ByVal userState As Object)
            If (Me.CreateFieldCloudOperationCompleted Is Nothing) Then
                Me.CreateFieldCloudOperationCompleted = AddressOf Me.OnCreateFieldCloudOperationCompleted
            End If
            ' The array order here, icId, type, name, length, format, defaultValue, has to match
            ' CreateFieldCloud's parameter list exactly.
            Me.InvokeAsync("CreateFieldCloud", New Object() {icId, type, name, length, format, defaultValue}, Me.CreateFieldCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateFieldCloudOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateFieldCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateFieldCloudCompleted(Me, New CreateFieldCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateField(ByVal icId As Long, ByVal type As EIndexFieldType, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As String, ByVal lookupInputType As String, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal isIncludedSummary As Boolean, ByVal relateCardId As String) As System.Xml.XmlNode
            ' Fifteen values are sent; relateCardId is last and exists only on this create
            ' operation, not on UpdateField, so moving a field to another card is not expressed
            ' through UpdateField's array.
            Dim results() As Object = Me.Invoke("CreateField", New Object() {icId, type, name, length, format, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl, isIncludedSummary, relateCardId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateFieldAsync(ByVal icId As Long, ByVal type As EIndexFieldType, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As String, ByVal lookupInputType As String, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal isIncludedSummary As Boolean, ByVal relateCardId As String)
            ' Adds userState Nothing after relateCardId, leaving the fifteen operation values in
            ' place.
            Me.CreateFieldAsync(icId, type, name, length, format, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl, isIncludedSummary, relateCardId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateFieldAsync(ByVal icId As Long, ByVal type As EIndexFieldType, ByVal name As String, ByVal length As String, ByVal format As String, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As String, ByVal lookupInputType As String, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal isIncludedSummary As Boolean, ByVal relateCardId As String, ByVal userState As Object)
            If (Me.CreateFieldOperationCompleted Is Nothing) Then
                Me.CreateFieldOperationCompleted = AddressOf Me.OnCreateFieldOperationCompleted
            End If
            ' Keep this array in step with the one in the blocking CreateField; an extra or
            ' missing entry breaks the positional mapping onto the parameters.
            Me.InvokeAsync("CreateField", New Object() {icId, type, name, length, format, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl, isIncludedSummary, relateCardId}, Me.CreateFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion args carry the raw Results array, whose first element is the created
                ' field's response node.
                RaiseEvent CreateFieldCompleted(Me, New CreateFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateStringField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateStringField(ByVal icId As Long, ByVal name As String, ByVal length As Integer, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As Long, ByVal lookupInputType As Integer, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean) As System.Xml.XmlNode
            ' Unlike CreateField, length and lookupInputType are Integer and lookupId is Long
            ' here, and isIncludedSummary and relateCardId are absent, so a caller switching
            ' between the two must convert these values.
            Dim results() As Object = Me.Invoke("CreateStringField", New Object() {icId, name, length, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateStringFieldAsync(ByVal icId As Long, ByVal name As String, ByVal length As Integer, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As Long, ByVal lookupInputType As Integer, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean)
            Me.CreateStringFieldAsync(icId, name, length, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateStringFieldAsync(ByVal icId As Long, ByVal name As String, ByVal length As Integer, ByVal defaultValue As String, ByVal ruleId As String, ByVal lookupId As Long, ByVal lookupInputType As Integer, ByVal isRequired As Boolean, ByVal isMultiple As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal userState As Object)
            If (Me.CreateStringFieldOperationCompleted Is Nothing) Then
                Me.CreateStringFieldOperationCompleted = AddressOf Me.OnCreateStringFieldOperationCompleted
            End If
            ' The eleven values go in signature order; the typed length, lookupId and
            ' lookupInputType are serialized as numbers, not text.
            Me.InvokeAsync("CreateStringField", New Object() {icId, name, length, defaultValue, ruleId, lookupId, lookupInputType, isRequired, isMultiple, isEncrypted, isControl}, Me.CreateStringFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateStringFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateStringFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateStringFieldCompleted(Me, New CreateStringFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateIntegerField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateIntegerField(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean) As System.Xml.XmlNode
            ' Seven values with no length, rule, lookup or multiple flag; CreateDecimalField and
            ' CreateDateField take the same shape, and only the operation name selects which kind
            ' of field the server creates.
            Dim results() As Object = Me.Invoke("CreateIntegerField", New Object() {icId, name, format, defaultValue, isRequired, isEncrypted, isControl})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateIntegerFieldAsync(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean)
            Me.CreateIntegerFieldAsync(icId, name, format, defaultValue, isRequired, isEncrypted, isControl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateIntegerFieldAsync(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal userState As Object)
            If (Me.CreateIntegerFieldOperationCompleted Is Nothing) Then
                Me.CreateIntegerFieldOperationCompleted = AddressOf Me.OnCreateIntegerFieldOperationCompleted
            End If
            ' The name string passed to InvokeAsync selects the operation, so copying this line
            ' for another field type without changing the string would create the wrong kind of
            ' field.
            Me.InvokeAsync("CreateIntegerField", New Object() {icId, name, format, defaultValue, isRequired, isEncrypted, isControl}, Me.CreateIntegerFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateIntegerFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateIntegerFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateIntegerFieldCompleted(Me, New CreateIntegerFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateDecimalField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDecimalField(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean) As System.Xml.XmlNode
            ' Same seven-value array as CreateIntegerField; format and defaultValue stay strings
            ' and are sent as given.
            Dim results() As Object = Me.Invoke("CreateDecimalField", New Object() {icId, name, format, defaultValue, isRequired, isEncrypted, isControl})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateDecimalFieldAsync(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean)
            Me.CreateDecimalFieldAsync(icId, name, format, defaultValue, isRequired, isEncrypted, isControl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateDecimalFieldAsync(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal userState As Object)
            If (Me.CreateDecimalFieldOperationCompleted Is Nothing) Then
                Me.CreateDecimalFieldOperationCompleted = AddressOf Me.OnCreateDecimalFieldOperationCompleted
            End If
            ' Pairs the CreateDecimalField name with its own completion field, so decimal
            ' completions raise CreateDecimalFieldCompleted and never the integer or date event.
            Me.InvokeAsync("CreateDecimalField", New Object() {icId, name, format, defaultValue, isRequired, isEncrypted, isControl}, Me.CreateDecimalFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDecimalFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDecimalFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDecimalFieldCompleted(Me, New CreateDecimalFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateDateField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDateField(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean) As System.Xml.XmlNode
            ' Same seven-value shape as the integer and decimal variants; any date value in
            ' defaultValue is sent as the caller's string with no local date conversion.
            Dim results() As Object = Me.Invoke("CreateDateField", New Object() {icId, name, format, defaultValue, isRequired, isEncrypted, isControl})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateDateFieldAsync(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean)
            Me.CreateDateFieldAsync(icId, name, format, defaultValue, isRequired, isEncrypted, isControl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateDateFieldAsync(ByVal icId As Long, ByVal name As String, ByVal format As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal userState As Object)
            If (Me.CreateDateFieldOperationCompleted Is Nothing) Then
                Me.CreateDateFieldOperationCompleted = AddressOf Me.OnCreateDateFieldOperationCompleted
            End If
            ' The callback stored in CreateDateFieldOperationCompleted routes completions to
            ' CreateDateFieldCompleted only.
            Me.InvokeAsync("CreateDateField", New Object() {icId, name, format, defaultValue, isRequired, isEncrypted, isControl}, Me.CreateDateFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDateFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDateFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDateFieldCompleted(Me, New CreateDateFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateBooleanField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateBooleanField(ByVal icId As Long, ByVal name As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean) As System.Xml.XmlNode
            ' Six values with no format; defaultValue is a String even for a Boolean field, so the
            ' caller chooses its text form.
            Dim results() As Object = Me.Invoke("CreateBooleanField", New Object() {icId, name, defaultValue, isRequired, isEncrypted, isControl})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateBooleanFieldAsync(ByVal icId As Long, ByVal name As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean)
            Me.CreateBooleanFieldAsync(icId, name, defaultValue, isRequired, isEncrypted, isControl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateBooleanFieldAsync(ByVal icId As Long, ByVal name As String, ByVal defaultValue As String, ByVal isRequired As Boolean, ByVal isEncrypted As Boolean, ByVal isControl As Boolean, ByVal userState As Object)
            If (Me.CreateBooleanFieldOperationCompleted Is Nothing) Then
                Me.CreateBooleanFieldOperationCompleted = AddressOf Me.OnCreateBooleanFieldOperationCompleted
            End If
            ' Array order icId, name, defaultValue, isRequired, isEncrypted, isControl must match
            ' CreateBooleanField exactly.
            Me.InvokeAsync("CreateBooleanField", New Object() {icId, name, defaultValue, isRequired, isEncrypted, isControl}, Me.CreateBooleanFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateBooleanFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateBooleanFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateBooleanFieldCompleted(Me, New CreateBooleanFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteIndexCard", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteIndexCard(ByVal icId As Long) As String
            ' Unlike the create and update operations, this one returns a String, so the response
            ' is read as plain text rather than an XML node.
            Dim results() As Object = Me.Invoke("DeleteIndexCard", New Object() {icId})
            ' The cast to String yields Nothing when the response has no value, so callers must
            ' handle Nothing as well as any message text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteIndexCardAsync(ByVal icId As Long)
            Me.DeleteIndexCardAsync(icId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteIndexCardAsync(ByVal icId As Long, ByVal userState As Object)
            If (Me.DeleteIndexCardOperationCompleted Is Nothing) Then
                Me.DeleteIndexCardOperationCompleted = AddressOf Me.OnDeleteIndexCardOperationCompleted
            End If
            ' Deleting runs on the server after this call returns; its String result arrives in
            ' DeleteIndexCardCompleted, or is lost if no handler is attached.
            Me.InvokeAsync("DeleteIndexCard", New Object() {icId}, Me.DeleteIndexCardOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteIndexCardOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteIndexCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteIndexCardCompleted(Me, New DeleteIndexCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteIndexField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteIndexField(ByVal icId As Long, ByVal fiId As Long) As String
            ' Both the card and the field ID are sent, in the order icId then fiId; both are Long,
            ' so reversing them compiles but targets different records.
            Dim results() As Object = Me.Invoke("DeleteIndexField", New Object() {icId, fiId})
            ' Returns the server's String reply, or Nothing when the response carries no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteIndexFieldAsync(ByVal icId As Long, ByVal fiId As Long)
            Me.DeleteIndexFieldAsync(icId, fiId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteIndexFieldAsync(ByVal icId As Long, ByVal fiId As Long, ByVal userState As Object)
            If (Me.DeleteIndexFieldOperationCompleted Is Nothing) Then
                Me.DeleteIndexFieldOperationCompleted = AddressOf Me.OnDeleteIndexFieldOperationCompleted
            End If
            ' Keeps the same two-value order as the blocking DeleteIndexField.
            Me.InvokeAsync("DeleteIndexField", New Object() {icId, fiId}, Me.DeleteIndexFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteIndexFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteIndexFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteIndexFieldCompleted(Me, New DeleteIndexFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/MoveIndexfield", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MoveIndexfield(ByVal icId As Long, ByVal fiId As Long, ByVal newPos As Integer) As System.Xml.XmlNode
            ' The name string keeps the lowercase f of the method name because the base class
            ' matches it against this method as declared; renaming either one alone makes the call
            ' fail to find its metadata.
            Dim results() As Object = Me.Invoke("MoveIndexfield", New Object() {icId, fiId, newPos})
            ' The response after the move comes back as an XmlNode for the caller to read.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MoveIndexfieldAsync(ByVal icId As Long, ByVal fiId As Long, ByVal newPos As Integer)
            ' Forwards the card ID, field ID and position with userState Nothing.
            Me.MoveIndexfieldAsync(icId, fiId, newPos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MoveIndexfieldAsync(ByVal icId As Long, ByVal fiId As Long, ByVal newPos As Integer, ByVal userState As Object)
            ' Lazy setup as for the other operations: the delegate is created on the first call
            ' and reused after that.
            If (Me.MoveIndexfieldOperationCompleted Is Nothing) Then
                Me.MoveIndexfieldOperationCompleted = AddressOf Me.OnMoveIndexfieldOperationCompleted
            End If
            ' Returns without waiting; the three values keep the blocking method's order, and
            ' userState comes back unchanged in the completion arguments so one handler can tell
            ' several pending moves apart.
            Me.InvokeAsync("MoveIndexfield", New Object() {icId, fiId, newPos}, Me.MoveIndexfieldOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
