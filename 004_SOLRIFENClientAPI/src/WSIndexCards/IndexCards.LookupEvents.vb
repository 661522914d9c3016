' Declares, on a partial SOAP HTTP client class derived from SoapHttpClientProtocol, one public
' event per lookup and lookup-role operation, each typed by its own completed-event handler
' delegate. Callers attach handlers with AddHandler or through a WithEvents field, and each event
' keeps only its subscriber list. Option Strict Off lets the rest of the class use late binding
' and implicit narrowing conversions.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSIndexCards
    
    Partial Public Class IndexCards
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each event is backed by a compiler-generated delegate field, and RaiseEvent on it with
        ''' no subscribers does nothing, so handlers must be attached before the matching work
        ''' completes.
        ''' </summary>
        Public Event AddLookupRoleAccessCompleted As AddLookupRoleAccessCompletedEventHandler
        
        Public Event RemoveLookupRoleAccessCompleted As RemoveLookupRoleAccessCompletedEventHandler
        
        Public Event GetLookupItemRoleAccessCompleted As GetLookupItemRoleAccessCompletedEventHandler
        
        Public Event AddLookupItemRoleAccessCompleted As AddLookupItemRoleAccessCompletedEventHandler
        
        Public Event RemoveLookupItemRoleAccessCompleted As RemoveLookupItemRoleAccessCompletedEventHandler
        
        ''' <summary>
        ''' GetAllLookupsAdv and GetAllLookups use different delegate types, so one handler method
        ''' can be added to both only if its signature fits each.
        ''' </summary>
        Public Event GetAllLookupsAdvCompleted As GetAllLookupsAdvCompletedEventHandler
        
        Public Event GetLookupsCompleted As GetLookupsCompletedEventHandler
        
        Public Event GetAllLookupsCompleted As GetAllLookupsCompletedEventHandler
        
        Public Event GetLookupByNameCompleted As GetLookupByNameCompletedEventHandler
        
        Public Event GetLookupByIdCompleted As GetLookupByIdCompletedEventHandler
        
        Public Event CreateLookupCompleted As CreateLookupCompletedEventHandler
        
        Public Event UpdateLookupCompleted As UpdateLookupCompletedEventHandler
        
        Public Event UpdateLookupDetailCompleted As UpdateLookupDetailCompletedEventHandler
        
        Public Event DeleteLookupCompleted As DeleteLookupCompletedEventHandler
        
        Public Event GetLookupItemsForFieldCompleted As GetLookupItemsForFieldCompletedEventHandler
        
        Public Event GetLookupItemsWithFilterCompleted As GetLookupItemsWithFilterCompletedEventHandler
        
        Public Event GetLookupOptionsWithFilterCompleted As GetLookupOptionsWithFilterCompletedEventHandler
        
        Public Event GetLookupItemsCompleted As GetLookupItemsCompletedEventHandler
        
        Public Event GetLookupItemsByNameCompleted As GetLookupItemsByNameCompletedEventHandler
        
        ''' <summary>
        ''' The V2 event is separate from GetLookupItemsByNameCompleted, and a handler on one never
        ''' receives the other's completions.
        ''' </summary>
        Public Event GetLookupItemsByNameV2Completed As GetLookupItemsByNameV2CompletedEventHandler
        
        Public Event CheckLookupModifiedAfterCompleted As CheckLookupModifiedAfterCompletedEventHandler
        
        Public Event AddLookupItemCompleted As AddLookupItemCompletedEventHandler
        
    End Class
    
End Namespace
