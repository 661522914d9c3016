Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event UpdateDocumentScriptCompleted As UpdateDocumentScriptCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateDocumentXmlCompleted As UpdateDocumentXmlCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateDocumentCompleted As UpdateDocumentCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateMailCompleted As UpdateMailCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateDocumentWithPreviewCompleted As UpdateDocumentWithPreviewCompletedEventHandler
        
        '''<remarks/>
        Public Event DiscardCompleted As DiscardCompletedEventHandler
        
        '''<remarks/>
        Public Event DiscardAllCompleted As DiscardAllCompletedEventHandler
        
        '''<remarks/>
        Public Event PublishCompleted As PublishCompletedEventHandler
        
        '''<remarks/>
        Public Event MarkFinalCompleted As MarkFinalCompletedEventHandler
        
        '''<remarks/>
        Public Event RevertFinalCompleted As RevertFinalCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCompleted As DeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MoveDocumentWithPropsCompleted As MoveDocumentWithPropsCompletedEventHandler
        
        '''<remarks/>
        Public Event MoveDocumentWithPropsV2Completed As MoveDocumentWithPropsV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MoveDocumentCompleted As MoveDocumentCompletedEventHandler
        
        '''<remarks/>
        Public Event MoveDocumentWithNameCompleted As MoveDocumentWithNameCompletedEventHandler
        
        '''<remarks/>
        Public Event MoveDocumentWithNameAndPropsCompleted As MoveDocumentWithNameAndPropsCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyDocumentCompleted As CopyDocumentCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyDocumentWithNameCompleted As CopyDocumentWithNameCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyDocumentWithPropsCompleted As CopyDocumentWithPropsCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyDocumentWithPropsAndNameCompleted As CopyDocumentWithPropsAndNameCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyDocumentAsLinkCompleted As CopyDocumentAsLinkCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDocumentTemplateListCompleted As GetDocumentTemplateListCompletedEventHandler
        
    End Class
    
End Namespace
