' Declares completion events on the SOAP client class Documents, one per operation name, each
' typed by its own handler delegate so that subscribers receive that operation's result shape.
' Callers attach handlers with AddHandler or WithEvents on a Documents instance, and only that
' instance's notifications reach them. Option Strict Off allows late binding and implicit
' narrowing conversions, while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDocuments
    
    Partial Public Class Documents
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each event's handler signature comes from its delegate type, so changing a delegate
        ''' changes what every subscriber to that event must accept.
        ''' </summary>
        Public Event GetDocumentTemplateListV2Completed As GetDocumentTemplateListV2CompletedEventHandler
        
        Public Event RemoveVersionCompleted As RemoveVersionCompletedEventHandler
        
        Public Event RestoreVersionCompleted As RestoreVersionCompletedEventHandler
        
        Public Event GetAnnotationsOfObjectCompleted As GetAnnotationsOfObjectCompletedEventHandler
        
        Public Event GetAnnotationByIdCompleted As GetAnnotationByIdCompletedEventHandler
        
        Public Event CreateAnnotationCompleted As CreateAnnotationCompletedEventHandler
        
        Public Event UpdateAnnotationCompleted As UpdateAnnotationCompletedEventHandler
        
        Public Event CreateTagAnnotationCompleted As CreateTagAnnotationCompletedEventHandler
        
        ''' <summary>
        ''' RaiseEvent on an event with no attached handlers does nothing, so subscribing to any of
        ''' these notifications is optional.
        ''' </summary>
        Public Event DeleteAnnotationCompleted As DeleteAnnotationCompletedEventHandler
        
        Public Event CreatePrintAuditlogCompleted As CreatePrintAuditlogCompletedEventHandler
        
        Public Event CreateDownloadAuditlogCompleted As CreateDownloadAuditlogCompletedEventHandler
        
        Public Event GetWorkflowHistoryCompleted As GetWorkflowHistoryCompletedEventHandler
        
        Public Event GetDocumentAsBase64ImageCompleted As GetDocumentAsBase64ImageCompletedEventHandler
        
        Public Event GetVersionByIdCompleted As GetVersionByIdCompletedEventHandler
        
        Public Event GetVersionTokenCompleted As GetVersionTokenCompletedEventHandler
        
        ''' <summary>
        ''' When several handlers are attached, RaiseEvent calls them one after another on the
        ''' raising thread before it returns.
        ''' </summary>
        Public Event GetDocumentTokenCompleted As GetDocumentTokenCompletedEventHandler
        
        Public Event GetVersionPreviewTokenCompleted As GetVersionPreviewTokenCompletedEventHandler
        
        Public Event EmailToMyselfCompleted As EmailToMyselfCompletedEventHandler
        
        Public Event CreateURLCompleted As CreateURLCompletedEventHandler
        
        Public Event EditURLCompleted As EditURLCompletedEventHandler
        
        Public Event ExtractDataFromTempFolderCompleted As ExtractDataFromTempFolderCompletedEventHandler
        
        Public Event ExtractDataFromDocumentCompleted As ExtractDataFromDocumentCompletedEventHandler
    End Class
    
End Namespace
