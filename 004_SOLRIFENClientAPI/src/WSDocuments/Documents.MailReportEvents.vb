Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event ExtractDataFromDocumentV2Completed As ExtractDataFromDocumentV2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetQrCodeSettingCompleted As GetQrCodeSettingCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOutlookPluginSettingCompleted As GetOutlookPluginSettingCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMailIDsCompleted As GetMailIDsCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckMailIsExistsCompleted As CheckMailIsExistsCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckMailIsExistsV2Completed As CheckMailIsExistsV2CompletedEventHandler
        
        '''<remarks/>
        Public Event CheckMailDuplicateCompleted As CheckMailDuplicateCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRuleNextValueCompleted As GetRuleNextValueCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateCollabrativeSessionLinkCompleted As CreateCollabrativeSessionLinkCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCollabrativeSessionCompleted As DeleteCollabrativeSessionCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCollabrativeSessionCompleted As GetCollabrativeSessionCompletedEventHandler
        
        '''<remarks/>
        Public Event SavePdftronAnotationCompleted As SavePdftronAnotationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPdftronAnotationCompleted As GetPdftronAnotationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPdftronAnnotationByDocIdCompleted As GetPdftronAnnotationByDocIdCompletedEventHandler
        
        '''<remarks/>
        Public Event MergeDocumentCompleted As MergeDocumentCompletedEventHandler
        
        '''<remarks/>
        Public Event MailMergeCompleted As MailMergeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReportsCompleted As GetReportsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReportRoleListCompleted As GetReportRoleListCompletedEventHandler
        
        '''<remarks/>
        Public Event AddRoleToReportCompleted As AddRoleToReportCompletedEventHandler
        
        '''<remarks/>
        Public Event RemoveRoleFromReportCompleted As RemoveRoleFromReportCompletedEventHandler
        
        '''<remarks/>
        Public Event SetUnlockEmailCompleted As SetUnlockEmailCompletedEventHandler
        
        '''<remarks/>
        Public Event getParentDocClassByIdsCompleted As getParentDocClassByIdsCompletedEventHandler
        
    End Class
    
End Namespace
