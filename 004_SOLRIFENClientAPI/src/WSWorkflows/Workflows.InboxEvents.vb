' Declares the public completion events of a SOAP-over-HTTP client for its workflow folder, inbox,
' template, instance-start and task operations: one event per operation, each typed by its own
' handler delegate, so callers subscribe with AddHandler or a WithEvents field.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWorkflows
    
    Partial Public Class Workflows
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' A handler added here runs only when the class raises this event; with no handler
        ''' attached, raising it does nothing.
        ''' </summary>
        Public Event GetManagedWorkflowFoldersCompleted As GetManagedWorkflowFoldersCompletedEventHandler
        
        Public Event GetInboxCompleted As GetInboxCompletedEventHandler
        
        Public Event GetInboxUnreadCountCompleted As GetInboxUnreadCountCompletedEventHandler
        
        Public Event GetInboxUnreadForProcessCountCompleted As GetInboxUnreadForProcessCountCompletedEventHandler
        
        Public Event GetInboxScriptCompleted As GetInboxScriptCompletedEventHandler
        
        Public Event GetInboxScriptCusCompleted As GetInboxScriptCusCompletedEventHandler
        
        Public Event GetInboxForProcessScriptCompleted As GetInboxForProcessScriptCompletedEventHandler
        
        Public Event GetInboxForIncomingCompleted As GetInboxForIncomingCompletedEventHandler
        
        Public Event GetInboxForCirculationCompleted As GetInboxForCirculationCompletedEventHandler
        
        Public Event GetInboxCountCompleted As GetInboxCountCompletedEventHandler
        
        Public Event GetInboxByTaskIdCompleted As GetInboxByTaskIdCompletedEventHandler
        
        Public Event GetTemplateVersionByIdCompleted As GetTemplateVersionByIdCompletedEventHandler
        
        Public Event GetTemplateByIdCompleted As GetTemplateByIdCompletedEventHandler
        
        Public Event GetIndexcardOfWFTemplateCompleted As GetIndexcardOfWFTemplateCompletedEventHandler
        
        Public Event GetTemplateByWFIIdCompleted As GetTemplateByWFIIdCompletedEventHandler
        
        ''' <summary>
        ''' The three instance-start variants have separate events, so a handler for one variant
        ''' does not fire for the others.
        ''' </summary>
        Public Event StartNewInstanceScriptCompleted As StartNewInstanceScriptCompletedEventHandler
        
        Public Event StartNewInstanceWithAttachmentCompleted As StartNewInstanceWithAttachmentCompletedEventHandler
        
        Public Event StartNewInstanceCompleted As StartNewInstanceCompletedEventHandler
        
        Public Event MarkReadWFITRCompleted As MarkReadWFITRCompletedEventHandler
        
        Public Event ReleaseTaskCompleted As ReleaseTaskCompletedEventHandler
        
        ''' <summary>
        ''' PickTask and ReleaseTask also report through separate events, so handlers must be
        ''' attached to each one.
        ''' </summary>
        Public Event PickTaskCompleted As PickTaskCompletedEventHandler
        
        Public Event UpdateWFITRCompleted As UpdateWFITRCompletedEventHandler
        
    End Class
    
End Namespace
