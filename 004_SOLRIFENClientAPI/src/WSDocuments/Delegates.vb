Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDocumentTemplateListV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentTemplateListV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveVersionCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveVersionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RestoreVersionCompletedEventHandler(ByVal sender As Object, ByVal e As RestoreVersionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAnnotationsOfObjectCompletedEventHandler(ByVal sender As Object, ByVal e As GetAnnotationsOfObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAnnotationByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetAnnotationByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateAnnotationCompletedEventHandler(ByVal sender As Object, ByVal e As CreateAnnotationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateAnnotationCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateAnnotationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateTagAnnotationCompletedEventHandler(ByVal sender As Object, ByVal e As CreateTagAnnotationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteAnnotationCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteAnnotationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreatePrintAuditlogCompletedEventHandler(ByVal sender As Object, ByVal e As CreatePrintAuditlogCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateDownloadAuditlogCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDownloadAuditlogCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetWorkflowHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetWorkflowHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDocumentAsBase64ImageCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentAsBase64ImageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionTokenCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDocumentTokenCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionPreviewTokenCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionPreviewTokenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub EmailToMyselfCompletedEventHandler(ByVal sender As Object, ByVal e As EmailToMyselfCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateURLCompletedEventHandler(ByVal sender As Object, ByVal e As CreateURLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub EditURLCompletedEventHandler(ByVal sender As Object, ByVal e As EditURLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ExtractDataFromTempFolderCompletedEventHandler(ByVal sender As Object, ByVal e As ExtractDataFromTempFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ExtractDataFromDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As ExtractDataFromDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ExtractDataFromDocumentV2CompletedEventHandler(ByVal sender As Object, ByVal e As ExtractDataFromDocumentV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQrCodeSettingCompletedEventHandler(ByVal sender As Object, ByVal e As GetQrCodeSettingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOutlookPluginSettingCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutlookPluginSettingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMailIDsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMailIDsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckMailIsExistsCompletedEventHandler(ByVal sender As Object, ByVal e As CheckMailIsExistsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckMailIsExistsV2CompletedEventHandler(ByVal sender As Object, ByVal e As CheckMailIsExistsV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckMailDuplicateCompletedEventHandler(ByVal sender As Object, ByVal e As CheckMailDuplicateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRuleNextValueCompletedEventHandler(ByVal sender As Object, ByVal e As GetRuleNextValueCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateCollabrativeSessionLinkCompletedEventHandler(ByVal sender As Object, ByVal e As CreateCollabrativeSessionLinkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteCollabrativeSessionCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCollabrativeSessionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCollabrativeSessionCompletedEventHandler(ByVal sender As Object, ByVal e As GetCollabrativeSessionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SavePdftronAnotationCompletedEventHandler(ByVal sender As Object, ByVal e As SavePdftronAnotationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPdftronAnotationCompletedEventHandler(ByVal sender As Object, ByVal e As GetPdftronAnotationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPdftronAnnotationByDocIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetPdftronAnnotationByDocIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MergeDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As MergeDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MailMergeCompletedEventHandler(ByVal sender As Object, ByVal e As MailMergeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetReportsCompletedEventHandler(ByVal sender As Object, ByVal e As GetReportsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetReportRoleListCompletedEventHandler(ByVal sender As Object, ByVal e As GetReportRoleListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddRoleToReportCompletedEventHandler(ByVal sender As Object, ByVal e As AddRoleToReportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveRoleFromReportCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveRoleFromReportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SetUnlockEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SetUnlockEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub getParentDocClassByIdsCompletedEventHandler(ByVal sender As Object, ByVal e As getParentDocClassByIdsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateDocumentScriptCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateDocumentScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateDocumentXmlCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateDocumentXmlCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateMailCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateDocumentWithPreviewCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateDocumentWithPreviewCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DiscardCompletedEventHandler(ByVal sender As Object, ByVal e As DiscardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DiscardAllCompletedEventHandler(ByVal sender As Object, ByVal e As DiscardAllCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PublishCompletedEventHandler(ByVal sender As Object, ByVal e As PublishCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MarkFinalCompletedEventHandler(ByVal sender As Object, ByVal e As MarkFinalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RevertFinalCompletedEventHandler(ByVal sender As Object, ByVal e As RevertFinalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveDocumentWithPropsCompletedEventHandler(ByVal sender As Object, ByVal e As MoveDocumentWithPropsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveDocumentWithPropsV2CompletedEventHandler(ByVal sender As Object, ByVal e As MoveDocumentWithPropsV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As MoveDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveDocumentWithNameCompletedEventHandler(ByVal sender As Object, ByVal e As MoveDocumentWithNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveDocumentWithNameAndPropsCompletedEventHandler(ByVal sender As Object, ByVal e As MoveDocumentWithNameAndPropsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As CopyDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyDocumentWithNameCompletedEventHandler(ByVal sender As Object, ByVal e As CopyDocumentWithNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyDocumentWithPropsCompletedEventHandler(ByVal sender As Object, ByVal e As CopyDocumentWithPropsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyDocumentWithPropsAndNameCompletedEventHandler(ByVal sender As Object, ByVal e As CopyDocumentWithPropsAndNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyDocumentAsLinkCompletedEventHandler(ByVal sender As Object, ByVal e As CopyDocumentAsLinkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDocumentTemplateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentTemplateListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionImagePreviewUrlByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionImagePreviewUrlByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRenditionCompletedEventHandler(ByVal sender As Object, ByVal e As GetRenditionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionHistoryListCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionHistoryListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionContentByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionContentByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateDocumentScriptCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDocumentScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateDocumentXmlCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDocumentXmlCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateEmailCompletedEventHandler(ByVal sender As Object, ByVal e As CreateEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateEmailDelegateCompletedEventHandler(ByVal sender As Object, ByVal e As CreateEmailDelegateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateEmailV2CompletedEventHandler(ByVal sender As Object, ByVal e As CreateEmailV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateEmailWithConversationIdCompletedEventHandler(ByVal sender As Object, ByVal e As CreateEmailWithConversationIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateDocumentWithOutLinkCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDocumentWithOutLinkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateDocumentWithPreviewCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDocumentWithPreviewCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateTaskAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As CreateTaskAttachmentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateTaskAttachmentWithPreviewCompletedEventHandler(ByVal sender As Object, ByVal e As CreateTaskAttachmentWithPreviewCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateTaskAttachmentScriptCompletedEventHandler(ByVal sender As Object, ByVal e As CreateTaskAttachmentScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StartOCRCompletedEventHandler(ByVal sender As Object, ByVal e As StartOCRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckOutCompletedEventHandler(ByVal sender As Object, ByVal e As CheckOutCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckOutWithOutRDAttachmentCompletedEventHandler(ByVal sender As Object, ByVal e As CheckOutWithOutRDAttachmentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckOutMultiCompletedEventHandler(ByVal sender As Object, ByVal e As CheckOutMultiCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDocumentByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVersionByDocIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionByDocIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetContentByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetContentByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetImagePreviewUrlByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetImagePreviewUrlByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetParentFolderAccessCompletedEventHandler(ByVal sender As Object, ByVal e As GetParentFolderAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ForceOCRCompletedEventHandler(ByVal sender As Object, ByVal e As ForceOCRCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ForceStopJointEditCompletedEventHandler(ByVal sender As Object, ByVal e As ForceStopJointEditCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOngoingWorkflowCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetOngoingWorkflowCountCompletedEventArgs)
    
End Namespace
