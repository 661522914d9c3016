Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSWeb
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub EncryptUrlStringCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptUrlStringCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DecryptIdCompletedEventHandler(ByVal sender As Object, ByVal e As DecryptIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub EncryptIdCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CancelTempFileCompletedEventHandler(ByVal sender As Object, ByVal e As CancelTempFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTempLinkCompletedEventHandler(ByVal sender As Object, ByVal e As GetTempLinkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetViewerMessageCompletedEventHandler(ByVal sender As Object, ByVal e As GetViewerMessageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetServerVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetServerVersionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetXmlFromSrvCompletedEventHandler(ByVal sender As Object, ByVal e As GetXmlFromSrvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ReloadConfigurationCompletedEventHandler(ByVal sender As Object, ByVal e As ReloadConfigurationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllCustWebPartCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllCustWebPartCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteCustWebPartCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCustWebPartCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllResWebPartCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllResWebPartCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateCustWebPartCompletedEventHandler(ByVal sender As Object, ByVal e As CreateCustWebPartCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCustomSettingCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomSettingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveCustomSettingCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCustomSettingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLanguageListCompletedEventHandler(ByVal sender As Object, ByVal e As GetLanguageListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDashboardForCompletedEventHandler(ByVal sender As Object, ByVal e As GetDashboardForCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetContentBySIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetContentBySIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetContentByvIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetContentByvIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDocuSignLoginUrlCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocuSignLoginUrlCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DocuSignSendCompletedEventHandler(ByVal sender As Object, ByVal e As DocuSignSendCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DocuSignEmbeddedSignCompletedEventHandler(ByVal sender As Object, ByVal e As DocuSignEmbeddedSignCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetProjectCodeByTeamCompletedEventHandler(ByVal sender As Object, ByVal e As GetProjectCodeByTeamCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CompleteUploadFormTempCompletedEventHandler(ByVal sender As Object, ByVal e As CompleteUploadFormTempCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MailToInternalEncryptUrlStringCompletedEventHandler(ByVal sender As Object, ByVal e As MailToInternalEncryptUrlStringCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SendPreviewAlertEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendPreviewAlertEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetColumnPositionCompletedEventHandler(ByVal sender As Object, ByVal e As GetColumnPositionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllTableForColumnPositionCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllTableForColumnPositionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetColumnDefaultPositionCompletedEventHandler(ByVal sender As Object, ByVal e As GetColumnDefaultPositionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateColumnPositionCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateColumnPositionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ResetColumnPositionCompletedEventHandler(ByVal sender As Object, ByVal e As ResetColumnPositionCompletedEventArgs)
    
End Namespace
