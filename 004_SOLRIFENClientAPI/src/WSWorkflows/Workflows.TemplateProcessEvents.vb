Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWorkflows
    
    Partial Public Class Workflows
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetReportListCompleted As GetReportListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFormListCompleted As GetFormListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTemplateListCompleted As GetTemplateListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTemplateGroupCompleted As GetTemplateGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTemplateTreeScriptCompleted As GetTemplateTreeScriptCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTemplateListScriptCompleted As GetTemplateListScriptCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTemplateListWithThumbnailCompleted As GetTemplateListWithThumbnailCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInstanceFolderListCompleted As GetInstanceFolderListCompletedEventHandler
        
        '''<remarks/>
        Public Event TerminateProcessCompleted As TerminateProcessCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelProcessCompleted As CancelProcessCompletedEventHandler
        
        '''<remarks/>
        Public Event StartAdhocRoutingCompleted As StartAdhocRoutingCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateFormXMLV3Completed As UpdateFormXMLV3CompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateFormXMLV2Completed As UpdateFormXMLV2CompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateFormXMLCompleted As UpdateFormXMLCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIndexcardByFolderIdCompleted As GetIndexcardByFolderIdCompletedEventHandler
        
        '''<remarks/>
        Public Event ResumeProcessCompleted As ResumeProcessCompletedEventHandler
        
        '''<remarks/>
        Public Event StartNewInstanceWithDataCompleted As StartNewInstanceWithDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetWorkflowInstanceByIdCompleted As GetWorkflowInstanceByIdCompletedEventHandler
        
        '''<remarks/>
        Public Event GetNextDCIPConnectObjectCompleted As GetNextDCIPConnectObjectCompletedEventHandler
        
        '''<remarks/>
        Public Event ConvertEFormToPDFCompleted As ConvertEFormToPDFCompletedEventHandler
        
        '''<remarks/>
        Public Event ConvertEFormToExcelCompleted As ConvertEFormToExcelCompletedEventHandler
        
        '''<remarks/>
        Public Event AttachDocumentToInstanceCompleted As AttachDocumentToInstanceCompletedEventHandler
        
    End Class
    
End Namespace
