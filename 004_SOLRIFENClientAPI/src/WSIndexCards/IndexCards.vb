' Declares a client proxy for an index-card SOAP service. The class derives from
' SoapHttpClientProtocol, so each call goes out as a SOAP message over HTTP to the endpoint held
' in Url. The constructor reads that endpoint from application settings and picks the starting
' credential mode. The shadowed Url and UseDefaultCredentials properties share the
' useDefaultCredentialsSetExplicitly flag. Default credentials that were switched on automatically
' for a local-file-system endpoint are switched off again when the endpoint moves elsewhere,
' unless the caller chose credentials itself. Each service operation gets one SendOrPostCallback
' field, and the first ten operations also get a completion event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSIndexCards
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="IndexCardsSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Partial Public Class IndexCards
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field below is a SendOrPostCallback, the delegate type a
        ''' SynchronizationContext uses to post work, so one slot per operation can carry that
        ''' operation's completion back to the caller's context. As fields, they start as Nothing.
        ''' </summary>
        Private GetAllIndexCardsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllIndexCardsAdvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllIndexCardsOfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllIndexCardsForQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIndexCardsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIndexCardByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIndexCardByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateIndexCardCloudOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateIndexCardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllContentBasesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateIndexCardCloudOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateIndexCardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFieldCloudOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFieldListsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateFieldCloudOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateStringFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateIntegerFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDecimalFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDateFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateBooleanFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteIndexCardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteIndexFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveIndexfieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveIndexFieldUpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveIndexFieldDownOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIndexFieldAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddIndexFieldRoleAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveIndexFieldRoleAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMgrLookupsAdvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupRoleAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddLookupRoleAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveLookupRoleAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupItemRoleAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddLookupItemRoleAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveLookupItemRoleAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllLookupsAdvOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllLookupsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateLookupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateLookupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateLookupDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteLookupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupItemsForFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupItemsWithFilterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupOptionsWithFilterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupItemsByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLookupItemsByNameV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckLookupModifiedAfterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddLookupItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateLookupItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteLookupItemOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False means the current UseDefaultCredentials value is only an automatic default set for
        ''' a local-file-system URL, which the Url setter may undo. True means it was fixed by the
        ''' caller, or by the constructor for a non-local URL, and Url changes leave it alone. As a
        ''' Boolean field it starts False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, not the base property. The
            ' flag is still False at this point, so that setter's outcome depends only on the base
            ' URL before assignment and on the settings value.
            Me.Url = My.MySettings.Default.Nordatra_ClientAPI_WSIndexCards_IndexCards
            ' For an endpoint that IsLocalFileSystemWebService accepts, default credentials are
            ' enabled automatically. For any other endpoint the flag becomes True, so later Url
            ' changes never alter the credential mode on their own.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This has to come after the assignment above, because the shadowed
                ' UseDefaultCredentials setter has just set the flag True. Resetting it to False
                ' marks the credentials as automatic rather than chosen.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url, so this logic runs only when the object is used through a
        ''' variable typed as IndexCards. Code holding it as SoapHttpClientProtocol or a base type
        ''' sets the base Url directly and skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: the object is built with a local-file-system URL, so credentials are
                ' auto-on and the flag is False, and then Url is set to a remote address. All
                ' three conditions hold, so default credentials are cleared before the switch. If
                ' the caller had assigned UseDefaultCredentials, or the new URL is also local, the
                ' credential mode stays as it is.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check needs the old
                ' value in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This also shadows the base member, so only assignments made through an IndexCards
        ''' reference update the flag. Any assignment counts as explicit, even one that writes the
        ''' current value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, the Url setter no longer turns off default credentials when the
                ' endpoint moves away from a local one.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetAllIndexCardsCompleted As GetAllIndexCardsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllIndexCardsAdvCompleted As GetAllIndexCardsAdvCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllIndexCardsOfCompleted As GetAllIndexCardsOfCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllIndexCardsForQueryCompleted As GetAllIndexCardsForQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIndexCardsCompleted As GetIndexCardsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIndexCardByNameCompleted As GetIndexCardByNameCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIndexCardByIdCompleted As GetIndexCardByIdCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateIndexCardCloudCompleted As CreateIndexCardCloudCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateIndexCardCompleted As CreateIndexCardCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllContentBasesCompleted As GetAllContentBasesCompletedEventHandler
        
    End Class
    
End Namespace
