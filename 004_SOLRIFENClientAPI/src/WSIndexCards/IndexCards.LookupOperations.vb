' Exposes the lookup operations of a remote SOAP service as methods on the IndexCards client
' proxy: reading lookups, creating, updating and deleting lookups and their items, fetching
' filtered or paged item lists, checking modification times and importing items. Each operation
' has a synchronous function that packs its arguments into an object array, calls the inherited
' Invoke and casts the first result. A pair of Async subs sends the same array through
' InvokeAsync, and a private handler wraps the outcome in an event args object and raises the
' matching Completed event. The async path depends on callback fields and events declared
' elsewhere in the class, and on a synchronous method with the exact name passed as a string.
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
        ''' Runs when the asynchronous by-name lookup request ends. The checked value is the hidden
        ''' delegate field that Visual Basic keeps behind the GetLookupByNameCompleted event. It is
        ''' Nothing while no handler is attached, and in that case the reply, including any error it
        ''' carries, is dropped without being raised.
        ''' </summary>
        Private Sub OnGetLookupByNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupByNameCompletedEvent) Is Nothing) Then
                ' The callback signature only gives an Object, so it is cast here. The protocol
                ' base passes InvokeCompletedEventArgs, which bundles the results array, any
                ' exception, the cancelled flag and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are handed on unchanged, so a handler can check Error and
                ' Cancelled before it reads the result.
                RaiseEvent GetLookupByNameCompleted(Me, New GetLookupByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: the request body is one element named after the
        ''' operation in the service namespace, with one child element per parameter in declared
        ''' order. The first argument is the SOAPAction value the server uses to dispatch the call.
        ''' InvokeAsync reads this same attribute, so changing it affects both call paths.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupById(ByVal id As Long) As System.Xml.XmlNode
            ' Invoke serializes id, sends the request and blocks until the reply arrives. A SOAP
            ' fault from the server surfaces here as an exception rather than as a return value.
            Dim results() As Object = Me.Invoke("GetLookupById", New Object() {id})
            ' results(0) holds the operation's return value. It is returned as a raw XmlNode that
            ' callers must parse themselves. If it is Nothing, the cast returns Nothing instead of
            ' failing, so callers need a null check.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Overload without caller state. Passing Nothing leaves UserState empty in the completed
        ''' event, so several calls started this way can't be told apart by it.
        ''' </summary>
        Public Overloads Sub GetLookupByIdAsync(ByVal id As Long)
            Me.GetLookupByIdAsync(id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The reply comes back later through OnGetLookupByIdOperationCompleted
        ''' and then the GetLookupByIdCompleted event, not through a return value.
        ''' </summary>
        Public Overloads Sub GetLookupByIdAsync(ByVal id As Long, ByVal userState As Object)
            ' The callback delegate is built on first use and cached in the field, so later calls
            ' reuse the same instance instead of allocating a new one each time.
            If (Me.GetLookupByIdOperationCompleted Is Nothing) Then
                Me.GetLookupByIdOperationCompleted = AddressOf Me.OnGetLookupByIdOperationCompleted
            End If
            ' The string must match the synchronous GetLookupById function, because the base takes
            ' the SOAP attribute and parameter list from that method. The array must follow that
            ' function's parameter order.
            Me.InvokeAsync("GetLookupById", New Object() {id}, Me.GetLookupByIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base's completion callback to the public GetLookupByIdCompleted event; with
        ''' no subscriber the reply is discarded.
        ''' </summary>
        Private Sub OnGetLookupByIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupByIdCompleted(Me, New GetLookupByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Creates a lookup. The five arguments become child elements in declared order. For
        ''' example, oId 7, name Colors, lookupType 2, indexCardId A1 and syncWithGroup True are
        ''' sent as 7, Colors, 2, A1, true.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateLookup", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateLookup(ByVal oId As Long, ByVal name As String, ByVal lookupType As Integer, ByVal indexCardId As String, ByVal syncWithGroup As Boolean) As System.Xml.XmlNode
            ' Invoke pairs array entries with parameters by position. Reordering this array
            ' without reordering the function signature would put values under the wrong element
            ' names.
            Dim results() As Object = Me.Invoke("CreateLookup", New Object() {oId, name, lookupType, indexCardId, syncWithGroup})
            ' Like the other XML-returning operations, the reply is handed back uninterpreted; any
            ' new lookup data lies inside this node for the caller to read.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as the state object.
        ''' </summary>
        Public Overloads Sub CreateLookupAsync(ByVal oId As Long, ByVal name As String, ByVal lookupType As Integer, ByVal indexCardId As String, ByVal syncWithGroup As Boolean)
            Me.CreateLookupAsync(oId, name, lookupType, indexCardId, syncWithGroup, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same five values as CreateLookup without blocking; the result arrives through
        ''' CreateLookupCompleted.
        ''' </summary>
        Public Overloads Sub CreateLookupAsync(ByVal oId As Long, ByVal name As String, ByVal lookupType As Integer, ByVal indexCardId As String, ByVal syncWithGroup As Boolean, ByVal userState As Object)
            ' The callback is created lazily here, so the first async create call also sets up the
            ' handler for all later ones.
            If (Me.CreateLookupOperationCompleted Is Nothing) Then
                Me.CreateLookupOperationCompleted = AddressOf Me.OnCreateLookupOperationCompleted
            End If
            ' The argument array is built exactly as in the synchronous CreateLookup; the two must
            ' stay in step.
            Me.InvokeAsync("CreateLookup", New Object() {oId, name, lookupType, indexCardId, syncWithGroup}, Me.CreateLookupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CreateLookupCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnCreateLookupOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateLookupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array is passed, not only results(0), together with the error,
                ' the cancelled flag and the userState.
                RaiseEvent CreateLookupCompleted(Me, New CreateLookupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as CreateLookup with the lookup's own lId in front, so the wrapped
        ''' request lists lId first, then oId, name, lookupType, indexCardId and syncWithGroup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateLookup", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateLookup(ByVal lId As Long, ByVal oId As Long, ByVal name As String, ByVal lookupType As Integer, ByVal indexCardId As String, ByVal syncWithGroup As Boolean) As System.Xml.XmlNode
            ' Six values in signature order. The client does no checking on them, so an lId of
            ' zero or a Nothing name reaches the service unchanged.
            Dim results() As Object = Me.Invoke("UpdateLookup", New Object() {lId, oId, name, lookupType, indexCardId, syncWithGroup})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards to the seven-argument overload with no state.
        ''' </summary>
        Public Overloads Sub UpdateLookupAsync(ByVal lId As Long, ByVal oId As Long, ByVal name As String, ByVal lookupType As Integer, ByVal indexCardId As String, ByVal syncWithGroup As Boolean)
            Me.UpdateLookupAsync(lId, oId, name, lookupType, indexCardId, syncWithGroup, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of UpdateLookup; completion is reported through UpdateLookupCompleted.
        ''' </summary>
        Public Overloads Sub UpdateLookupAsync(ByVal lId As Long, ByVal oId As Long, ByVal name As String, ByVal lookupType As Integer, ByVal indexCardId As String, ByVal syncWithGroup As Boolean, ByVal userState As Object)
            ' Same lazy, one-time delegate setup as the other operations; the field is specific to
            ' UpdateLookup.
            If (Me.UpdateLookupOperationCompleted Is Nothing) Then
                Me.UpdateLookupOperationCompleted = AddressOf Me.OnUpdateLookupOperationCompleted
            End If
            ' The operation name and argument order mirror the synchronous UpdateLookup.
            Me.InvokeAsync("UpdateLookup", New Object() {lId, oId, name, lookupType, indexCardId, syncWithGroup}, Me.UpdateLookupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the raw completion data into UpdateLookupCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnUpdateLookupOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateLookupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateLookupCompleted(Me, New UpdateLookupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the detail settings of an existing lookup, identified by lId, as separate
        ''' elements: allowEdit, server, sourceDatabase and lookupText.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateLookupDetail", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateLookupDetail(ByVal lId As Long, ByVal allowEdit As Boolean, ByVal server As String, ByVal sourceDatabase As String, ByVal lookupText As String) As System.Xml.XmlNode
            ' The three strings are passed as given, so empty strings and Nothing are not filtered
            ' on the client side.
            Dim results() As Object = Me.Invoke("UpdateLookupDetail", New Object() {lId, allowEdit, server, sourceDatabase, lookupText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Overload without state; forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateLookupDetailAsync(ByVal lId As Long, ByVal allowEdit As Boolean, ByVal server As String, ByVal sourceDatabase As String, ByVal lookupText As String)
            Me.UpdateLookupDetailAsync(lId, allowEdit, server, sourceDatabase, lookupText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts UpdateLookupDetail in the background; the caller's userState comes back untouched
        ''' in the completed event.
        ''' </summary>
        Public Overloads Sub UpdateLookupDetailAsync(ByVal lId As Long, ByVal allowEdit As Boolean, ByVal server As String, ByVal sourceDatabase As String, ByVal lookupText As String, ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance.
            If (Me.UpdateLookupDetailOperationCompleted Is Nothing) Then
                Me.UpdateLookupDetailOperationCompleted = AddressOf Me.OnUpdateLookupDetailOperationCompleted
            End If
            ' Must use the same name and parameter order as the synchronous UpdateLookupDetail.
            Me.InvokeAsync("UpdateLookupDetail", New Object() {lId, allowEdit, server, sourceDatabase, lookupText}, Me.UpdateLookupDetailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateLookupDetailCompleted when someone is listening; otherwise the outcome is
        ''' dropped.
        ''' </summary>
        Private Sub OnUpdateLookupDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateLookupDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateLookupDetailCompleted(Me, New UpdateLookupDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes a lookup by lId. Unlike most operations here, the reply is a plain string rather
        ''' than an XML node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteLookup", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteLookup(ByVal lId As Long) As String
            Dim results() As Object = Me.Invoke("DeleteLookup", New Object() {lId})
            ' The cast to String passes Nothing through, so a reply without a value gives Nothing,
            ' not an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full async overload with no state.
        ''' </summary>
        Public Overloads Sub DeleteLookupAsync(ByVal lId As Long)
            Me.DeleteLookupAsync(lId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of DeleteLookup; the string result is delivered through
        ''' DeleteLookupCompleted.
        ''' </summary>
        Public Overloads Sub DeleteLookupAsync(ByVal lId As Long, ByVal userState As Object)
            If (Me.DeleteLookupOperationCompleted Is Nothing) Then
                Me.DeleteLookupOperationCompleted = AddressOf Me.OnDeleteLookupOperationCompleted
            End If
            ' Uses the same single-element argument array as the synchronous DeleteLookup.
            Me.InvokeAsync("DeleteLookup", New Object() {lId}, Me.DeleteLookupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges completion to DeleteLookupCompleted and skips the event when no handler exists.
        ''' </summary>
        Private Sub OnDeleteLookupOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteLookupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteLookupCompleted(Me, New DeleteLookupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a field id, fiId, rather than a lookup id, plus free filter text, and returns the
        ''' matching items as raw XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupItemsForField", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupItemsForField(ByVal fiId As Long, ByVal filterText As String) As System.Xml.XmlNode
            ' fiId goes first and filterText second, matching the signature; filterText is sent as
            ' given.
            Dim results() As Object = Me.Invoke("GetLookupItemsForField", New Object() {fiId, filterText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetLookupItemsForFieldAsync(ByVal fiId As Long, ByVal filterText As String)
            Me.GetLookupItemsForFieldAsync(fiId, filterText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking item query for a field; results arrive through
        ''' GetLookupItemsForFieldCompleted.
        ''' </summary>
        Public Overloads Sub GetLookupItemsForFieldAsync(ByVal fiId As Long, ByVal filterText As String, ByVal userState As Object)
            If (Me.GetLookupItemsForFieldOperationCompleted Is Nothing) Then
                Me.GetLookupItemsForFieldOperationCompleted = AddressOf Me.OnGetLookupItemsForFieldOperationCompleted
            End If
            ' The name string ties this call to the synchronous GetLookupItemsForField's attribute
            ' and signature.
            Me.InvokeAsync("GetLookupItemsForField", New Object() {fiId, filterText}, Me.GetLookupItemsForFieldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the results in GetLookupItemsForFieldCompletedEventArgs and raises the event only
        ''' when it has handlers.
        ''' </summary>
        Private Sub OnGetLookupItemsForFieldOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupItemsForFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupItemsForFieldCompleted(Me, New GetLookupItemsForFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Filters a lookup's items by naming the field to match in filterFieldName and the value
        ''' in filterText; all three arguments are sent as separate elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupItemsWithFilter", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupItemsWithFilter(ByVal lId As Long, ByVal filterFieldName As String, ByVal filterText As String) As System.Xml.XmlNode
            ' Argument order is lId, filterFieldName, filterText, as in the signature.
            Dim results() As Object = Me.Invoke("GetLookupItemsWithFilter", New Object() {lId, filterFieldName, filterText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' State-free overload; forwards Nothing.
        ''' </summary>
        Public Overloads Sub GetLookupItemsWithFilterAsync(ByVal lId As Long, ByVal filterFieldName As String, ByVal filterText As String)
            Me.GetLookupItemsWithFilterAsync(lId, filterFieldName, filterText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of GetLookupItemsWithFilter; completion comes through
        ''' GetLookupItemsWithFilterCompleted.
        ''' </summary>
        Public Overloads Sub GetLookupItemsWithFilterAsync(ByVal lId As Long, ByVal filterFieldName As String, ByVal filterText As String, ByVal userState As Object)
            If (Me.GetLookupItemsWithFilterOperationCompleted Is Nothing) Then
                Me.GetLookupItemsWithFilterOperationCompleted = AddressOf Me.OnGetLookupItemsWithFilterOperationCompleted
            End If
            ' The array must stay identical in order to the synchronous call's array.
            Me.InvokeAsync("GetLookupItemsWithFilter", New Object() {lId, filterFieldName, filterText}, Me.GetLookupItemsWithFilterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetLookupItemsWithFilterCompleted when subscribed; with no subscribers the reply
        ''' is lost.
        ''' </summary>
        Private Sub OnGetLookupItemsWithFilterOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupItemsWithFilterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupItemsWithFilterCompleted(Me, New GetLookupItemsWithFilterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes lId, a field name and an expression string expstr, and returns a String instead of
        ''' XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupOptionsWithFilter", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupOptionsWithFilter(ByVal lId As Long, ByVal optionFieldName As String, ByVal expstr As String) As String
            ' expstr is forwarded verbatim, so any expression syntax is up to the service.
            Dim results() As Object = Me.Invoke("GetLookupOptionsWithFilter", New Object() {lId, optionFieldName, expstr})
            ' A reply without a value yields Nothing through the String cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload with state, using Nothing.
        ''' </summary>
        Public Overloads Sub GetLookupOptionsWithFilterAsync(ByVal lId As Long, ByVal optionFieldName As String, ByVal expstr As String)
            Me.GetLookupOptionsWithFilterAsync(lId, optionFieldName, expstr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form; the string result reaches handlers through
        ''' GetLookupOptionsWithFilterCompleted.
        ''' </summary>
        Public Overloads Sub GetLookupOptionsWithFilterAsync(ByVal lId As Long, ByVal optionFieldName As String, ByVal expstr As String, ByVal userState As Object)
            If (Me.GetLookupOptionsWithFilterOperationCompleted Is Nothing) Then
                Me.GetLookupOptionsWithFilterOperationCompleted = AddressOf Me.OnGetLookupOptionsWithFilterOperationCompleted
            End If
            ' Name and argument order mirror the synchronous GetLookupOptionsWithFilter.
            Me.InvokeAsync("GetLookupOptionsWithFilter", New Object() {lId, optionFieldName, expstr}, Me.GetLookupOptionsWithFilterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Only raises the event when a handler exists.
        ''' </summary>
        Private Sub OnGetLookupOptionsWithFilterOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupOptionsWithFilterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupOptionsWithFilterCompleted(Me, New GetLookupOptionsWithFilterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Paged, sorted item query for one lookup: expStr filters, offset and count select a
        ''' window, and sortField with sortAsc set the ordering. For example, offset 40, count 20,
        ''' sortField Name and sortAsc False are sent as those four values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupItems", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupItems(ByVal lId As Long, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' No range checks are made here, so a negative offset or a zero count reaches the
            ' service unchanged.
            Dim results() As Object = Me.Invoke("GetLookupItems", New Object() {lId, expStr, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with no state.
        ''' </summary>
        Public Overloads Sub GetLookupItemsAsync(ByVal lId As Long, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetLookupItemsAsync(lId, expStr, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking paged query. Supplying a distinct userState per page request lets a handler
        ''' tell which page a reply belongs to.
        ''' </summary>
        Public Overloads Sub GetLookupItemsAsync(ByVal lId As Long, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetLookupItemsOperationCompleted Is Nothing) Then
                Me.GetLookupItemsOperationCompleted = AddressOf Me.OnGetLookupItemsOperationCompleted
            End If
            ' The six values go in the same order as the synchronous GetLookupItems.
            Me.InvokeAsync("GetLookupItems", New Object() {lId, expStr, offset, count, sortField, sortAsc}, Me.GetLookupItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetLookupItemsCompleted with the full results, error, cancel flag and userState.
        ''' </summary>
        Private Sub OnGetLookupItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupItemsCompleted(Me, New GetLookupItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same paging and sorting parameters as GetLookupItems, but the lookup is picked by its
        ''' name lName instead of by lId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupItemsByName", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupItemsByName(ByVal lName As String, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' lName takes the first position that lId has in GetLookupItems; the other five values
            ' keep the same order.
            Dim results() As Object = Me.Invoke("GetLookupItemsByName", New Object() {lName, expStr, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetLookupItemsByNameAsync(ByVal lName As String, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetLookupItemsByNameAsync(lName, expStr, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous by-name paged query, reported through GetLookupItemsByNameCompleted.
        ''' </summary>
        Public Overloads Sub GetLookupItemsByNameAsync(ByVal lName As String, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetLookupItemsByNameOperationCompleted Is Nothing) Then
                Me.GetLookupItemsByNameOperationCompleted = AddressOf Me.OnGetLookupItemsByNameOperationCompleted
            End If
            ' Must match the synchronous GetLookupItemsByName in name and argument order.
            Me.InvokeAsync("GetLookupItemsByName", New Object() {lName, expStr, offset, count, sortField, sortAsc}, Me.GetLookupItemsByNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips raising when GetLookupItemsByNameCompleted has no handlers.
        ''' </summary>
        Private Sub OnGetLookupItemsByNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupItemsByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupItemsByNameCompleted(Me, New GetLookupItemsByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identical parameter list to GetLookupItemsByName; only the operation name differs, which
        ''' changes the SOAPAction and the wrapper element the server sees.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetLookupItemsByNameV2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLookupItemsByNameV2(ByVal lName As String, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Calling the wrong one of the two by-name operations still serializes cleanly,
            ' because the arguments are the same; only the operation name tells them apart.
            Dim results() As Object = Me.Invoke("GetLookupItemsByNameV2", New Object() {lName, expStr, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' State-free overload; forwards Nothing.
        ''' </summary>
        Public Overloads Sub GetLookupItemsByNameV2Async(ByVal lName As String, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetLookupItemsByNameV2Async(lName, expStr, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of GetLookupItemsByNameV2.
        ''' </summary>
        Public Overloads Sub GetLookupItemsByNameV2Async(ByVal lName As String, ByVal expStr As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetLookupItemsByNameV2OperationCompleted Is Nothing) Then
                Me.GetLookupItemsByNameV2OperationCompleted = AddressOf Me.OnGetLookupItemsByNameV2OperationCompleted
            End If
            ' Uses the V2 name, so the metadata comes from GetLookupItemsByNameV2 and not from the
            ' older by-name function.
            Me.InvokeAsync("GetLookupItemsByNameV2", New Object() {lName, expStr, offset, count, sortField, sortAsc}, Me.GetLookupItemsByNameV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetLookupItemsByNameV2Completed only when subscribed.
        ''' </summary>
        Private Sub OnGetLookupItemsByNameV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLookupItemsByNameV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLookupItemsByNameV2Completed(Me, New GetLookupItemsByNameV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks the service whether lookup lId changed after theDate and returns a Boolean. The
        ''' Date is serialized as an XML dateTime value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CheckLookupModifiedAfter", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLookupModifiedAfter(ByVal lId As Long, ByVal theDate As Date) As Boolean
            ' lId and theDate are sent in that order.
            Dim results() As Object = Me.Invoke("CheckLookupModifiedAfter", New Object() {lId, theDate})
            ' CType of Nothing to Boolean gives False, so a reply without a value reads as not
            ' modified instead of raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with no state.
        ''' </summary>
        Public Overloads Sub CheckLookupModifiedAfterAsync(ByVal lId As Long, ByVal theDate As Date)
            Me.CheckLookupModifiedAfterAsync(lId, theDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking modification check; the Boolean arrives through
        ''' CheckLookupModifiedAfterCompleted.
        ''' </summary>
        Public Overloads Sub CheckLookupModifiedAfterAsync(ByVal lId As Long, ByVal theDate As Date, ByVal userState As Object)
            If (Me.CheckLookupModifiedAfterOperationCompleted Is Nothing) Then
                Me.CheckLookupModifiedAfterOperationCompleted = AddressOf Me.OnCheckLookupModifiedAfterOperationCompleted
            End If
            ' Argument array and name mirror the synchronous CheckLookupModifiedAfter.
            Me.InvokeAsync("CheckLookupModifiedAfter", New Object() {lId, theDate}, Me.CheckLookupModifiedAfterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges completion to CheckLookupModifiedAfterCompleted when it has handlers.
        ''' </summary>
        Private Sub OnCheckLookupModifiedAfterOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckLookupModifiedAfterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckLookupModifiedAfterCompleted(Me, New CheckLookupModifiedAfterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds an item to lookup lId. The item's content goes as one string, para, whose format
        ''' the client does not inspect.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddLookupItem", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddLookupItem(ByVal lId As Long, ByVal para As String) As System.Xml.XmlNode
            ' para is sent verbatim as the second element.
            Dim results() As Object = Me.Invoke("AddLookupItem", New Object() {lId, para})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AddLookupItemAsync(ByVal lId As Long, ByVal para As String)
            Me.AddLookupItemAsync(lId, para, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous add; the resulting XML is delivered through AddLookupItemCompleted.
        ''' </summary>
        Public Overloads Sub AddLookupItemAsync(ByVal lId As Long, ByVal para As String, ByVal userState As Object)
            If (Me.AddLookupItemOperationCompleted Is Nothing) Then
                Me.AddLookupItemOperationCompleted = AddressOf Me.OnAddLookupItemOperationCompleted
            End If
            ' Same name and argument order as the synchronous AddLookupItem.
            Me.InvokeAsync("AddLookupItem", New Object() {lId, para}, Me.AddLookupItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AddLookupItemCompleted only when someone is listening.
        ''' </summary>
        Private Sub OnAddLookupItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddLookupItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddLookupItemCompleted(Me, New AddLookupItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Updates item id inside lookup lId with new content in para. The two Long ids come first,
        ''' in the order lId then id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateLookupItem", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateLookupItem(ByVal lId As Long, ByVal id As Long, ByVal para As String) As System.Xml.XmlNode
            ' Swapping lId and id in this array would send each value under the other's element
            ' name.
            Dim results() As Object = Me.Invoke("UpdateLookupItem", New Object() {lId, id, para})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with no state.
        ''' </summary>
        Public Overloads Sub UpdateLookupItemAsync(ByVal lId As Long, ByVal id As Long, ByVal para As String)
            Me.UpdateLookupItemAsync(lId, id, para, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of UpdateLookupItem, reported through UpdateLookupItemCompleted.
        ''' </summary>
        Public Overloads Sub UpdateLookupItemAsync(ByVal lId As Long, ByVal id As Long, ByVal para As String, ByVal userState As Object)
            If (Me.UpdateLookupItemOperationCompleted Is Nothing) Then
                Me.UpdateLookupItemOperationCompleted = AddressOf Me.OnUpdateLookupItemOperationCompleted
            End If
            ' Must keep the lId, id, para order of the synchronous call.
            Me.InvokeAsync("UpdateLookupItem", New Object() {lId, id, para}, Me.UpdateLookupItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips the event when UpdateLookupItemCompleted has no handlers.
        ''' </summary>
        Private Sub OnUpdateLookupItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateLookupItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateLookupItemCompleted(Me, New UpdateLookupItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes item id from lookup lId and returns a String reply, like DeleteLookup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteLookupItem", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteLookupItem(ByVal lId As Long, ByVal id As Long) As String
            ' The same lId-then-id order as UpdateLookupItem.
            Dim results() As Object = Me.Invoke("DeleteLookupItem", New Object() {lId, id})
            ' A reply without a value gives Nothing from the String cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing.
        ''' </summary>
        Public Overloads Sub DeleteLookupItemAsync(ByVal lId As Long, ByVal id As Long)
            Me.DeleteLookupItemAsync(lId, id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous item delete; the string arrives through DeleteLookupItemCompleted.
        ''' </summary>
        Public Overloads Sub DeleteLookupItemAsync(ByVal lId As Long, ByVal id As Long, ByVal userState As Object)
            If (Me.DeleteLookupItemOperationCompleted Is Nothing) Then
                Me.DeleteLookupItemOperationCompleted = AddressOf Me.OnDeleteLookupItemOperationCompleted
            End If
            ' Array and name mirror the synchronous DeleteLookupItem.
            Me.InvokeAsync("DeleteLookupItem", New Object() {lId, id}, Me.DeleteLookupItemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteLookupItemCompleted only when subscribed.
        ''' </summary>
        Private Sub OnDeleteLookupItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteLookupItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteLookupItemCompleted(Me, New DeleteLookupItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a name and an identifier, with no lookup id, and returns the service's string
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ImportLookupItem", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportLookupItem(ByVal name As String, ByVal identifier As String) As String
            ' name goes first and identifier second; both strings are forwarded as given.
            Dim results() As Object = Me.Invoke("ImportLookupItem", New Object() {name, identifier})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without caller state; it forwards Nothing as userState to the overload that
        ''' takes one.
        ''' </summary>
        Public Overloads Sub ImportLookupItemAsync(ByVal name As String, ByVal identifier As String)
            Me.ImportLookupItemAsync(name, identifier, Nothing)
        End Sub
        
    End Class
    
End Namespace
