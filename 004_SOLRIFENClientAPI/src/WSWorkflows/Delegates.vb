Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWorkflows
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetReportListCompletedEventHandler(ByVal sender As Object, ByVal e As GetReportListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFormListCompletedEventHandler(ByVal sender As Object, ByVal e As GetFormListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateGroupCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateTreeScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateTreeScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateListScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateListScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateListWithThumbnailCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateListWithThumbnailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInstanceFolderListCompletedEventHandler(ByVal sender As Object, ByVal e As GetInstanceFolderListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TerminateProcessCompletedEventHandler(ByVal sender As Object, ByVal e As TerminateProcessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CancelProcessCompletedEventHandler(ByVal sender As Object, ByVal e As CancelProcessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StartAdhocRoutingCompletedEventHandler(ByVal sender As Object, ByVal e As StartAdhocRoutingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFormXMLV3CompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFormXMLV3CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFormXMLV2CompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFormXMLV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFormXMLCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFormXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetIndexcardByFolderIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetIndexcardByFolderIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ResumeProcessCompletedEventHandler(ByVal sender As Object, ByVal e As ResumeProcessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StartNewInstanceWithDataCompletedEventHandler(ByVal sender As Object, ByVal e As StartNewInstanceWithDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetWorkflowInstanceByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetWorkflowInstanceByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetNextDCIPConnectObjectCompletedEventHandler(ByVal sender As Object, ByVal e As GetNextDCIPConnectObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ConvertEFormToPDFCompletedEventHandler(ByVal sender As Object, ByVal e As ConvertEFormToPDFCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ConvertEFormToExcelCompletedEventHandler(ByVal sender As Object, ByVal e As ConvertEFormToExcelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AttachDocumentToInstanceCompletedEventHandler(ByVal sender As Object, ByVal e As AttachDocumentToInstanceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetManagedWorkflowFoldersCompletedEventHandler(ByVal sender As Object, ByVal e As GetManagedWorkflowFoldersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxUnreadCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxUnreadCountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxUnreadForProcessCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxUnreadForProcessCountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxScriptCusCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxScriptCusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxForProcessScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxForProcessScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxForIncomingCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxForIncomingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxForCirculationCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxForCirculationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetInboxByTaskIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxByTaskIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateVersionByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateVersionByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetIndexcardOfWFTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As GetIndexcardOfWFTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateByWFIIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateByWFIIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StartNewInstanceScriptCompletedEventHandler(ByVal sender As Object, ByVal e As StartNewInstanceScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StartNewInstanceWithAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As StartNewInstanceWithAttachmentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StartNewInstanceCompletedEventHandler(ByVal sender As Object, ByVal e As StartNewInstanceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MarkReadWFITRCompletedEventHandler(ByVal sender As Object, ByVal e As MarkReadWFITRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ReleaseTaskCompletedEventHandler(ByVal sender As Object, ByVal e As ReleaseTaskCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PickTaskCompletedEventHandler(ByVal sender As Object, ByVal e As PickTaskCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateWFITRCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateWFITRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateOutslipCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOutslipCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveOutslipCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveOutslipCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RecallOutslipCompletedEventHandler(ByVal sender As Object, ByVal e As RecallOutslipCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetWFSummaryReportCompletedEventHandler(ByVal sender As Object, ByVal e As GetWFSummaryReportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustLibraryIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustLibraryIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ExportWFTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As ExportWFTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ImportWFTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As ImportWFTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateWorkflowTaskRecipientCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateWorkflowTaskRecipientCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DelegateWorkflowTaskRecipientCompletedEventHandler(ByVal sender As Object, ByVal e As DelegateWorkflowTaskRecipientCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ReturnBackWorkflowTaskRecipientCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnBackWorkflowTaskRecipientCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateWorkflowTaskRecipientMultiCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateWorkflowTaskRecipientMultiCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTableSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As GetTableSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetManageActiveTaskCompletedEventHandler(ByVal sender As Object, ByVal e As GetManageActiveTaskCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetShareGuestLinkCompletedEventHandler(ByVal sender As Object, ByVal e As GetShareGuestLinkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SubmitWorkflowWithFormCompletedEventHandler(ByVal sender As Object, ByVal e As SubmitWorkflowWithFormCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateWorkflowAttachmentNameCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateWorkflowAttachmentNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyOutboxPrepareCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyOutboxPrepareCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyOutboxCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyOutboxCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyOutboxScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyOutboxScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyOutboxScriptCusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyOutboxScriptCusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyOutboxForProcessScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyOutboxForProcessScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOutboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutboxCountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSubOrdinatePartTasksCompletedEventHandler(ByVal sender As Object, ByVal e As GetSubOrdinatePartTasksCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSubOrdinateInitTasksCompletedEventHandler(ByVal sender As Object, ByVal e As GetSubOrdinateInitTasksCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetManagedWorkflowsCompletedEventHandler(ByVal sender As Object, ByVal e As GetManagedWorkflowsCompletedEventArgs)
    
End Namespace
