' Wraps calls to a SOAP web service under the DocumentsSoap binding by deriving from
' SoapHttpClientProtocol, which holds the URL, credential and transport settings that the calls
' use. The constructor reads the endpoint URL from application settings. When that URL points at
' the local file system, the constructor turns on default credentials. The shadowed Url and
' UseDefaultCredentials properties share a private flag that records whether a caller chose the
' credential setting or the constructor only defaulted it, and the Url setter reads this flag to
' decide whether moving to another endpoint turns default credentials back off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DocumentsSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each field is a SendOrPostCallback, the delegate type that takes a single Object state
        ''' argument, and starts as Nothing until assigned. The fields follow the service's
        ''' operation names one for one.
        ''' </summary>
        Private GetDocumentByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionByDocIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContentByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetImagePreviewUrlByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionImagePreviewUrlByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRenditionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionHistoryListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionContentByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDocumentScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDocumentXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateEmailDelegateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateEmailV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateEmailWithConversationIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDocumentWithOutLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDocumentWithPreviewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTaskAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTaskAttachmentWithPreviewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTaskAttachmentScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartOCROperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckOutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckOutWithOutRDAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckOutMultiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateDocumentScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateDocumentXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateMailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateDocumentWithPreviewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DiscardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DiscardAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PublishOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkFinalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RevertFinalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveDocumentWithPropsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveDocumentWithPropsV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveDocumentWithNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveDocumentWithNameAndPropsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyDocumentWithNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyDocumentWithPropsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyDocumentWithPropsAndNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyDocumentAsLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocumentTemplateListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocumentTemplateListV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RestoreVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAnnotationsOfObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAnnotationByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateAnnotationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateAnnotationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTagAnnotationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteAnnotationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreatePrintAuditlogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDownloadAuditlogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWorkflowHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocumentAsBase64ImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocumentTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVersionPreviewTokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EmailToMyselfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EditURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExtractDataFromTempFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExtractDataFromDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExtractDataFromDocumentV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQrCodeSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutlookPluginSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMailIDsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckMailIsExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckMailIsExistsV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckMailDuplicateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRuleNextValueOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateCollabrativeSessionLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteCollabrativeSessionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCollabrativeSessionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavePdftronAnotationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPdftronAnotationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPdftronAnnotationByDocIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MergeDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MailMergeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportRoleListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddRoleToReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveRoleFromReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetUnlockEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getParentDocClassByIdsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetParentFolderAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ForceOCROperationCompleted As System.Threading.SendOrPostCallback
        
        Private ForceStopJointEditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOngoingWorkflowCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds True when a caller chose UseDefaultCredentials and False when the constructor only
        ''' defaulted it for a local-file-system URL. The constructor sets it on both of its
        ''' branches, and the Url setter resets credentials only while it is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below while the flag still
            ' holds its default False. The setter therefore checks the base class's current URL
            ' against the configured one before storing it.
            Me.Url = My.MySettings.Default.Nordatra_ClientAPI_Documents_Documents
            ' For a URL on the local file system, default credentials are turned on but marked as
            ' not explicitly chosen, so a later Url assignment can still turn them off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This line goes through the shadowed property, which also sets the flag to True.
                ' The next line must come after it to put the flag back to False. If the two lines
                ' were swapped, the credentials would look caller-chosen, and a later move to a
                ' non-local URL would keep them on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other URL, the base credential setting is left as it is and the flag
                ' becomes True. No shown code sets the flag back to False, so the Url setter's
                ' reset never fires for this object.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it. This logic therefore runs only
        ''' when the object is reached through a Documents-typed reference. Code that holds the
        ''' object as SoapHttpClientProtocol sets the base Url directly and skips the credential
        ''' check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the constructor only
                ' defaulted the credentials, and the new URL is not local. For example, if the
                ' constructor saw a local settings URL, UseDefaultCredentials is True and the flag
                ' is False, so assigning a non-local URL turns default credentials off. If a
                ' caller ever set UseDefaultCredentials, or if the new URL is also local, the
                ' credentials stay as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so that the flag stays False and
                    ' keeps recording that no caller chose the setting.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads MyBase.Url before this assignment, so it sees the old URL.
                ' Storing the value first would make the check compare the new URL with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This property is also shadowed, so only Documents-typed references reach this setter and
        ''' its flag update.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, marks the setting as caller-chosen. From then on,
                ' the Url setter never clears default credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetDocumentByIdCompleted As GetDocumentByIdCompletedEventHandler
        
        '''<remarks/>
        Public Event GetVersionByDocIdCompleted As GetVersionByDocIdCompletedEventHandler
        
        '''<remarks/>
        Public Event GetContentByIdCompleted As GetContentByIdCompletedEventHandler
        
        '''<remarks/>
        Public Event GetImagePreviewUrlByIdCompleted As GetImagePreviewUrlByIdCompletedEventHandler
        
    End Class
    
End Namespace
