' Wraps a remote SOAP quota service so callers can list, read, create, update and delete quota
' schemas and their per-file-type rules, either blocking or asynchronously. Each blocking method
' packs its arguments into an object array in signature order, hands them to the base class Invoke
' under the operation name, and casts the first result back to an XML node or a string. Each async
' pair funnels into one overload that lazily caches a completion callback, starts InvokeAsync, and
' later turns the base class's completion arguments into a typed Completed event. The constructor
' and the shadowed Url and UseDefaultCredentials properties share one flag that decides whether
' default credentials survive a switch away from a localhost endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSQuota
    
    ''' <summary>
    ''' The binding attribute ties every SoapDocumentMethod below to the named binding, and
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="QuotaSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class Quota
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation, start as Nothing and are filled in on the first
        ''' async call of that operation, then reused for every later call of it; the base class
        ''' calls them when the reply, error or cancellation arrives.
        ''' </summary>
        Private GetAllQuotaSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQuotaSchemaByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateQuotaSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateQuotaSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteQuotaSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQuotaSchemaRuleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateQuotaSchemaRuleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateQuotaSchemaRuleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteQuotaSchemaRuleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on implicitly for a local endpoint;
        ''' while it stays False the Url setter may switch them off again on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so changing that settings entry
            ' retargets the client without touching this class.
            Me.Url = Global.SOLRIFEN.ClientAPI.My.MySettings.Default.SOLRIFEN_ClientAPI_WSQuota_Quota
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the current credential setting counts as deliberate, so
                ' the Url setter leaves it alone from now on.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can revoke default credentials that
        ''' were only turned on implicitly for a local endpoint.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check needs the old
                ' value still stored in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so any assignment, even of the value already set, marks
        ''' credentials as chosen and stops the Url setter from overriding them. Assignments made
        ''' through a reference typed as the base class bypass this setter and leave the flag
        ''' unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetAllQuotaSchemaCompleted As GetAllQuotaSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event GetQuotaSchemaByIdCompleted As GetQuotaSchemaByIdCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateQuotaSchemaCompleted As CreateQuotaSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateQuotaSchemaCompleted As UpdateQuotaSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteQuotaSchemaCompleted As DeleteQuotaSchemaCompletedEventHandler
        
        '''<remarks/>
        Public Event GetQuotaSchemaRuleCompleted As GetQuotaSchemaRuleCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateQuotaSchemaRuleCompleted As CreateQuotaSchemaRuleCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateQuotaSchemaRuleCompleted As UpdateQuotaSchemaRuleCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteQuotaSchemaRuleCompleted As DeleteQuotaSchemaRuleCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllQuotaSchema", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllQuotaSchema(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Invoke looks up this method's SOAP metadata by the name string and maps the array
            ' entries onto its parameters by position, so the string and the array order must
            ' match the signature. The wrapped return element comes back as results(0).
            Dim results() As Object = Me.Invoke("GetAllQuotaSchema", New Object() {expression, offset, count, sortField, sortAsc})
            ' The reply stays a raw XML node, so callers must read its structure themselves; the
            ' cast throws if the reply deserializes to some other type.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllQuotaSchemaAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Starts the call without a caller token, so the Completed event reports Nothing as
            ' its UserState.
            Me.GetAllQuotaSchemaAsync(expression, offset, count, sortField, sortAsc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllQuotaSchemaAsync(ByVal expression As String, ByVal offset As Long, ByVal count As Long, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' Creating the delegate once means every GetAllQuotaSchema async call reuses the same
            ' callback instance instead of allocating a new one.
            If (Me.GetAllQuotaSchemaOperationCompleted Is Nothing) Then
                Me.GetAllQuotaSchemaOperationCompleted = AddressOf Me.OnGetAllQuotaSchemaOperationCompleted
            End If
            ' InvokeAsync returns at once; when the call finishes, the base class calls the cached
            ' callback with an InvokeCompletedEventArgs holding the results, error, cancelled flag
            ' and userState.
            Me.InvokeAsync("GetAllQuotaSchema", New Object() {expression, offset, count, sortField, sortAsc}, Me.GetAllQuotaSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when each async GetAllQuotaSchema call ends, including failed or cancelled ones,
        ''' which arrive through the Error and Cancelled fields instead of as a thrown exception.
        ''' </summary>
        Private Sub OnGetAllQuotaSchemaOperationCompleted(ByVal arg As Object)
            ' GetAllQuotaSchemaCompletedEvent is the hidden backing field VB declares for the
            ' event; with no subscriber the outcome is simply dropped.
            If (Not (Me.GetAllQuotaSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array, not just its first entry, is handed to the typed event
                ' args together with the error, cancellation flag and caller token.
                RaiseEvent GetAllQuotaSchemaCompleted(Me, New GetAllQuotaSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQuotaSchemaById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQuotaSchemaById(ByVal qsId As Long) As System.Xml.XmlNode
            ' Same request pattern as GetAllQuotaSchema, with the schema id as the only argument.
            Dim results() As Object = Me.Invoke("GetQuotaSchemaById", New Object() {qsId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetQuotaSchemaByIdAsync(ByVal qsId As Long)
            Me.GetQuotaSchemaByIdAsync(qsId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetQuotaSchemaByIdAsync(ByVal qsId As Long, ByVal userState As Object)
            If (Me.GetQuotaSchemaByIdOperationCompleted Is Nothing) Then
                Me.GetQuotaSchemaByIdOperationCompleted = AddressOf Me.OnGetQuotaSchemaByIdOperationCompleted
            End If
            ' Uses the same operation name as the blocking call, so both reach the same SOAP
            ' action and parameter mapping.
            Me.InvokeAsync("GetQuotaSchemaById", New Object() {qsId}, Me.GetQuotaSchemaByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQuotaSchemaByIdOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so no event args are built when nothing listens.
            If (Not (Me.GetQuotaSchemaByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQuotaSchemaByIdCompleted(Me, New GetQuotaSchemaByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateQuotaSchema", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateQuotaSchema(ByVal oId As Long, ByVal name As String, ByVal totalSizeLimit As String, ByVal numLimit As String, ByVal resetMonth As Boolean, ByVal resetYear As Boolean, ByVal priority As String) As System.Xml.XmlNode
            ' The arguments must stay in signature order; the size and count limits and the
            ' priority are sent as strings, and the reset choices as booleans.
            Dim results() As Object = Me.Invoke("CreateQuotaSchema", New Object() {oId, name, totalSizeLimit, numLimit, resetMonth, resetYear, priority})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateQuotaSchemaAsync(ByVal oId As Long, ByVal name As String, ByVal totalSizeLimit As String, ByVal numLimit As String, ByVal resetMonth As Boolean, ByVal resetYear As Boolean, ByVal priority As String)
            Me.CreateQuotaSchemaAsync(oId, name, totalSizeLimit, numLimit, resetMonth, resetYear, priority, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateQuotaSchemaAsync(ByVal oId As Long, ByVal name As String, ByVal totalSizeLimit As String, ByVal numLimit As String, ByVal resetMonth As Boolean, ByVal resetYear As Boolean, ByVal priority As String, ByVal userState As Object)
            If (Me.CreateQuotaSchemaOperationCompleted Is Nothing) Then
                Me.CreateQuotaSchemaOperationCompleted = AddressOf Me.OnCreateQuotaSchemaOperationCompleted
            End If
            ' Shares its argument order with CreateQuotaSchema; changing one without the other
            ' would send values to the wrong parameters.
            Me.InvokeAsync("CreateQuotaSchema", New Object() {oId, name, totalSizeLimit, numLimit, resetMonth, resetYear, priority}, Me.CreateQuotaSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateQuotaSchemaOperationCompleted(ByVal arg As Object)
            ' Failures of the async create surface only through the event's error field, so
            ' without a subscriber they go unnoticed.
            If (Not (Me.CreateQuotaSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateQuotaSchemaCompleted(Me, New CreateQuotaSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateQuotaSchema", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateQuotaSchema(ByVal id As Long, ByVal oId As Long, ByVal name As String, ByVal totalSizeLimit As String, ByVal numLimit As String, ByVal resetMonth As Boolean, ByVal resetYear As Boolean, ByVal priority As String) As System.Xml.XmlNode
            ' Identical to CreateQuotaSchema except that the schema id leads the array, so every
            ' later argument is shifted one place.
            Dim results() As Object = Me.Invoke("UpdateQuotaSchema", New Object() {id, oId, name, totalSizeLimit, numLimit, resetMonth, resetYear, priority})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateQuotaSchemaAsync(ByVal id As Long, ByVal oId As Long, ByVal name As String, ByVal totalSizeLimit As String, ByVal numLimit As String, ByVal resetMonth As Boolean, ByVal resetYear As Boolean, ByVal priority As String)
            Me.UpdateQuotaSchemaAsync(id, oId, name, totalSizeLimit, numLimit, resetMonth, resetYear, priority, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateQuotaSchemaAsync(ByVal id As Long, ByVal oId As Long, ByVal name As String, ByVal totalSizeLimit As String, ByVal numLimit As String, ByVal resetMonth As Boolean, ByVal resetYear As Boolean, ByVal priority As String, ByVal userState As Object)
            If (Me.UpdateQuotaSchemaOperationCompleted Is Nothing) Then
                Me.UpdateQuotaSchemaOperationCompleted = AddressOf Me.OnUpdateQuotaSchemaOperationCompleted
            End If
            ' Keeps the id-first order of the blocking UpdateQuotaSchema call.
            Me.InvokeAsync("UpdateQuotaSchema", New Object() {id, oId, name, totalSizeLimit, numLimit, resetMonth, resetYear, priority}, Me.UpdateQuotaSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateQuotaSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateQuotaSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateQuotaSchemaCompleted(Me, New UpdateQuotaSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteQuotaSchema", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteQuotaSchema(ByVal id As Long) As String
            ' Unlike the schema readers, the reply is cast to String, so this operation returns
            ' text rather than an XML node.
            Dim results() As Object = Me.Invoke("DeleteQuotaSchema", New Object() {id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteQuotaSchemaAsync(ByVal id As Long)
            Me.DeleteQuotaSchemaAsync(id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteQuotaSchemaAsync(ByVal id As Long, ByVal userState As Object)
            If (Me.DeleteQuotaSchemaOperationCompleted Is Nothing) Then
                Me.DeleteQuotaSchemaOperationCompleted = AddressOf Me.OnDeleteQuotaSchemaOperationCompleted
            End If
            ' The completed event args receive the raw results array, in which the string sits at
            ' index 0.
            Me.InvokeAsync("DeleteQuotaSchema", New Object() {id}, Me.DeleteQuotaSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteQuotaSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteQuotaSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteQuotaSchemaCompleted(Me, New DeleteQuotaSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQuotaSchemaRule", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQuotaSchemaRule(ByVal qsId As Long) As System.Xml.XmlNode
            ' Takes a schema id, like GetQuotaSchemaById, but calls a different SOAP operation
            ' whose reply is also returned as a raw XML node.
            Dim results() As Object = Me.Invoke("GetQuotaSchemaRule", New Object() {qsId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetQuotaSchemaRuleAsync(ByVal qsId As Long)
            Me.GetQuotaSchemaRuleAsync(qsId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetQuotaSchemaRuleAsync(ByVal qsId As Long, ByVal userState As Object)
            If (Me.GetQuotaSchemaRuleOperationCompleted Is Nothing) Then
                Me.GetQuotaSchemaRuleOperationCompleted = AddressOf Me.OnGetQuotaSchemaRuleOperationCompleted
            End If
            ' The callback delegate is cached per operation, so this one is separate from the
            ' GetQuotaSchemaById callback even though the arguments look alike.
            Me.InvokeAsync("GetQuotaSchemaRule", New Object() {qsId}, Me.GetQuotaSchemaRuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQuotaSchemaRuleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQuotaSchemaRuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQuotaSchemaRuleCompleted(Me, New GetQuotaSchemaRuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateQuotaSchemaRule", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateQuotaSchemaRule(ByVal qsId As Long, ByVal fileExt As String, ByVal fileSizeLimit As Long) As System.Xml.XmlNode
            ' A rule is sent as the owning schema id, a file extension string and a numeric size
            ' limit, in that order.
            Dim results() As Object = Me.Invoke("CreateQuotaSchemaRule", New Object() {qsId, fileExt, fileSizeLimit})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateQuotaSchemaRuleAsync(ByVal qsId As Long, ByVal fileExt As String, ByVal fileSizeLimit As Long)
            Me.CreateQuotaSchemaRuleAsync(qsId, fileExt, fileSizeLimit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateQuotaSchemaRuleAsync(ByVal qsId As Long, ByVal fileExt As String, ByVal fileSizeLimit As Long, ByVal userState As Object)
            If (Me.CreateQuotaSchemaRuleOperationCompleted Is Nothing) Then
                Me.CreateQuotaSchemaRuleOperationCompleted = AddressOf Me.OnCreateQuotaSchemaRuleOperationCompleted
            End If
            ' Same three-argument order as the blocking CreateQuotaSchemaRule.
            Me.InvokeAsync("CreateQuotaSchemaRule", New Object() {qsId, fileExt, fileSizeLimit}, Me.CreateQuotaSchemaRuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateQuotaSchemaRuleOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateQuotaSchemaRuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateQuotaSchemaRuleCompleted(Me, New CreateQuotaSchemaRuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateQuotaSchemaRule", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateQuotaSchemaRule(ByVal qsId As Long, ByVal qsrId As Long, ByVal fileExt As String, ByVal fileSizeLimit As Long) As System.Xml.XmlNode
            ' The schema id comes before the rule id; both are Long, so swapping them would still
            ' compile but address a different record.
            Dim results() As Object = Me.Invoke("UpdateQuotaSchemaRule", New Object() {qsId, qsrId, fileExt, fileSizeLimit})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateQuotaSchemaRuleAsync(ByVal qsId As Long, ByVal qsrId As Long, ByVal fileExt As String, ByVal fileSizeLimit As Long)
            Me.UpdateQuotaSchemaRuleAsync(qsId, qsrId, fileExt, fileSizeLimit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateQuotaSchemaRuleAsync(ByVal qsId As Long, ByVal qsrId As Long, ByVal fileExt As String, ByVal fileSizeLimit As Long, ByVal userState As Object)
            If (Me.UpdateQuotaSchemaRuleOperationCompleted Is Nothing) Then
                Me.UpdateQuotaSchemaRuleOperationCompleted = AddressOf Me.OnUpdateQuotaSchemaRuleOperationCompleted
            End If
            ' Keeps the schema-id-then-rule-id order of the blocking call.
            Me.InvokeAsync("UpdateQuotaSchemaRule", New Object() {qsId, qsrId, fileExt, fileSizeLimit}, Me.UpdateQuotaSchemaRuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateQuotaSchemaRuleOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateQuotaSchemaRuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateQuotaSchemaRuleCompleted(Me, New UpdateQuotaSchemaRuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteQuotaSchemaRule", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteQuotaSchemaRule(ByVal qsId As Long, ByVal qsrId As Long) As String
            ' Takes the schema id and rule id in that order and, like DeleteQuotaSchema, returns
            ' the reply as a string.
            Dim results() As Object = Me.Invoke("DeleteQuotaSchemaRule", New Object() {qsId, qsrId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteQuotaSchemaRuleAsync(ByVal qsId As Long, ByVal qsrId As Long)
            Me.DeleteQuotaSchemaRuleAsync(qsId, qsrId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteQuotaSchemaRuleAsync(ByVal qsId As Long, ByVal qsrId As Long, ByVal userState As Object)
            If (Me.DeleteQuotaSchemaRuleOperationCompleted Is Nothing) Then
                Me.DeleteQuotaSchemaRuleOperationCompleted = AddressOf Me.OnDeleteQuotaSchemaRuleOperationCompleted
            End If
            ' Sends the two ids in the same order as the blocking DeleteQuotaSchemaRule.
            Me.InvokeAsync("DeleteQuotaSchemaRule", New Object() {qsId, qsrId}, Me.DeleteQuotaSchemaRuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteQuotaSchemaRuleOperationCompleted(ByVal arg As Object)
            ' Same subscriber check as every other completion handler; the event is raised on the
            ' path the base class uses to deliver completions.
            If (Not (Me.DeleteQuotaSchemaRuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteQuotaSchemaRuleCompleted(Me, New DeleteQuotaSchemaRuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending async call started with this
            ' same userState object; calls started without a token all carry Nothing.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local endpoint for the credential rules in the
        ''' constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the empty-string instance counts as not local, so a missing URL never
            ' enables default credentials.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Constructing a Uri throws on a relative or malformed string, so such a value makes
            ' the constructor or the Url setter fail at this point.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
