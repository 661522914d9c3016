Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSFolders
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFoldersCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoldersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFolderByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFolderFullPathCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderFullPathCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFolderByPathCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderByPathCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFolderByFullPathCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderByFullPathCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateFolderCloudWithTypeCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFolderCloudWithTypeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateFolderCloudCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFolderCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateFolderScriptCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFolderScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateFolderWithTypeCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFolderWithTypeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreatePersonalFolderCompletedEventHandler(ByVal sender As Object, ByVal e As CreatePersonalFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateFolderCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateRootFolderCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRootFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFolderCloudCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFolderCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateRootFolderCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRootFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFolderCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFolderV2CompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFolderV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFolderScriptCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFolderScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SetFolderPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As SetFolderPasswordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub VerifyFolderPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyFolderPasswordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub IsProtectedFolderUnlockCompletedEventHandler(ByVal sender As Object, ByVal e As IsProtectedFolderUnlockCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveFolderCompletedEventHandler(ByVal sender As Object, ByVal e As MoveFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyFolderCompletedEventHandler(ByVal sender As Object, ByVal e As CopyFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyFolderTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As CopyFolderTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteFolderCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSysFoldersCompletedEventHandler(ByVal sender As Object, ByVal e As GetSysFoldersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQuotaCompletedEventHandler(ByVal sender As Object, ByVal e As GetQuotaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllWatermarksCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllWatermarksCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddWatermarkCompletedEventHandler(ByVal sender As Object, ByVal e As AddWatermarkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateWatermarkCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateWatermarkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteWatermarkCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteWatermarkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFolderAccessCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFolderAccessCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFolderAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTemplateFoldersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateFoldersCompletedEventArgs)
    
End Namespace
