Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSServices
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllServicesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllServicesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RegisterServiceCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterServiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StartServiceCompletedEventHandler(ByVal sender As Object, ByVal e As StartServiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StopServiceCompletedEventHandler(ByVal sender As Object, ByVal e As StopServiceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetToBeOCRListCompletedEventHandler(ByVal sender As Object, ByVal e As GetToBeOCRListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetToBeThumbnailListCompletedEventHandler(ByVal sender As Object, ByVal e As GetToBeThumbnailListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetToBeThumbnailListAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetToBeThumbnailListAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFulltextQueueCompletedEventHandler(ByVal sender As Object, ByVal e As GetFulltextQueueCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetContentByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetContentByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRendtionByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetRendtionByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddRenditionCompletedEventHandler(ByVal sender As Object, ByVal e As AddRenditionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddRenditionFileIdentifierCompletedEventHandler(ByVal sender As Object, ByVal e As AddRenditionFileIdentifierCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddVersionCompletedEventHandler(ByVal sender As Object, ByVal e As AddVersionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddVersionFileIdentifierCompletedEventHandler(ByVal sender As Object, ByVal e As AddVersionFileIdentifierCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddThumbnailCompletedEventHandler(ByVal sender As Object, ByVal e As AddThumbnailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddErrMsgCompletedEventHandler(ByVal sender As Object, ByVal e As AddErrMsgCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddThumbErrMsgCompletedEventHandler(ByVal sender As Object, ByVal e As AddThumbErrMsgCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UnlockCompletedEventHandler(ByVal sender As Object, ByVal e As UnlockCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ClearFulltextQueueCompletedEventHandler(ByVal sender As Object, ByVal e As ClearFulltextQueueCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddPreviewCompletedEventHandler(ByVal sender As Object, ByVal e As AddPreviewCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddPreviewStringToByteCompletedEventHandler(ByVal sender As Object, ByVal e As AddPreviewStringToByteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddPreviewFileIdentifierCompletedEventHandler(ByVal sender As Object, ByVal e As AddPreviewFileIdentifierCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateIndexCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateIndexCompletedEventArgs)
    
End Namespace
