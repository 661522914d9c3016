Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSQuerys
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SetDefaultThumbnailCompletedEventHandler(ByVal sender As Object, ByVal e As SetDefaultThumbnailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetChildObjectPrepareCompletedEventHandler(ByVal sender As Object, ByVal e As GetChildObjectPrepareCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetChildObjectPrepareForDocTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As GetChildObjectPrepareForDocTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetChildObjectCompletedEventHandler(ByVal sender As Object, ByVal e As GetChildObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetChildObjectCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetChildObjectCountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectScriptPrepareCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectScriptPrepareCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectScriptPrepareAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectScriptPrepareAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetIdolTaxonomyCompletedEventHandler(ByVal sender As Object, ByVal e As GetIdolTaxonomyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectScriptAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectScriptAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectCountScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectCountScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectCountScriptAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectCountScriptAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectCountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryObjectCountAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryObjectCountAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveSearchHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSearchHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub IdolAutokeywordBySearchHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As IdolAutokeywordBySearchHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyFolderCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyFolderWebPartCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyFolderWebPartCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyFolderWebPartScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyFolderWebPartScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyFolderPrepareCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyFolderPrepareCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyCheckoutPrepareCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyCheckoutPrepareCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyCheckoutScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyCheckoutScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyCheckoutCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyCheckoutCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyForceCheckinListCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyForceCheckinListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetForceCheckinListCompletedEventHandler(ByVal sender As Object, ByVal e As GetForceCheckinListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyFavorPrepareCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyFavorPrepareCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyFavorCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyFavorCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSecuObjectsByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetSecuObjectsByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSecuObjectsByIdForWPCompletedEventHandler(ByVal sender As Object, ByVal e As GetSecuObjectsByIdForWPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTrashcanObjectScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrashcanObjectScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTrashcanObjectCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrashcanObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTrashcanObjectScriptWithParentCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrashcanObjectScriptWithParentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTrashcanObjectCountScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrashcanObjectCountScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetTrashcanObjectCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrashcanObjectCountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RestoreCompletedEventHandler(ByVal sender As Object, ByVal e As RestoreCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PurgeCompletedEventHandler(ByVal sender As Object, ByVal e As PurgeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSearchKeywordsScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetSearchKeywordsScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSearchKeywordsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSearchKeywordsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateSearchKeywordCompletedEventHandler(ByVal sender As Object, ByVal e As CreateSearchKeywordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateSearchKeywordCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateSearchKeywordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteSearchKeywordCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteSearchKeywordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateQueryCompletedEventHandler(ByVal sender As Object, ByVal e As CreateQueryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyQueryCompletedEventHandler(ByVal sender As Object, ByVal e As CopyQueryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub IdolAutokeywordCompletedEventHandler(ByVal sender As Object, ByVal e As IdolAutokeywordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveQueryHistorysCompletedEventHandler(ByVal sender As Object, ByVal e As SaveQueryHistorysCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveQueryHistoryByQueryParameter2CompletedEventHandler(ByVal sender As Object, ByVal e As SaveQueryHistoryByQueryParameter2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveQueryHistoryByQueryParameterCompletedEventHandler(ByVal sender As Object, ByVal e As SaveQueryHistoryByQueryParameterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQueryHistorysCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryHistorysCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteQueryHistorysCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteQueryHistorysCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetHashTagSuggestionCompletedEventHandler(ByVal sender As Object, ByVal e As GetHashTagSuggestionCompletedEventArgs)
    
End Namespace
