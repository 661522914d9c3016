Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSIndexCards
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateIndexCardCloudCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateIndexCardCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateIndexCardCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateIndexCardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFieldCloudCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFieldCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFieldCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFieldListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFieldListsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateFieldCloudCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFieldCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateFieldCompletedEventHandler(ByVal sender As Object, ByVal e As CreateFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateStringFieldCompletedEventHandler(ByVal sender As Object, ByVal e As CreateStringFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateIntegerFieldCompletedEventHandler(ByVal sender As Object, ByVal e As CreateIntegerFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateDecimalFieldCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDecimalFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateDateFieldCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDateFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateBooleanFieldCompletedEventHandler(ByVal sender As Object, ByVal e As CreateBooleanFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteIndexCardCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteIndexCardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteIndexFieldCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteIndexFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveIndexfieldCompletedEventHandler(ByVal sender As Object, ByVal e As MoveIndexfieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveIndexFieldUpCompletedEventHandler(ByVal sender As Object, ByVal e As MoveIndexFieldUpCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveIndexFieldDownCompletedEventHandler(ByVal sender As Object, ByVal e As MoveIndexFieldDownCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetIndexFieldAccessCompletedEventHandler(ByVal sender As Object, ByVal e As GetIndexFieldAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddIndexFieldRoleAccessCompletedEventHandler(ByVal sender As Object, ByVal e As AddIndexFieldRoleAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveIndexFieldRoleAccessCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveIndexFieldRoleAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMgrLookupsAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetMgrLookupsAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupRoleAccessCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupRoleAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllIndexCardsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllIndexCardsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllIndexCardsAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllIndexCardsAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllIndexCardsOfCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllIndexCardsOfCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllIndexCardsForQueryCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllIndexCardsForQueryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetIndexCardsCompletedEventHandler(ByVal sender As Object, ByVal e As GetIndexCardsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetIndexCardByNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetIndexCardByNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetIndexCardByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetIndexCardByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateIndexCardCloudCompletedEventHandler(ByVal sender As Object, ByVal e As CreateIndexCardCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateIndexCardCompletedEventHandler(ByVal sender As Object, ByVal e As CreateIndexCardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllContentBasesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllContentBasesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateLookupItemCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateLookupItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteLookupItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteLookupItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ImportLookupItemCompletedEventHandler(ByVal sender As Object, ByVal e As ImportLookupItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetIndexCardAccessPermissionCompletedEventHandler(ByVal sender As Object, ByVal e As GetIndexCardAccessPermissionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateIndexCardAccessPermissionCompletedEventHandler(ByVal sender As Object, ByVal e As CreateIndexCardAccessPermissionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateIndexCardAccessPermissionCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateIndexCardAccessPermissionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteIndexCardAccessPermissionCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteIndexCardAccessPermissionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ReplaceProjectCodeCompletedEventHandler(ByVal sender As Object, ByVal e As ReplaceProjectCodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddLookupRoleAccessCompletedEventHandler(ByVal sender As Object, ByVal e As AddLookupRoleAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveLookupRoleAccessCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveLookupRoleAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupItemRoleAccessCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupItemRoleAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddLookupItemRoleAccessCompletedEventHandler(ByVal sender As Object, ByVal e As AddLookupItemRoleAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveLookupItemRoleAccessCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveLookupItemRoleAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllLookupsAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllLookupsAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupsCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllLookupsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllLookupsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupByNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupByNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateLookupCompletedEventHandler(ByVal sender As Object, ByVal e As CreateLookupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateLookupCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateLookupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateLookupDetailCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateLookupDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteLookupCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteLookupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupItemsForFieldCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupItemsForFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupItemsWithFilterCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupItemsWithFilterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupOptionsWithFilterCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupOptionsWithFilterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupItemsByNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupItemsByNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetLookupItemsByNameV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetLookupItemsByNameV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CheckLookupModifiedAfterCompletedEventHandler(ByVal sender As Object, ByVal e As CheckLookupModifiedAfterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddLookupItemCompletedEventHandler(ByVal sender As Object, ByVal e As AddLookupItemCompletedEventArgs)
    
End Namespace
