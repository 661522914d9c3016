' Acts as a client-side SOAP proxy. Each remote operation has a blocking method that calls Invoke
' and casts the first result. It also has two Async overloads that call InvokeAsync with a
' completion callback created on first use, and that callback raises the operation's own Completed
' event. Results come back either as a String or as a raw XmlNode that callers must read
' themselves. The endpoint URL comes from application settings at construction. A private flag
' shared by the constructor and the shadowed Url and UseDefaultCredentials properties decides
' whether moving off a localhost endpoint turns default credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSPropertyObjects
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and target namespace that every operation below
    ''' belongs to, and the method attributes further down must use that same namespace.
    ''' DebuggerStepThrough makes the debugger step over these members, so breakpoints are needed to
    ''' stop inside them. DesignerCategory "code" keeps designers from treating the class as a
    ''' visual component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PropertyObjectsSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class PropertyObjects
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these SendOrPostCallback fields caches the delegate for one operation's
        ''' completion handler. It starts as Nothing and is filled by the first Async call for that
        ''' operation, then reused by later calls. Each operation needs its own field so that a
        ''' completion is routed to the handler that raises the matching event.
        ''' </summary>
        Private UpdateBatchPropsScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyIndexToOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdatePropsScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdatePropsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllSequencesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateSequenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateSequenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteSequenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllDefaultRulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateRuleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateRuleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRuleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllRulePatternsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateRulePatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateRulePatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRulePatternOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPropertyDetailItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddPropertyDetailItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddPropertyDetailItemByBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdatePropertyDetailItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeletePropertyDetailItemOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like the other callback fields, this one is only read and written inside its own Async
        ''' overload. Sharing one field between two operations would send one operation's result to
        ''' the other's event.
        ''' </summary>
        Private GetVAControlRoleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetACLVAMemberListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the credential choice is already settled, either because the caller
        ''' assigned UseDefaultCredentials or because the starting URL was not local. While it is
        ''' False, the Url setter may still switch default credentials off on its own. The field
        ''' begins as False, the Boolean default, until the constructor sets it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the proxy ready to call. The URL must be in place before any operation is
        ''' invoked, and the credential flag must be set according to that first URL.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowed Url setter below, not the base property.
            ' The setter's credential check therefore already runs here, while the flag still
            ' holds its default False.
            Me.Url = My.MySettings.Default.Nordatra_ClientAPI_WSPropertyObjects_PropertyObjects
            ' A localhost endpoint on a port of 1024 or higher gets the current Windows
            ' credentials by default. The flag is left False so that a later move to a remote URL
            ' can undo that choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed property, whose setter also sets the flag to
                ' True. The next line resets the flag to False afterwards, so these two lines must
                ' stay in this order.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL the choice counts as settled. Later Url changes
                ' then never touch UseDefaultCredentials, which keeps whatever the base class
                ' default is.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing endpoints can also adjust credentials. Code that
        ''' holds this object as its base type calls the base property directly and bypasses that
        ''' logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly instead of the shadowed one, so the
                    ' flag stays False and this automatic change is not mistaken for a caller's
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the check has to read the old
                ' value through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, True or False, marks the credential
        ''' choice as made by the caller.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is True, the Url setter never again changes UseDefaultCredentials,
                ' whatever URLs follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires once per finished Async call of its operation, including calls that
        ''' failed or were cancelled. Subscribers must check Error and Cancelled before reading any
        ''' result. VB keeps each event's delegate in a hidden field named after the event with
        ''' "Event" appended, and the completion handlers test that field.
        ''' </summary>
        Public Event UpdateBatchPropsScriptCompleted As UpdateBatchPropsScriptCompletedEventHandler
        
        Public Event CopyIndexToCompleted As CopyIndexToCompletedEventHandler
        
        Public Event UpdatePropsScriptCompleted As UpdatePropsScriptCompletedEventHandler
        
        Public Event UpdatePropsCompleted As UpdatePropsCompletedEventHandler
        
        Public Event GetAllSequencesCompleted As GetAllSequencesCompletedEventHandler
        
        Public Event CreateSequenceCompleted As CreateSequenceCompletedEventHandler
        
        Public Event UpdateSequenceCompleted As UpdateSequenceCompletedEventHandler
        
        Public Event DeleteSequenceCompleted As DeleteSequenceCompletedEventHandler
        
        Public Event GetAllDefaultRulesCompleted As GetAllDefaultRulesCompletedEventHandler
        
        Public Event CreateRuleCompleted As CreateRuleCompletedEventHandler
        
        Public Event UpdateRuleCompleted As UpdateRuleCompletedEventHandler
        
        Public Event DeleteRuleCompleted As DeleteRuleCompletedEventHandler
        
        Public Event GetAllRulePatternsCompleted As GetAllRulePatternsCompletedEventHandler
        
        Public Event CreateRulePatternCompleted As CreateRulePatternCompletedEventHandler
        
        Public Event UpdateRulePatternCompleted As UpdateRulePatternCompletedEventHandler
        
        Public Event DeleteRulePatternCompleted As DeleteRulePatternCompletedEventHandler
        
        Public Event GetPropertyDetailItemsCompleted As GetPropertyDetailItemsCompletedEventHandler
        
        Public Event AddPropertyDetailItemCompleted As AddPropertyDetailItemCompletedEventHandler
        
        Public Event AddPropertyDetailItemByBatchCompleted As AddPropertyDetailItemByBatchCompletedEventHandler
        
        Public Event UpdatePropertyDetailItemCompleted As UpdatePropertyDetailItemCompletedEventHandler
        
        Public Event DeletePropertyDetailItemCompleted As DeletePropertyDetailItemCompletedEventHandler
        
        Public Event GetVAControlRoleCompleted As GetVAControlRoleCompletedEventHandler
        
        Public Event GetACLVAMemberListCompleted As GetACLVAMemberListCompletedEventHandler
        
        ''' <summary>
        ''' The attribute sets the SOAPAction header and the request and response namespaces.
        ''' Literal use with Wrapped style sends the arguments as child elements of one element
        ''' named after the operation. The attribute and the method signature together decide the
        ''' wire format, so renaming or retyping a parameter changes the request the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateBatchPropsScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateBatchPropsScript(ByVal sIds As String, ByVal propsText As String) As String
            ' Invoke serializes the array by position against this method's parameter list. The
            ' array must therefore list the arguments in signature order. A SOAP fault surfaces as
            ' a SoapException and a transport failure as a WebException, both thrown to the
            ' caller.
            Dim results() As Object = Me.Invoke("UpdateBatchPropsScript", New Object() {sIds, propsText})
            ' The single return value is element 0 of the results array. A response without a
            ' value gives Nothing, and converting that to String still yields Nothing rather than
            ' an error.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Completion arguments then carry no state to tell concurrent
        ''' calls apart, and there is no value to hand to CancelAsync.
        ''' </summary>
        Public Overloads Sub UpdateBatchPropsScriptAsync(ByVal sIds As String, ByVal propsText As String)
            Me.UpdateBatchPropsScriptAsync(sIds, propsText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once. The result arrives later through
        ''' UpdateBatchPropsScriptCompleted, and errors are reported in the event's Error property
        ''' instead of being thrown here.
        ''' </summary>
        Public Overloads Sub UpdateBatchPropsScriptAsync(ByVal sIds As String, ByVal propsText As String, ByVal userState As Object)
            ' The delegate is created only on the first Async call and then reused, so repeated
            ' calls do not allocate a new delegate each time.
            If (Me.UpdateBatchPropsScriptOperationCompleted Is Nothing) Then
                Me.UpdateBatchPropsScriptOperationCompleted = AddressOf Me.OnUpdateBatchPropsScriptOperationCompleted
            End If
            ' userState goes to InvokeAsync unchanged and returns in the completion arguments.
            ' That lets the caller match each result to its request, and the same object is the
            ' key that CancelAsync takes.
            Me.InvokeAsync("UpdateBatchPropsScript", New Object() {sIds, propsText}, Me.UpdateBatchPropsScriptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the callback that InvokeAsync posts when the call ends. Under the
        ''' event-based async pattern it runs on the synchronization context captured when the call
        ''' started, such as the UI thread in a forms application.
        ''' </summary>
        Private Sub OnUpdateBatchPropsScriptOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the result is dropped without building event arguments,
            ' so nothing is raised and the outcome of that call is lost.
            If (Not (Me.UpdateBatchPropsScriptCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs here, so this cast is
                ' expected to succeed. Results may be Nothing when Error is set or the call was
                ' cancelled.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values are passed on unchanged. Reading the returned String therefore
                ' depends on the event argument type, which receives the whole Results array.
                RaiseEvent UpdateBatchPropsScriptCompleted(Me, New UpdateBatchPropsScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CopyIndexTo", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyIndexTo(ByVal copyFromId As Long, ByVal copyToIds As String) As String
            ' The Long is serialized before the String, matching the signature. Swapping them
            ' would fail the cast at serialization rather than send wrong data.
            Dim results() As Object = Me.Invoke("CopyIndexTo", New Object() {copyFromId, copyToIds})
            ' The reply is read as a single String. Any structure inside it is left to the caller
            ' to parse.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Like the other short overloads, this one forwards Nothing as userState and shares the
        ''' same cached callback.
        ''' </summary>
        Public Overloads Sub CopyIndexToAsync(ByVal copyFromId As Long, ByVal copyToIds As String)
            Me.CopyIndexToAsync(copyFromId, copyToIds, Nothing)
        End Sub
        
        Public Overloads Sub CopyIndexToAsync(ByVal copyFromId As Long, ByVal copyToIds As String, ByVal userState As Object)
            ' Uses its own cached delegate, separate from the other operations, so CopyIndexTo
            ' completions reach only OnCopyIndexToOperationCompleted.
            If (Me.CopyIndexToOperationCompleted Is Nothing) Then
                Me.CopyIndexToOperationCompleted = AddressOf Me.OnCopyIndexToOperationCompleted
            End If
            Me.InvokeAsync("CopyIndexTo", New Object() {copyFromId, copyToIds}, Me.CopyIndexToOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same path as the other handlers: check for subscribers, cast the argument,
        ''' then raise CopyIndexToCompleted with this proxy as sender.
        ''' </summary>
        Private Sub OnCopyIndexToOperationCompleted(ByVal arg As Object)
            If (Not (Me.CopyIndexToCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CopyIndexToCompleted(Me, New CopyIndexToCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdatePropsScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdatePropsScript(ByVal sId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String) As System.Xml.XmlNode
            ' Four arguments go out in signature order: one Long followed by three Strings. The
            ' text argument is passed as a plain string, and any escaping is left to the XML
            ' serializer.
            Dim results() As Object = Me.Invoke("UpdatePropsScript", New Object() {sId, name, desc, propsText})
            ' The reply is read as an XmlNode rather than a typed object. Callers must navigate it
            ' themselves, and Nothing comes back when the response holds no element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdatePropsScriptAsync(ByVal sId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String)
            Me.UpdatePropsScriptAsync(sId, name, desc, propsText, Nothing)
        End Sub
        
        Public Overloads Sub UpdatePropsScriptAsync(ByVal sId As Long, ByVal name As String, ByVal desc As String, ByVal propsText As String, ByVal userState As Object)
            If (Me.UpdatePropsScriptOperationCompleted Is Nothing) Then
                Me.UpdatePropsScriptOperationCompleted = AddressOf Me.OnUpdatePropsScriptOperationCompleted
            End If
            ' The argument array here must stay in step with the synchronous UpdatePropsScript.
            ' Both build it separately, so a change to one must be copied to the other.
            Me.InvokeAsync("UpdatePropsScript", New Object() {sId, name, desc, propsText}, Me.UpdatePropsScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdatePropsScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdatePropsScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments receive the raw Results array, and the XmlNode inside is
                ' taken from element 0.
                RaiseEvent UpdatePropsScriptCompleted(Me, New UpdatePropsScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateProps", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProps(ByVal sId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode) As System.Xml.XmlNode
            ' This variant takes the properties as an XmlNode, which is written as literal XML
            ' inside its parameter element instead of as escaped text.
            Dim results() As Object = Me.Invoke("UpdateProps", New Object() {sId, name, desc, props})
            ' Returns the response node as received. The caller owns it and may read or change it
            ' without affecting the proxy.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdatePropsAsync(ByVal sId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode)
            Me.UpdatePropsAsync(sId, name, desc, props, Nothing)
        End Sub
        
        Public Overloads Sub UpdatePropsAsync(ByVal sId As Long, ByVal name As String, ByVal desc As String, ByVal props As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.UpdatePropsOperationCompleted Is Nothing) Then
                Me.UpdatePropsOperationCompleted = AddressOf Me.OnUpdatePropsOperationCompleted
            End If
            ' The XmlNode argument is captured in the array now but serialized later, so the
            ' caller should not change it while the call is pending.
            Me.InvokeAsync("UpdateProps", New Object() {sId, name, desc, props}, Me.UpdatePropsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdatePropsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdatePropsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As in the other handlers, Error and Cancelled are passed on so that subscribers,
                ' not this class, decide how to handle failure.
                RaiseEvent UpdatePropsCompleted(Me, New UpdatePropsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllSequences", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllSequences(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Five arguments go out in the order expression, offset, count, sortField, sortAsc.
            ' The two Longs and the Boolean are serialized as their XML Schema types, so sending
            ' them as strings would change the request.
            Dim results() As Object = Me.Invoke("GetAllSequences", New Object() {expression, offset, count, sortField, sortAsc})
            ' The whole result set is returned as one XML node, and splitting it into records is
            ' left to the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllSequencesAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Goes through the full overload so that there is a single place where the callback is
            ' created.
            Me.GetAllSequencesAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        Public Overloads Sub GetAllSequencesAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetAllSequencesOperationCompleted Is Nothing) Then
                Me.GetAllSequencesOperationCompleted = AddressOf Me.OnGetAllSequencesOperationCompleted
            End If
            ' If a second GetAllSequences call starts before the first ends, both completions
            ' raise GetAllSequencesCompleted. Only userState tells them apart.
            Me.InvokeAsync("GetAllSequences", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetAllSequencesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllSequencesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllSequencesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler runs once per finished call, so subscribers see one event for each
                ' request whatever the outcome.
                RaiseEvent GetAllSequencesCompleted(Me, New GetAllSequencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateSequence", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateSequence(ByVal oId As Long, ByVal name As String, ByVal digit As Long, ByVal max As String, ByVal base As String, ByVal reset As Integer) As System.Xml.XmlNode
            ' The parameter types differ: digit is a Long but reset is an Integer, and max and
            ' base are Strings. Each is serialized under its own schema type, so changing a type
            ' here changes the contract with the service.
            Dim results() As Object = Me.Invoke("CreateSequence", New Object() {oId, name, digit, max, base, reset})
            ' As with the other XmlNode operations, a missing result yields Nothing rather than an
            ' empty node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateSequenceAsync(ByVal oId As Long, ByVal name As String, ByVal digit As Long, ByVal max As String, ByVal base As String, ByVal reset As Integer)
            Me.CreateSequenceAsync(oId, name, digit, max, base, reset, Nothing)
        End Sub
        
        Public Overloads Sub CreateSequenceAsync(ByVal oId As Long, ByVal name As String, ByVal digit As Long, ByVal max As String, ByVal base As String, ByVal reset As Integer, ByVal userState As Object)
            If (Me.CreateSequenceOperationCompleted Is Nothing) Then
                Me.CreateSequenceOperationCompleted = AddressOf Me.OnCreateSequenceOperationCompleted
            End If
            ' The six-element array mirrors the synchronous call and must keep the same order and
            ' types.
            Me.InvokeAsync("CreateSequence", New Object() {oId, name, digit, max, base, reset}, Me.CreateSequenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateSequenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateSequenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateSequenceCompleted(Me, New CreateSequenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateSequence", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateSequence(ByVal seqId As Long, ByVal oId As Long, ByVal name As String, ByVal digit As Long, ByVal max As String, ByVal base As String, ByVal reset As Integer) As System.Xml.XmlNode
            ' Sends the same fields as CreateSequence with seqId in front, so positions shift by
            ' one compared with that call.
            Dim results() As Object = Me.Invoke("UpdateSequence", New Object() {seqId, oId, name, digit, max, base, reset})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateSequenceAsync(ByVal seqId As Long, ByVal oId As Long, ByVal name As String, ByVal digit As Long, ByVal max As String, ByVal base As String, ByVal reset As Integer)
            Me.UpdateSequenceAsync(seqId, oId, name, digit, max, base, reset, Nothing)
        End Sub
        
        Public Overloads Sub UpdateSequenceAsync(ByVal seqId As Long, ByVal oId As Long, ByVal name As String, ByVal digit As Long, ByVal max As String, ByVal base As String, ByVal reset As Integer, ByVal userState As Object)
            If (Me.UpdateSequenceOperationCompleted Is Nothing) Then
                Me.UpdateSequenceOperationCompleted = AddressOf Me.OnUpdateSequenceOperationCompleted
            End If
            ' The argument order must match the synchronous UpdateSequence exactly, seqId first.
            Me.InvokeAsync("UpdateSequence", New Object() {seqId, oId, name, digit, max, base, reset}, Me.UpdateSequenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateSequenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateSequenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UpdateSequenceCompleted receives the arguments unchanged, and its Results array
                ' is read the same way as in the synchronous call.
                RaiseEvent UpdateSequenceCompleted(Me, New UpdateSequenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteSequence", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteSequence(ByVal seqId As Long) As String
            ' Even a single argument is wrapped in an object array, because Invoke always takes
            ' the parameter list as an array.
            Dim results() As Object = Me.Invoke("DeleteSequence", New Object() {seqId})
            ' The String reply is returned as received, and this proxy does not check its content.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteSequenceAsync(ByVal seqId As Long)
            Me.DeleteSequenceAsync(seqId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteSequenceAsync(ByVal seqId As Long, ByVal userState As Object)
            If (Me.DeleteSequenceOperationCompleted Is Nothing) Then
                Me.DeleteSequenceOperationCompleted = AddressOf Me.OnDeleteSequenceOperationCompleted
            End If
            ' The single-argument array again mirrors the synchronous call.
            Me.InvokeAsync("DeleteSequence", New Object() {seqId}, Me.DeleteSequenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSequenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteSequenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteSequenceCompleted(Me, New DeleteSequenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllDefaultRules", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllDefaultRules(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Has the same argument shape as GetAllSequences but a separate operation name,
            ' SOAPAction and callback, so results of the two never cross.
            Dim results() As Object = Me.Invoke("GetAllDefaultRules", New Object() {expression, offset, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllDefaultRulesAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetAllDefaultRulesAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        Public Overloads Sub GetAllDefaultRulesAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetAllDefaultRulesOperationCompleted Is Nothing) Then
                Me.GetAllDefaultRulesOperationCompleted = AddressOf Me.OnGetAllDefaultRulesOperationCompleted
            End If
            ' The same five-argument order as the synchronous GetAllDefaultRules is required here.
            Me.InvokeAsync("GetAllDefaultRules", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetAllDefaultRulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllDefaultRulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllDefaultRulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllDefaultRulesCompleted(Me, New GetAllDefaultRulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateRule", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateRule(ByVal oId As Long, ByVal name As String, ByVal targetType As Integer, ByVal pattern As String) As System.Xml.XmlNode
            ' targetType is an Integer while oId is a Long, and the types in this array must match
            ' those of the signature.
            Dim results() As Object = Me.Invoke("CreateRule", New Object() {oId, name, targetType, pattern})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateRuleAsync(ByVal oId As Long, ByVal name As String, ByVal targetType As Integer, ByVal pattern As String)
            Me.CreateRuleAsync(oId, name, targetType, pattern, Nothing)
        End Sub
        
        Public Overloads Sub CreateRuleAsync(ByVal oId As Long, ByVal name As String, ByVal targetType As Integer, ByVal pattern As String, ByVal userState As Object)
            If (Me.CreateRuleOperationCompleted Is Nothing) Then
                Me.CreateRuleOperationCompleted = AddressOf Me.OnCreateRuleOperationCompleted
            End If
            ' The argument order is oId, name, targetType, pattern, the same as the synchronous
            ' call.
            Me.InvokeAsync("CreateRule", New Object() {oId, name, targetType, pattern}, Me.CreateRuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateRuleOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateRuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateRuleCompleted(Me, New CreateRuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateRule", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRule(ByVal ruleId As Long, ByVal oId As Long, ByVal name As String, ByVal targetType As Integer, ByVal pattern As String) As System.Xml.XmlNode
            ' ruleId is sent ahead of the fields that CreateRule takes, shifting every later
            ' position by one.
            Dim results() As Object = Me.Invoke("UpdateRule", New Object() {ruleId, oId, name, targetType, pattern})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateRuleAsync(ByVal ruleId As Long, ByVal oId As Long, ByVal name As String, ByVal targetType As Integer, ByVal pattern As String)
            Me.UpdateRuleAsync(ruleId, oId, name, targetType, pattern, Nothing)
        End Sub
        
        Public Overloads Sub UpdateRuleAsync(ByVal ruleId As Long, ByVal oId As Long, ByVal name As String, ByVal targetType As Integer, ByVal pattern As String, ByVal userState As Object)
            If (Me.UpdateRuleOperationCompleted Is Nothing) Then
                Me.UpdateRuleOperationCompleted = AddressOf Me.OnUpdateRuleOperationCompleted
            End If
            ' If this array drifts from the synchronous UpdateRule, the asynchronous path alone
            ' would send values under the wrong parameter names.
            Me.InvokeAsync("UpdateRule", New Object() {ruleId, oId, name, targetType, pattern}, Me.UpdateRuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRuleOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateRuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateRuleCompleted(Me, New UpdateRuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteRule", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteRule(ByVal ruleId As Long) As String
            ' Only the rule identifier is sent, and the reply is a String.
            Dim results() As Object = Me.Invoke("DeleteRule", New Object() {ruleId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteRuleAsync(ByVal ruleId As Long)
            Me.DeleteRuleAsync(ruleId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteRuleAsync(ByVal ruleId As Long, ByVal userState As Object)
            If (Me.DeleteRuleOperationCompleted Is Nothing) Then
                Me.DeleteRuleOperationCompleted = AddressOf Me.OnDeleteRuleOperationCompleted
            End If
            ' The completion goes to DeleteRuleCompleted through this operation's own cached
            ' delegate.
            Me.InvokeAsync("DeleteRule", New Object() {ruleId}, Me.DeleteRuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRuleOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteRuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteRuleCompleted(Me, New DeleteRuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllRulePatterns", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllRulePatterns(ByVal ruleId As Long) As System.Xml.XmlNode
            ' Takes a rule identifier and returns an XmlNode.
            Dim results() As Object = Me.Invoke("GetAllRulePatterns", New Object() {ruleId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetAllRulePatternsAsync(ByVal ruleId As Long)
            Me.GetAllRulePatternsAsync(ruleId, Nothing)
        End Sub
        
        Public Overloads Sub GetAllRulePatternsAsync(ByVal ruleId As Long, ByVal userState As Object)
            If (Me.GetAllRulePatternsOperationCompleted Is Nothing) Then
                Me.GetAllRulePatternsOperationCompleted = AddressOf Me.OnGetAllRulePatternsOperationCompleted
            End If
            ' The userState passed here comes back in GetAllRulePatternsCompleted.
            Me.InvokeAsync("GetAllRulePatterns", New Object() {ruleId}, Me.GetAllRulePatternsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllRulePatternsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllRulePatternsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllRulePatternsCompleted(Me, New GetAllRulePatternsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateRulePattern", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateRulePattern(ByVal ruleId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String, ByVal pattern As String) As System.Xml.XmlNode
            ' Seven arguments in signature order: ruleId, then six Strings. Their meanings are not
            ' visible here, and position is all that ties each value to its parameter.
            Dim results() As Object = Me.Invoke("CreateRulePattern", New Object() {ruleId, fn1, cv1, cond, fn2, cv2, pattern})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub CreateRulePatternAsync(ByVal ruleId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String, ByVal pattern As String)
            Me.CreateRulePatternAsync(ruleId, fn1, cv1, cond, fn2, cv2, pattern, Nothing)
        End Sub
        
        Public Overloads Sub CreateRulePatternAsync(ByVal ruleId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String, ByVal pattern As String, ByVal userState As Object)
            If (Me.CreateRulePatternOperationCompleted Is Nothing) Then
                Me.CreateRulePatternOperationCompleted = AddressOf Me.OnCreateRulePatternOperationCompleted
            End If
            ' The six String values must keep their order. Swapping two of them still serializes
            ' without error but sends each value under the wrong name.
            Me.InvokeAsync("CreateRulePattern", New Object() {ruleId, fn1, cv1, cond, fn2, cv2, pattern}, Me.CreateRulePatternOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateRulePatternOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateRulePatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateRulePatternCompleted(Me, New CreateRulePatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateRulePattern", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRulePattern(ByVal ruleId As Long, ByVal patId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String, ByVal pattern As String) As System.Xml.XmlNode
            ' patId sits second, between ruleId and the six Strings, unlike CreateRulePattern,
            ' which has no patId.
            Dim results() As Object = Me.Invoke("UpdateRulePattern", New Object() {ruleId, patId, fn1, cv1, cond, fn2, cv2, pattern})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdateRulePatternAsync(ByVal ruleId As Long, ByVal patId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String, ByVal pattern As String)
            Me.UpdateRulePatternAsync(ruleId, patId, fn1, cv1, cond, fn2, cv2, pattern, Nothing)
        End Sub
        
        Public Overloads Sub UpdateRulePatternAsync(ByVal ruleId As Long, ByVal patId As Long, ByVal fn1 As String, ByVal cv1 As String, ByVal cond As String, ByVal fn2 As String, ByVal cv2 As String, ByVal pattern As String, ByVal userState As Object)
            If (Me.UpdateRulePatternOperationCompleted Is Nothing) Then
                Me.UpdateRulePatternOperationCompleted = AddressOf Me.OnUpdateRulePatternOperationCompleted
            End If
            ' The eight-element array must follow UpdateRulePattern's signature order exactly.
            Me.InvokeAsync("UpdateRulePattern", New Object() {ruleId, patId, fn1, cv1, cond, fn2, cv2, pattern}, Me.UpdateRulePatternOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRulePatternOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateRulePatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateRulePatternCompleted(Me, New UpdateRulePatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteRulePattern", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteRulePattern(ByVal ruleId As Long, ByVal patId As Long) As String
            ' Two Longs are sent, ruleId before patId. Swapping them is type-compatible, so a
            ' mistake would pass silently.
            Dim results() As Object = Me.Invoke("DeleteRulePattern", New Object() {ruleId, patId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteRulePatternAsync(ByVal ruleId As Long, ByVal patId As Long)
            Me.DeleteRulePatternAsync(ruleId, patId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteRulePatternAsync(ByVal ruleId As Long, ByVal patId As Long, ByVal userState As Object)
            If (Me.DeleteRulePatternOperationCompleted Is Nothing) Then
                Me.DeleteRulePatternOperationCompleted = AddressOf Me.OnDeleteRulePatternOperationCompleted
            End If
            ' The argument order must match the synchronous DeletePropertyRulePattern call as
            ' written above, ruleId then patId.
            Me.InvokeAsync("DeleteRulePattern", New Object() {ruleId, patId}, Me.DeleteRulePatternOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRulePatternOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteRulePatternCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteRulePatternCompleted(Me, New DeleteRulePatternCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetPropertyDetailItems", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPropertyDetailItems(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long) As System.Xml.XmlNode
            ' Three Longs, lId, id and fieldId, are sent in that order. All three share one type,
            ' so serialization cannot catch a swap.
            Dim results() As Object = Me.Invoke("GetPropertyDetailItems", New Object() {lId, id, fieldId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetPropertyDetailItemsAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long)
            Me.GetPropertyDetailItemsAsync(lId, id, fieldId, Nothing)
        End Sub
        
        Public Overloads Sub GetPropertyDetailItemsAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal userState As Object)
            If (Me.GetPropertyDetailItemsOperationCompleted Is Nothing) Then
                Me.GetPropertyDetailItemsOperationCompleted = AddressOf Me.OnGetPropertyDetailItemsOperationCompleted
            End If
            ' The same three-Long order is required as in the synchronous call.
            Me.InvokeAsync("GetPropertyDetailItems", New Object() {lId, id, fieldId}, Me.GetPropertyDetailItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPropertyDetailItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPropertyDetailItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPropertyDetailItemsCompleted(Me, New GetPropertyDetailItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddPropertyDetailItem", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddPropertyDetailItem(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal propsText As String) As System.Xml.XmlNode
            ' The three identifying Longs are followed by a text argument sent as a String.
            Dim results() As Object = Me.Invoke("AddPropertyDetailItem", New Object() {lId, id, fieldId, propsText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub AddPropertyDetailItemAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal propsText As String)
            Me.AddPropertyDetailItemAsync(lId, id, fieldId, propsText, Nothing)
        End Sub
        
        Public Overloads Sub AddPropertyDetailItemAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal propsText As String, ByVal userState As Object)
            If (Me.AddPropertyDetailItemOperationCompleted Is Nothing) Then
                Me.AddPropertyDetailItemOperationCompleted = AddressOf Me.OnAddPropertyDetailItemOperationCompleted
            End If
            ' Pending calls for this operation are told apart only by userState.
            Me.InvokeAsync("AddPropertyDetailItem", New Object() {lId, id, fieldId, propsText}, Me.AddPropertyDetailItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddPropertyDetailItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddPropertyDetailItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddPropertyDetailItemCompleted(Me, New AddPropertyDetailItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddPropertyDetailItemByBatch", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddPropertyDetailItemByBatch(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal batchPropsText As String) As System.Xml.XmlNode
            ' Same shape as AddPropertyDetailItem, but the text goes under the parameter name
            ' batchPropsText and to a different operation.
            Dim results() As Object = Me.Invoke("AddPropertyDetailItemByBatch", New Object() {lId, id, fieldId, batchPropsText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub AddPropertyDetailItemByBatchAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal batchPropsText As String)
            Me.AddPropertyDetailItemByBatchAsync(lId, id, fieldId, batchPropsText, Nothing)
        End Sub
        
        Public Overloads Sub AddPropertyDetailItemByBatchAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal batchPropsText As String, ByVal userState As Object)
            If (Me.AddPropertyDetailItemByBatchOperationCompleted Is Nothing) Then
                Me.AddPropertyDetailItemByBatchOperationCompleted = AddressOf Me.OnAddPropertyDetailItemByBatchOperationCompleted
            End If
            ' Uses its own callback field, so batch completions raise
            ' AddPropertyDetailItemByBatchCompleted and never AddPropertyDetailItemCompleted.
            Me.InvokeAsync("AddPropertyDetailItemByBatch", New Object() {lId, id, fieldId, batchPropsText}, Me.AddPropertyDetailItemByBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddPropertyDetailItemByBatchOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddPropertyDetailItemByBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddPropertyDetailItemByBatchCompleted(Me, New AddPropertyDetailItemByBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdatePropertyDetailItem", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdatePropertyDetailItem(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal itemId As Long, ByVal propsText As String) As System.Xml.XmlNode
            ' itemId is the fourth argument, after the three identifying Longs and before the
            ' text.
            Dim results() As Object = Me.Invoke("UpdatePropertyDetailItem", New Object() {lId, id, fieldId, itemId, propsText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdatePropertyDetailItemAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal itemId As Long, ByVal propsText As String)
            Me.UpdatePropertyDetailItemAsync(lId, id, fieldId, itemId, propsText, Nothing)
        End Sub
        
        Public Overloads Sub UpdatePropertyDetailItemAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal itemId As Long, ByVal propsText As String, ByVal userState As Object)
            If (Me.UpdatePropertyDetailItemOperationCompleted Is Nothing) Then
                Me.UpdatePropertyDetailItemOperationCompleted = AddressOf Me.OnUpdatePropertyDetailItemOperationCompleted
            End If
            ' The five-element order must match UpdatePropertyDetailItem's signature.
            Me.InvokeAsync("UpdatePropertyDetailItem", New Object() {lId, id, fieldId, itemId, propsText}, Me.UpdatePropertyDetailItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdatePropertyDetailItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdatePropertyDetailItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdatePropertyDetailItemCompleted(Me, New UpdatePropertyDetailItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeletePropertyDetailItem", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeletePropertyDetailItem(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal itemId As Long) As String
            ' Sends the same four Longs as the update call, without the text, and returns a
            ' String.
            Dim results() As Object = Me.Invoke("DeletePropertyDetailItem", New Object() {lId, id, fieldId, itemId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeletePropertyDetailItemAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal itemId As Long)
            Me.DeletePropertyDetailItemAsync(lId, id, fieldId, itemId, Nothing)
        End Sub
        
        Public Overloads Sub DeletePropertyDetailItemAsync(ByVal lId As Long, ByVal id As Long, ByVal fieldId As Long, ByVal itemId As Long, ByVal userState As Object)
            If (Me.DeletePropertyDetailItemOperationCompleted Is Nothing) Then
                Me.DeletePropertyDetailItemOperationCompleted = AddressOf Me.OnDeletePropertyDetailItemOperationCompleted
            End If
            ' The four Long arguments travel in the same order as in the synchronous
            ' DeletePropertyDetailItem.
            Me.InvokeAsync("DeletePropertyDetailItem", New Object() {lId, id, fieldId, itemId}, Me.DeletePropertyDetailItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletePropertyDetailItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeletePropertyDetailItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeletePropertyDetailItemCompleted(Me, New DeletePropertyDetailItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetVAControlRole", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVAControlRole(ByVal sId As Long) As System.Xml.XmlNode
            ' A single Long goes out and an XmlNode comes back, the same shape as
            ' GetACLVAMemberList below.
            Dim results() As Object = Me.Invoke("GetVAControlRole", New Object() {sId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetVAControlRoleAsync(ByVal sId As Long)
            Me.GetVAControlRoleAsync(sId, Nothing)
        End Sub
        
        Public Overloads Sub GetVAControlRoleAsync(ByVal sId As Long, ByVal userState As Object)
            If (Me.GetVAControlRoleOperationCompleted Is Nothing) Then
                Me.GetVAControlRoleOperationCompleted = AddressOf Me.OnGetVAControlRoleOperationCompleted
            End If
            ' The completion surfaces through GetVAControlRoleCompleted, and any error is reported
            ' there instead of thrown.
            Me.InvokeAsync("GetVAControlRole", New Object() {sId}, Me.GetVAControlRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVAControlRoleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVAControlRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVAControlRoleCompleted(Me, New GetVAControlRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetACLVAMemberList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetACLVAMemberList(ByVal sId As Long) As System.Xml.XmlNode
            ' Same request shape as GetVAControlRole but a separate operation and SOAPAction.
            Dim results() As Object = Me.Invoke("GetACLVAMemberList", New Object() {sId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GetACLVAMemberListAsync(ByVal sId As Long)
            Me.GetACLVAMemberListAsync(sId, Nothing)
        End Sub
        
        Public Overloads Sub GetACLVAMemberListAsync(ByVal sId As Long, ByVal userState As Object)
            If (Me.GetACLVAMemberListOperationCompleted Is Nothing) Then
                Me.GetACLVAMemberListOperationCompleted = AddressOf Me.OnGetACLVAMemberListOperationCompleted
            End If
            ' This is the last operation's asynchronous entry, and it follows the same
            ' cached-callback pattern as every one above it.
            Me.InvokeAsync("GetACLVAMemberList", New Object() {sId}, Me.GetACLVAMemberListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetACLVAMemberListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetACLVAMemberListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As in every handler, this proxy is the sender, so one subscriber can tell which
                ' client instance finished.
                RaiseEvent GetACLVAMemberListCompleted(Me, New GetACLVAMemberListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight to the base class, which cancels the pending asynchronous call
        ''' registered under this userState. Its Completed event then reports Cancelled instead of a
        ''' result. Calls started with a Nothing userState have no value to pass here.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides what counts as local for the credential logic: the host name must be localhost
        ''' in any letter case, and the port must be 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local and returns before any parsing happens.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Constructing a Uri throws UriFormatException for a relative or malformed string, so
            ' a bad settings value or an assignment to Url fails here.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every URL that does not match both conditions, including other hosts on high ports,
            ' is treated as remote.
            Return false
        End Function
    End Class
    
End Namespace
