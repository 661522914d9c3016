Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSUserRoles
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllRootsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllRootsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllRolesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllRolesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUsersScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUsersCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUsersAdvCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersAdvCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRolesScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetRolesScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRolesScriptV2CompletedEventHandler(ByVal sender As Object, ByVal e As GetRolesScriptV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRolesCompletedEventHandler(ByVal sender As Object, ByVal e As GetRolesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRoleByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetRoleByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUserByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUserByNameCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserByNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllUsersProfileTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllUsersProfileTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SearchUsersByNameCompletedEventHandler(ByVal sender As Object, ByVal e As SearchUsersByNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SearchUsersByNameWorkflowCompletedEventHandler(ByVal sender As Object, ByVal e As SearchUsersByNameWorkflowCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SearchRolesByNameCompletedEventHandler(ByVal sender As Object, ByVal e As SearchRolesByNameCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateRoleCloudCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRoleCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateRoleCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRoleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateUserCloudCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateUserCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateUserCloudCompletedEventHandler(ByVal sender As Object, ByVal e As CreateUserCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateUsersProfileTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As CreateUsersProfileTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateUserCompletedEventHandler(ByVal sender As Object, ByVal e As CreateUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteRoleCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteRoleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteUserCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteUsersProfileTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteUsersProfileTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateRoleCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRoleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateRoleCloudCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRoleCloudCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateUserCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateUserInformationCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateUserInformationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ChangePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As ChangePasswordCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateUsersProfileTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateUsersProfileTemplateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddMultiRoleToUserCompletedEventHandler(ByVal sender As Object, ByVal e As AddMultiRoleToUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddRoleToUserCompletedEventHandler(ByVal sender As Object, ByVal e As AddRoleToUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddMemberToRoleCompletedEventHandler(ByVal sender As Object, ByVal e As AddMemberToRoleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveRoleFromUserCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveRoleFromUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateDefaultRoleFromUserCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateDefaultRoleFromUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveMemberFromRoleCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveMemberFromRoleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRoleListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRoleListsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddFunctionToUserCompletedEventHandler(ByVal sender As Object, ByVal e As AddFunctionToUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveFunctionFromUserCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveFunctionFromUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFunctionListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFunctionListsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMemberListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMemberListsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPersonalFolderCompletedEventHandler(ByVal sender As Object, ByVal e As GetPersonalFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPersonalFolderByUIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetPersonalFolderByUIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetReadyShareObjectsCompletedEventHandler(ByVal sender As Object, ByVal e As GetReadyShareObjectsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUserEnviornmentSettingWebCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserEnviornmentSettingWebCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUserEnviornmentSettingCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserEnviornmentSettingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPersonalUsedQuotaCompletedEventHandler(ByVal sender As Object, ByVal e As GetPersonalUsedQuotaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrganizationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOrganizationByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrganizationByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOrganizationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As CreateOrganizationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOrganizationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUserShareFolderCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserShareFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUserShareObjectCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserShareObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveRecentAccessCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveRecentAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRecentAccessCompletedEventHandler(ByVal sender As Object, ByVal e As GetRecentAccessCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRecentAccessDocumentPrepareCompletedEventHandler(ByVal sender As Object, ByVal e As GetRecentAccessDocumentPrepareCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRecentAccessDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As GetRecentAccessDocumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRecentAccessFolderCompletedEventHandler(ByVal sender As Object, ByVal e As GetRecentAccessFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRecentAddedCompletedEventHandler(ByVal sender As Object, ByVal e As GetRecentAddedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRecentAccessListCompletedEventHandler(ByVal sender As Object, ByVal e As GetRecentAccessListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRecentAddedListCompletedEventHandler(ByVal sender As Object, ByVal e As GetRecentAddedListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BlockShareCompletedEventHandler(ByVal sender As Object, ByVal e As BlockShareCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub BlockUserCompletedEventHandler(ByVal sender As Object, ByVal e As BlockUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UnblockUserCompletedEventHandler(ByVal sender As Object, ByVal e As UnblockUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetBlockUserListCompletedEventHandler(ByVal sender As Object, ByVal e As GetBlockUserListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveMyDashboardCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMyDashboardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SaveDashboardCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDashboardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOrganizationChartsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrganizationChartsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateOrganizationChartCompletedEventHandler(ByVal sender As Object, ByVal e As CreateOrganizationChartCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateOrganizationChartCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOrganizationChartCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteOrganizationChartCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOrganizationChartCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOrganizationChartByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrganizationChartByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOrganizationChartLevelByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrganizationChartLevelByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddOrganizationChartRelationCompletedEventHandler(ByVal sender As Object, ByVal e As AddOrganizationChartRelationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ReplaceOrganizationChartRelationCompletedEventHandler(ByVal sender As Object, ByVal e As ReplaceOrganizationChartRelationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ReplaceUserRoleCompletedEventHandler(ByVal sender As Object, ByVal e As ReplaceUserRoleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveOrganizationChartRelationCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveOrganizationChartRelationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetUsersOfOrganizationChartRelationCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersOfOrganizationChartRelationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddUsersToOrganizationChartRelationCompletedEventHandler(ByVal sender As Object, ByVal e As AddUsersToOrganizationChartRelationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveUserFromOrganizationChartRelationCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveUserFromOrganizationChartRelationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddOrganizationChartLevelCompletedEventHandler(ByVal sender As Object, ByVal e As AddOrganizationChartLevelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateOrganizationChartLevelCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOrganizationChartLevelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveOrganizationChartLevelCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveOrganizationChartLevelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MoveOrganizationChartRelationCompletedEventHandler(ByVal sender As Object, ByVal e As MoveOrganizationChartRelationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMailCaptureProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetMailCaptureProfileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateMailCaptureProfileCompletedEventHandler(ByVal sender As Object, ByVal e As CreateMailCaptureProfileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateMailCaptureProfileCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMailCaptureProfileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteMailCaptureProfileCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteMailCaptureProfileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMailCaptureProfileMembersCompletedEventHandler(ByVal sender As Object, ByVal e As GetMailCaptureProfileMembersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddMemberToMailCaptureProfileCompletedEventHandler(ByVal sender As Object, ByVal e As AddMemberToMailCaptureProfileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveMemberFromMailCaptureProfileCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveMemberFromMailCaptureProfileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyMailCaptureProfileCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyMailCaptureProfileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMySubscriptionListCompletedEventHandler(ByVal sender As Object, ByVal e As GetMySubscriptionListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MarkSubscriptionListReadCompletedEventHandler(ByVal sender As Object, ByVal e As MarkSubscriptionListReadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyCommentListCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyCommentListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetSupplementOUCompletedEventHandler(ByVal sender As Object, ByVal e As GetSupplementOUCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddSupplementOUCompletedEventHandler(ByVal sender As Object, ByVal e As AddSupplementOUCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveSupplementOUCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveSupplementOUCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddMyFavoriteCompletedEventHandler(ByVal sender As Object, ByVal e As AddMyFavoriteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveMyFavoriteCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveMyFavoriteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyFavoriteListCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyFavoriteListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyFavoriteListScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyFavoriteListScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyDelegatedTasksCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyDelegatedTasksCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RestoreMyTaskCompletedEventHandler(ByVal sender As Object, ByVal e As RestoreMyTaskCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMyDelegationCompletedEventHandler(ByVal sender As Object, ByVal e As GetMyDelegationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllDelegationCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDelegationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddDelegationCompletedEventHandler(ByVal sender As Object, ByVal e As AddDelegationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateDelegationCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateDelegationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteDelegationCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteDelegationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddLicenseTicketCompletedEventHandler(ByVal sender As Object, ByVal e As AddLicenseTicketCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveLicenseTicketCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveLicenseTicketCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllFunctionalLevelsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllFunctionalLevelsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetFunctionalLevelsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFunctionalLevelsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddFunctionalLevelCompletedEventHandler(ByVal sender As Object, ByVal e As AddFunctionalLevelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateFunctionalLevelCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFunctionalLevelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteFunctionalLevelCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFunctionalLevelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetRoleFunctionMemberListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRoleFunctionMemberListsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddMemberToRoleFunctionCompletedEventHandler(ByVal sender As Object, ByVal e As AddMemberToRoleFunctionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub RemoveMemberFromRoleFunctionCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveMemberFromRoleFunctionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateUserSettingCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateUserSettingCompletedEventArgs)
    
End Namespace
