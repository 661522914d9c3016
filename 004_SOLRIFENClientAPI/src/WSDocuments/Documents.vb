' Declares the completion events of a SOAP web-service client for document operations such as
' versions, renditions, creating documents, emails and task attachments, OCR, and check-out. Each
' event has its own handler delegate type, so each operation's completion is handled separately.
' Option Strict Off allows late binding and implicit narrowing conversions in this file.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Because the event has an explicit delegate type, only a method whose signature matches
        ''' that delegate can be attached with AddHandler or Handles.
        ''' </summary>
        Public Event GetVersionImagePreviewUrlByIdCompleted As GetVersionImagePreviewUrlByIdCompletedEventHandler
        
        Public Event GetRenditionCompleted As GetRenditionCompletedEventHandler
        
        Public Event GetVersionHistoryCompleted As GetVersionHistoryCompletedEventHandler
        
        Public Event GetVersionHistoryListCompleted As GetVersionHistoryListCompletedEventHandler
        
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler
        
        Public Event GetVersionContentByIdCompleted As GetVersionContentByIdCompletedEventHandler
        
        ''' <summary>
        ''' Script-based and XML-based document creation each have their own event, so their
        ''' handlers stay distinct.
        ''' </summary>
        Public Event CreateDocumentScriptCompleted As CreateDocumentScriptCompletedEventHandler
        
        Public Event CreateDocumentXmlCompleted As CreateDocumentXmlCompletedEventHandler
        
        ''' <summary>
        ''' Email creation has four variants here (plain, delegate, V2, conversation id), and each
        ''' variant has its own event and delegate.
        ''' </summary>
        Public Event CreateEmailCompleted As CreateEmailCompletedEventHandler
        
        Public Event CreateEmailDelegateCompleted As CreateEmailDelegateCompletedEventHandler
        
        Public Event CreateEmailV2Completed As CreateEmailV2CompletedEventHandler
        
        Public Event CreateEmailWithConversationIdCompleted As CreateEmailWithConversationIdCompletedEventHandler
        
        Public Event CreateDocumentCompleted As CreateDocumentCompletedEventHandler
        
        Public Event CreateDocumentWithOutLinkCompleted As CreateDocumentWithOutLinkCompletedEventHandler
        
        Public Event CreateDocumentWithPreviewCompleted As CreateDocumentWithPreviewCompletedEventHandler
        
        Public Event CreateTaskAttachmentCompleted As CreateTaskAttachmentCompletedEventHandler
        
        Public Event CreateTaskAttachmentWithPreviewCompleted As CreateTaskAttachmentWithPreviewCompletedEventHandler
        
        Public Event CreateTaskAttachmentScriptCompleted As CreateTaskAttachmentScriptCompletedEventHandler
        
        Public Event StartOCRCompleted As StartOCRCompletedEventHandler
        
        Public Event CheckOutCompleted As CheckOutCompletedEventHandler
        
        Public Event CheckOutWithOutRDAttachmentCompleted As CheckOutWithOutRDAttachmentCompletedEventHandler
        
        ''' <summary>
        ''' Multi-document check-out has its own event, separate from single check-out and the
        ''' variant without the attachment.
        ''' </summary>
        Public Event CheckOutMultiCompleted As CheckOutMultiCompletedEventHandler
        
    End Class
    
End Namespace
