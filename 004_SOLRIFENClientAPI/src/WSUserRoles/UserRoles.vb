' A SOAP client proxy, derived from SoapHttpClientProtocol, for a service that manages users,
' roles, organizations, organization charts, mail capture profiles, delegations, favorites and
' functional levels. The constructor reads the endpoint URL from application settings. It turns on
' default credentials when IsLocalFileSystemWebService reports that URL as local. The shadowed Url
' and UseDefaultCredentials properties share the private useDefaultCredentialsSetExplicitly flag.
' That flag lets an automatic credential choice be undone when the URL moves to a non-local
' endpoint, while a choice the caller made is kept. Each service operation has a
' SendOrPostCallback field and a Completed event with matching names, for the event-based
' asynchronous pattern.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSUserRoles
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="UserRolesSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
Partial Public Class UserRoles
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each field in this run is a System.Threading.SendOrPostCallback, a delegate taking one
    ''' Object state argument. That is the shape SynchronizationContext.Post and
    ''' AsyncOperation.PostOperationCompleted accept to run a completion on the caller's context.
    ''' Each field is named after one service operation plus OperationCompleted. Each has an event
    ''' named after the same operation plus Completed further down, in the same order, e.g. this
    ''' field pairs with GetAllRootsCompleted. As instance fields they start as Nothing and belong
    ''' to one proxy instance, not to all of them.
    ''' </summary>
    Private GetAllRootsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAllRolesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUsersScriptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUsersOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUsersAdvOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRolesScriptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRolesScriptV2OperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRolesOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' From here to GetUserByName the callbacks cover single-item lookups by id or by name. Their
    ''' events sit at the same relative position in the event list.
    ''' </summary>
    Private GetRoleByIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUserByIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUserByNameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAllUsersProfileTemplateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SearchUsersByNameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SearchUsersByNameWorkflowOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SearchRolesByNameOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' The create, update and delete callbacks that follow come in pairs for some operations: a
    ''' Cloud-suffixed name next to a plain one, such as CreateRoleCloud and CreateRole. Each pair
    ''' still has two separate fields and two separate events.
    ''' </summary>
    Private CreateRoleCloudOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateUserCloudOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateUserCloudOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateUsersProfileTemplateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteUsersProfileTemplateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateRoleCloudOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateUserInformationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateUsersProfileTemplateOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callbacks for adding, removing and replacing links between users, roles, members and
    ''' functions start here. ReplaceUserRole further on sits among the organization chart callbacks
    ''' rather than in this group.
    ''' </summary>
    Private AddMultiRoleToUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddRoleToUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddMemberToRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveRoleFromUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateDefaultRoleFromUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveMemberFromRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRoleListsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddFunctionToUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveFunctionFromUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetFunctionListsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMemberListsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetPersonalFolderOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetPersonalFolderByUIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetReadyShareObjectsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUserEnviornmentSettingWebOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUserEnviornmentSettingOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetPersonalUsedQuotaOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Organization callbacks cover get, get-by-id, update, create and delete. Each keeps its own
    ''' field, so one pending operation does not share a completion delegate with another.
    ''' </summary>
    Private GetOrganizationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetOrganizationByIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateOrganizationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateOrganizationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteOrganizationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUserShareFolderOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUserShareObjectOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' The recent access callbacks include a GetRecentAccessDocumentPrepare entry separate from
    ''' GetRecentAccessDocument. Each has its own field and event, and neither reuses the other's.
    ''' </summary>
    Private RemoveRecentAccessOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRecentAccessOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRecentAccessDocumentPrepareOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRecentAccessDocumentOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRecentAccessFolderOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRecentAddedOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRecentAccessListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRecentAddedListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private BlockShareOperationCompleted As System.Threading.SendOrPostCallback
    
    Private BlockUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UnblockUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetBlockUserListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SaveMyDashboardOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SaveDashboardOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Organization chart callbacks run from here through MoveOrganizationChartRelation. They cover
    ''' charts, chart levels, chart relations and the users attached to a relation.
    ''' </summary>
    Private GetOrganizationChartsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateOrganizationChartOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateOrganizationChartOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteOrganizationChartOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetOrganizationChartByIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetOrganizationChartLevelByIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddOrganizationChartRelationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ReplaceOrganizationChartRelationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ReplaceUserRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveOrganizationChartRelationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetUsersOfOrganizationChartRelationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddUsersToOrganizationChartRelationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveUserFromOrganizationChartRelationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddOrganizationChartLevelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateOrganizationChartLevelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveOrganizationChartLevelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private MoveOrganizationChartRelationOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Mail capture profile callbacks cover the profile itself, its member list and the current
    ''' user's own profile through GetMyMailCaptureProfile.
    ''' </summary>
    Private GetMailCaptureProfileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateMailCaptureProfileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateMailCaptureProfileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteMailCaptureProfileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMailCaptureProfileMembersOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddMemberToMailCaptureProfileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveMemberFromMailCaptureProfileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMyMailCaptureProfileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMySubscriptionListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private MarkSubscriptionListReadOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMyCommentListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetSupplementOUOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddSupplementOUOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveSupplementOUOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddMyFavoriteOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveMyFavoriteOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMyFavoriteListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMyFavoriteListScriptOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Delegation callbacks separate the current user's delegated tasks and delegation (the GetMy
    ''' names) from GetAllDelegation. They also include add, update and delete.
    ''' </summary>
    Private GetMyDelegatedTasksOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RestoreMyTaskOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetMyDelegationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetAllDelegationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddDelegationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateDelegationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteDelegationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddLicenseTicketOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RemoveLicenseTicketOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Functional level callbacks include GetAllFunctionalLevels alongside GetFunctionalLevels,
    ''' then add, update and delete. GetRoleFunctionMemberLists closes the run.
    ''' </summary>
    Private GetAllFunctionalLevelsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetFunctionalLevelsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddFunctionalLevelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateFunctionalLevelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DeleteFunctionalLevelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetRoleFunctionMemberListsOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Records whether UseDefaultCredentials reflects a deliberate choice (True) or the
    ''' constructor's automatic choice for a local endpoint (False). The Url setter reads it to
    ''' decide whether default credentials may be switched off when the endpoint changes. The
    ''' shadowed UseDefaultCredentials setter sets it to True. The constructor writes it on both
    ''' branches.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        ' The base constructor runs first, so MyBase.Url and MyBase.UseDefaultCredentials hold the
        ' base class defaults before the settings value is applied.
        MyBase.New
        ' This goes through the shadowed Url setter, not straight to MyBase.Url. At this point
        ' useDefaultCredentialsSetExplicitly still has its Boolean default of False. The setter's
        ' credential check therefore runs against whatever URL the base constructor left.
        Me.Url = Global.SOLRIFEN.ClientAPI.My.MySettings.Default.Nordatra_ClientAPI_WSUserRoles_UserRoles
        ' The branch depends only on the URL just loaded from settings. Changing the settings
        ' value to a local or a remote endpoint changes which credential mode the proxy starts in.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' This assignment goes through the shadowed UseDefaultCredentials setter, which also
            ' sets useDefaultCredentialsSetExplicitly to True. The next line must come after it to
            ' reset the flag. Swapping the two lines would leave the flag True, and a later move
            ' to a remote URL would then keep default credentials on.
            Me.UseDefaultCredentials = true
            ' Marks the True above as automatic rather than caller-chosen. The Url setter may then
            ' switch default credentials off again when the proxy is pointed away from the local
            ' endpoint.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local endpoint the base class's UseDefaultCredentials value is left as is
            ' but treated as settled. Later Url changes never alter it, even if the new URL is
            ' local.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows hides the base Url property only for calls made through a UserRoles reference. Code
    ''' that holds this object as SoapHttpClientProtocol or as a base type sets MyBase.Url directly
    ''' and skips the credential adjustment.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            ' Reading needs no logic of its own, because this class keeps the URL only in the base
            ' property.
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current URL is local, credentials were set
            ' automatically, and the new URL is not local. Trace: after construction with a local
            ' URL, the flag is False and default credentials are on. Setting Url to a remote
            ' address makes all three true, so default credentials go off. If a caller had first
            ' set UseDefaultCredentials = True through this class, the flag would be True and the
            ' setting would be kept. Moving from one local URL to another leaves credentials
            ' unchanged.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes MyBase.UseDefaultCredentials rather than the shadowed property, so
                ' useDefaultCredentialsSetExplicitly stays False. A later round trip, remote to
                ' local and back, therefore still goes through the same check.
                MyBase.UseDefaultCredentials = false
            End If
            ' The base URL is updated only after the check. The check reads the old value from
            ' MyBase.Url, so moving this assignment above the If would compare the new URL with
            ' itself and never switch credentials off.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property so that every assignment made through a UserRoles reference marks
    ''' the credential choice as deliberate. Assignments through a base-typed reference reach the
    ''' base property directly and leave the flag unchanged.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            ' Returns the base value as is. The flag records only who set the value, and plays no
            ' part in reading it.
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' The new value takes effect on the base class first, then the flag is set. Both True
            ' and False count as a deliberate choice here.
            MyBase.UseDefaultCredentials = value
            ' Once True, nothing in this class sets the flag back to False except the
            ' constructor's local-endpoint branch. From here on, Url changes leave
            ' UseDefaultCredentials as the caller set it.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event GetAllRootsCompleted As GetAllRootsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetAllRolesCompleted As GetAllRolesCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUsersScriptCompleted As GetUsersScriptCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUsersCompleted As GetUsersCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUsersAdvCompleted As GetUsersAdvCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRolesScriptCompleted As GetRolesScriptCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRolesScriptV2Completed As GetRolesScriptV2CompletedEventHandler
    
    '''<remarks/>
    Public Event GetRolesCompleted As GetRolesCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRoleByIdCompleted As GetRoleByIdCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUserByIdCompleted As GetUserByIdCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUserByNameCompleted As GetUserByNameCompletedEventHandler
    
    '''<remarks/>
    Public Event GetAllUsersProfileTemplateCompleted As GetAllUsersProfileTemplateCompletedEventHandler
    
    '''<remarks/>
    Public Event SearchUsersByNameCompleted As SearchUsersByNameCompletedEventHandler
    
    '''<remarks/>
    Public Event SearchUsersByNameWorkflowCompleted As SearchUsersByNameWorkflowCompletedEventHandler
    
    '''<remarks/>
    Public Event SearchRolesByNameCompleted As SearchRolesByNameCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateRoleCloudCompleted As CreateRoleCloudCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateRoleCompleted As CreateRoleCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateUserCloudCompleted As UpdateUserCloudCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateUserCloudCompleted As CreateUserCloudCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateUsersProfileTemplateCompleted As CreateUsersProfileTemplateCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateUserCompleted As CreateUserCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteRoleCompleted As DeleteRoleCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteUserCompleted As DeleteUserCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteUsersProfileTemplateCompleted As DeleteUsersProfileTemplateCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateRoleCompleted As UpdateRoleCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateRoleCloudCompleted As UpdateRoleCloudCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateUserCompleted As UpdateUserCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateUserInformationCompleted As UpdateUserInformationCompletedEventHandler
    
    '''<remarks/>
    Public Event ChangePasswordCompleted As ChangePasswordCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateUsersProfileTemplateCompleted As UpdateUsersProfileTemplateCompletedEventHandler
    
    '''<remarks/>
    Public Event AddMultiRoleToUserCompleted As AddMultiRoleToUserCompletedEventHandler
    
    '''<remarks/>
    Public Event AddRoleToUserCompleted As AddRoleToUserCompletedEventHandler
    
    '''<remarks/>
    Public Event AddMemberToRoleCompleted As AddMemberToRoleCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveRoleFromUserCompleted As RemoveRoleFromUserCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateDefaultRoleFromUserCompleted As UpdateDefaultRoleFromUserCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveMemberFromRoleCompleted As RemoveMemberFromRoleCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRoleListsCompleted As GetRoleListsCompletedEventHandler
    
    '''<remarks/>
    Public Event AddFunctionToUserCompleted As AddFunctionToUserCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveFunctionFromUserCompleted As RemoveFunctionFromUserCompletedEventHandler
    
    '''<remarks/>
    Public Event GetFunctionListsCompleted As GetFunctionListsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMemberListsCompleted As GetMemberListsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetPersonalFolderCompleted As GetPersonalFolderCompletedEventHandler
    
    '''<remarks/>
    Public Event GetPersonalFolderByUIdCompleted As GetPersonalFolderByUIdCompletedEventHandler
    
    '''<remarks/>
    Public Event GetReadyShareObjectsCompleted As GetReadyShareObjectsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUserEnviornmentSettingWebCompleted As GetUserEnviornmentSettingWebCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUserEnviornmentSettingCompleted As GetUserEnviornmentSettingCompletedEventHandler
    
    '''<remarks/>
    Public Event GetPersonalUsedQuotaCompleted As GetPersonalUsedQuotaCompletedEventHandler
    
    '''<remarks/>
    Public Event GetOrganizationCompleted As GetOrganizationCompletedEventHandler
    
    '''<remarks/>
    Public Event GetOrganizationByIdCompleted As GetOrganizationByIdCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateOrganizationCompleted As UpdateOrganizationCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateOrganizationCompleted As CreateOrganizationCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteOrganizationCompleted As DeleteOrganizationCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUserShareFolderCompleted As GetUserShareFolderCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUserShareObjectCompleted As GetUserShareObjectCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveRecentAccessCompleted As RemoveRecentAccessCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRecentAccessCompleted As GetRecentAccessCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRecentAccessDocumentPrepareCompleted As GetRecentAccessDocumentPrepareCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRecentAccessDocumentCompleted As GetRecentAccessDocumentCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRecentAccessFolderCompleted As GetRecentAccessFolderCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRecentAddedCompleted As GetRecentAddedCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRecentAccessListCompleted As GetRecentAccessListCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRecentAddedListCompleted As GetRecentAddedListCompletedEventHandler
    
    '''<remarks/>
    Public Event BlockShareCompleted As BlockShareCompletedEventHandler
    
    '''<remarks/>
    Public Event BlockUserCompleted As BlockUserCompletedEventHandler
    
    '''<remarks/>
    Public Event UnblockUserCompleted As UnblockUserCompletedEventHandler
    
    '''<remarks/>
    Public Event GetBlockUserListCompleted As GetBlockUserListCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveMyDashboardCompleted As SaveMyDashboardCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveDashboardCompleted As SaveDashboardCompletedEventHandler
    
    '''<remarks/>
    Public Event GetOrganizationChartsCompleted As GetOrganizationChartsCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateOrganizationChartCompleted As CreateOrganizationChartCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateOrganizationChartCompleted As UpdateOrganizationChartCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteOrganizationChartCompleted As DeleteOrganizationChartCompletedEventHandler
    
    '''<remarks/>
    Public Event GetOrganizationChartByIdCompleted As GetOrganizationChartByIdCompletedEventHandler
    
    '''<remarks/>
    Public Event GetOrganizationChartLevelByIdCompleted As GetOrganizationChartLevelByIdCompletedEventHandler
    
    '''<remarks/>
    Public Event AddOrganizationChartRelationCompleted As AddOrganizationChartRelationCompletedEventHandler
    
    '''<remarks/>
    Public Event ReplaceOrganizationChartRelationCompleted As ReplaceOrganizationChartRelationCompletedEventHandler
    
    '''<remarks/>
    Public Event ReplaceUserRoleCompleted As ReplaceUserRoleCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveOrganizationChartRelationCompleted As RemoveOrganizationChartRelationCompletedEventHandler
    
    '''<remarks/>
    Public Event GetUsersOfOrganizationChartRelationCompleted As GetUsersOfOrganizationChartRelationCompletedEventHandler
    
    '''<remarks/>
    Public Event AddUsersToOrganizationChartRelationCompleted As AddUsersToOrganizationChartRelationCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveUserFromOrganizationChartRelationCompleted As RemoveUserFromOrganizationChartRelationCompletedEventHandler
    
    '''<remarks/>
    Public Event AddOrganizationChartLevelCompleted As AddOrganizationChartLevelCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateOrganizationChartLevelCompleted As UpdateOrganizationChartLevelCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveOrganizationChartLevelCompleted As RemoveOrganizationChartLevelCompletedEventHandler
    
    '''<remarks/>
    Public Event MoveOrganizationChartRelationCompleted As MoveOrganizationChartRelationCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMailCaptureProfileCompleted As GetMailCaptureProfileCompletedEventHandler
    
    '''<remarks/>
    Public Event CreateMailCaptureProfileCompleted As CreateMailCaptureProfileCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateMailCaptureProfileCompleted As UpdateMailCaptureProfileCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteMailCaptureProfileCompleted As DeleteMailCaptureProfileCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMailCaptureProfileMembersCompleted As GetMailCaptureProfileMembersCompletedEventHandler
    
    '''<remarks/>
    Public Event AddMemberToMailCaptureProfileCompleted As AddMemberToMailCaptureProfileCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveMemberFromMailCaptureProfileCompleted As RemoveMemberFromMailCaptureProfileCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMyMailCaptureProfileCompleted As GetMyMailCaptureProfileCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMySubscriptionListCompleted As GetMySubscriptionListCompletedEventHandler
    
    '''<remarks/>
    Public Event MarkSubscriptionListReadCompleted As MarkSubscriptionListReadCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMyCommentListCompleted As GetMyCommentListCompletedEventHandler
    
    '''<remarks/>
    Public Event GetSupplementOUCompleted As GetSupplementOUCompletedEventHandler
    
    '''<remarks/>
    Public Event AddSupplementOUCompleted As AddSupplementOUCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveSupplementOUCompleted As RemoveSupplementOUCompletedEventHandler
    
    '''<remarks/>
    Public Event AddMyFavoriteCompleted As AddMyFavoriteCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveMyFavoriteCompleted As RemoveMyFavoriteCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMyFavoriteListCompleted As GetMyFavoriteListCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMyFavoriteListScriptCompleted As GetMyFavoriteListScriptCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMyDelegatedTasksCompleted As GetMyDelegatedTasksCompletedEventHandler
    
    '''<remarks/>
    Public Event RestoreMyTaskCompleted As RestoreMyTaskCompletedEventHandler
    
    '''<remarks/>
    Public Event GetMyDelegationCompleted As GetMyDelegationCompletedEventHandler
    
    '''<remarks/>
    Public Event GetAllDelegationCompleted As GetAllDelegationCompletedEventHandler
    
    '''<remarks/>
    Public Event AddDelegationCompleted As AddDelegationCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateDelegationCompleted As UpdateDelegationCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteDelegationCompleted As DeleteDelegationCompletedEventHandler
    
    '''<remarks/>
    Public Event AddLicenseTicketCompleted As AddLicenseTicketCompletedEventHandler
    
    '''<remarks/>
    Public Event RemoveLicenseTicketCompleted As RemoveLicenseTicketCompletedEventHandler
    
    '''<remarks/>
    Public Event GetAllFunctionalLevelsCompleted As GetAllFunctionalLevelsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetFunctionalLevelsCompleted As GetFunctionalLevelsCompletedEventHandler
    
    '''<remarks/>
    Public Event AddFunctionalLevelCompleted As AddFunctionalLevelCompletedEventHandler
    
    '''<remarks/>
    Public Event UpdateFunctionalLevelCompleted As UpdateFunctionalLevelCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteFunctionalLevelCompleted As DeleteFunctionalLevelCompletedEventHandler
    
    '''<remarks/>
    Public Event GetRoleFunctionMemberListsCompleted As GetRoleFunctionMemberListsCompletedEventHandler
    
End Class
End Namespace
