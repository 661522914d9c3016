' Acts as a SOAP-over-HTTP client proxy for a workflow web service binding, inheriting request
' sending and XML serialization from SoapHttpClientProtocol. The constructor reads the endpoint
' address from application settings and decides whether default Windows credentials are switched
' on. The shadowing Url and UseDefaultCredentials properties share the private flag
' useDefaultCredentialsSetExplicitly, so that credentials switched on automatically for a local
' file-system endpoint are dropped when the endpoint later moves elsewhere. Credentials the caller
' set are kept. The class also declares one SendOrPostCallback field per service operation and
' completion events paired with them by name.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWorkflows
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WorkflowsSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Partial Public Class Workflows
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these SendOrPostCallback fields is named after one service operation and matches
        ''' a Completed event of the same operation name. The constructor assigns none of them, so
        ''' each starts as Nothing.
        ''' </summary>
        Private GetMyOutboxPrepareOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMyOutboxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMyOutboxScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMyOutboxScriptCusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMyOutboxForProcessScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutboxCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSubOrdinatePartTasksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSubOrdinateInitTasksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetManagedWorkflowsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetManagedWorkflowFoldersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxUnreadCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxUnreadForProcessCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxScriptCusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxForProcessScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxForIncomingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxForCirculationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxByTaskIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateVersionByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIndexcardOfWFTemplateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateByWFIIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartNewInstanceScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartNewInstanceWithAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartNewInstanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkReadWFITROperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReleaseTaskOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PickTaskOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateWFITROperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFormListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateTreeScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateListScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateListWithThumbnailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInstanceFolderListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TerminateProcessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelProcessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartAdhocRoutingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFormXMLV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFormXMLV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFormXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIndexcardByFolderIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResumeProcessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartNewInstanceWithDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWorkflowInstanceByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNextDCIPConnectObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConvertEFormToPDFOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConvertEFormToExcelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AttachDocumentToInstanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateOutslipOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveOutslipOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecallOutslipOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWFSummaryReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustLibraryIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExportWFTemplateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportWFTemplateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateWorkflowTaskRecipientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DelegateWorkflowTaskRecipientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnBackWorkflowTaskRecipientOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateWorkflowTaskRecipientMultiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTableSchemaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetManageActiveTaskOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetShareGuestLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubmitWorkflowWithFormOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the current UseDefaultCredentials value counts as the caller's choice.
        ''' It is False only when the constructor switched credentials on by itself for a URL that
        ''' passed the local file-system check. The Url setter reads this flag to decide whether it
        ''' may undo that automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowing Url setter below, not straight to the base
            ' property. At this point useDefaultCredentialsSetExplicitly still holds its Boolean
            ' default of False.
            Me.Url = My.MySettings.Default.Nordatra_ClientAPI_WSWorkflows_Workflows
            ' The check runs on the URL just loaded from settings, and its result decides how
            ' credentials and the tracking flag start out.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The line above goes through the shadowing UseDefaultCredentials setter, which
                ' sets the flag to True. Resetting it here marks the credentials as chosen
                ' automatically. Without this reset, a later move to a remote URL would keep the
                ' default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any URL that fails the check, credentials keep the base default. The flag
                ' becomes True, so no later Url change will touch credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also adjust credentials. Only a
        ''' call through a Workflows-typed reference reaches this setter. Code holding the object as
        ''' a base-class reference sets MyBase.Url directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold before credentials are cleared. Example: the
                ' object is built with a settings URL that passes the local check, giving
                ' credentials True and the flag False. Setting Url to an address that fails the
                ' check then clears credentials. If the caller had assigned UseDefaultCredentials
                ' in between, the flag is True and credentials stay. If the new address also
                ' passes the local check, credentials stay as well.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly rather than through the shadowing property.
                    ' That way the automatic reset is not recorded as the caller's choice, and the
                    ' flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL changes only after the check, because the condition compares the
                ' outgoing base URL against the incoming value. Assigning first would make both
                ' sides of the comparison the same address.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment by a caller, True or False, is
        ''' recorded as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this flag is True, the Url setter's first-and-second condition pair can no
                ' longer hold. Any later endpoint change then leaves the credentials as the caller
                ' set them.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetMyOutboxPrepareCompleted As GetMyOutboxPrepareCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMyOutboxCompleted As GetMyOutboxCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMyOutboxScriptCompleted As GetMyOutboxScriptCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMyOutboxScriptCusCompleted As GetMyOutboxScriptCusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMyOutboxForProcessScriptCompleted As GetMyOutboxForProcessScriptCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOutboxCountCompleted As GetOutboxCountCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSubOrdinatePartTasksCompleted As GetSubOrdinatePartTasksCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSubOrdinateInitTasksCompleted As GetSubOrdinateInitTasksCompletedEventHandler
        
        '''<remarks/>
        Public Event GetManagedWorkflowsCompleted As GetManagedWorkflowsCompletedEventHandler
        
    End Class
    
End Namespace
