Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mfu
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UploadChunkCompletedEventHandler(ByVal sender As Object, ByVal e As UploadChunkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CancelUploadCompletedEventHandler(ByVal sender As Object, ByVal e As CancelUploadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CompleteUploadClientCompletedEventHandler(ByVal sender As Object, ByVal e As CompleteUploadClientCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CompleteUploadClientWithPreviewCompletedEventHandler(ByVal sender As Object, ByVal e As CompleteUploadClientWithPreviewCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CompleteUploadCompletedEventHandler(ByVal sender As Object, ByVal e As CompleteUploadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CompleteUploadToNewVersionCompletedEventHandler(ByVal sender As Object, ByVal e As CompleteUploadToNewVersionCompletedEventArgs)
    
End Namespace
