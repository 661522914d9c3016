' Declares the completion events of a partial SOAP client class built on SoapHttpClientProtocol,
' covering index cards, fields, field role access and lookups. Each event has its own handler
' delegate type, and subscribers receive results through them in the event-based asynchronous
' style. Option Strict Off lets late binding and implicit narrowing conversions compile in this
' part of the class.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSIndexCards
    
    Partial Public Class IndexCards
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Attach a handler before the matching operation finishes. Raising an event that has no
        ''' subscribers does nothing, so a handler added later never sees that result.
        ''' </summary>
        Public Event UpdateIndexCardCloudCompleted As UpdateIndexCardCloudCompletedEventHandler
        
        Public Event UpdateIndexCardCompleted As UpdateIndexCardCompletedEventHandler
        
        Public Event UpdateFieldCloudCompleted As UpdateFieldCloudCompletedEventHandler
        
        Public Event UpdateFieldCompleted As UpdateFieldCompletedEventHandler
        
        Public Event GetFieldListsCompleted As GetFieldListsCompletedEventHandler
        
        Public Event CreateFieldCloudCompleted As CreateFieldCloudCompletedEventHandler
        
        Public Event CreateFieldCompleted As CreateFieldCompletedEventHandler
        
        ''' <summary>
        ''' The typed create events are separate from CreateFieldCompleted and
        ''' CreateFieldCloudCompleted, so a handler on one of them is not called when another is
        ''' raised.
        ''' </summary>
        Public Event CreateStringFieldCompleted As CreateStringFieldCompletedEventHandler
        
        Public Event CreateIntegerFieldCompleted As CreateIntegerFieldCompletedEventHandler
        
        Public Event CreateDecimalFieldCompleted As CreateDecimalFieldCompletedEventHandler
        
        Public Event CreateDateFieldCompleted As CreateDateFieldCompletedEventHandler
        
        Public Event CreateBooleanFieldCompleted As CreateBooleanFieldCompletedEventHandler
        
        Public Event DeleteIndexCardCompleted As DeleteIndexCardCompletedEventHandler
        
        Public Event DeleteIndexFieldCompleted As DeleteIndexFieldCompletedEventHandler
        
        Public Event MoveIndexfieldCompleted As MoveIndexfieldCompletedEventHandler
        
        ''' <summary>
        ''' The up and down moves have their own events, apart from MoveIndexfieldCompleted, so code
        ''' that tracks every move must subscribe to all three.
        ''' </summary>
        Public Event MoveIndexFieldUpCompleted As MoveIndexFieldUpCompletedEventHandler
        
        Public Event MoveIndexFieldDownCompleted As MoveIndexFieldDownCompletedEventHandler
        
        Public Event GetIndexFieldAccessCompleted As GetIndexFieldAccessCompletedEventHandler
        
        Public Event AddIndexFieldRoleAccessCompleted As AddIndexFieldRoleAccessCompletedEventHandler
        
        Public Event RemoveIndexFieldRoleAccessCompleted As RemoveIndexFieldRoleAccessCompletedEventHandler
        
        Public Event GetMgrLookupsAdvCompleted As GetMgrLookupsAdvCompletedEventHandler
        
        Public Event GetLookupRoleAccessCompleted As GetLookupRoleAccessCompletedEventHandler
        
    End Class
    
End Namespace
