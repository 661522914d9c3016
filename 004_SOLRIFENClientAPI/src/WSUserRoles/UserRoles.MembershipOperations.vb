' Calls a remote SOAP service that manages roles, users, user profile templates and role
' membership, offering its operations in a blocking style and an event style. The blocking style
' passes the operation name and an ordered argument array to Invoke, then casts the first reply
' element to an XmlNode or a String. The event style first stores a callback delegate in a field
' of this partial class, then passes the same array to InvokeAsync and returns at once. That
' callback later wraps the library's completion data in an operation-specific args object and
' raises the matching Completed event. Each short Async overload forwards Nothing as userState, so
' handlers then see UserState as Nothing.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSUserRoles
    
    Partial Public Class UserRoles
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub DeleteUsersProfileTemplateAsync(ByVal id As Long)
            ' Forwards Nothing as userState, so a DeleteUsersProfileTemplateCompleted handler
            ' cannot use UserState to tell two pending calls of this kind apart.
            Me.DeleteUsersProfileTemplateAsync(id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteUsersProfileTemplateAsync(ByVal id As Long, ByVal userState As Object)
            ' The callback delegate is built on the first async call and kept in the field, so
            ' later calls reuse the same instance. If the field stayed Nothing, InvokeAsync would
            ' get no callback and the Completed event would never be raised.
            If (Me.DeleteUsersProfileTemplateOperationCompleted Is Nothing) Then
                Me.DeleteUsersProfileTemplateOperationCompleted = AddressOf Me.OnDeleteUsersProfileTemplateOperationCompleted
            End If
            ' The name string must match a method of this class that carries
            ' SoapDocumentMethodAttribute, because the library reads the message layout from that
            ' method. The one-element array must line up with that method's parameters. userState
            ' is also the key that CancelAsync uses to find this pending call.
            Me.InvokeAsync("DeleteUsersProfileTemplate", New Object() {id}, Me.DeleteUsersProfileTemplateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the call started by DeleteUsersProfileTemplateAsync ends, whether it
        ''' succeeded, failed or was cancelled. arg carries the library's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnDeleteUsersProfileTemplateOperationCompleted(ByVal arg As Object)
            ' DeleteUsersProfileTemplateCompletedEvent is the hidden backing field that VB creates
            ' for the event, and it is Nothing while no handler is attached. The completion,
            ' including any Error, is then dropped without notice.
            If (Not (Me.DeleteUsersProfileTemplateCompletedEvent) Is Nothing) Then
                ' The cast throws InvalidCastException for any other object type, so this handler
                ' is only fit to be the callback passed to InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed to the typed args unchanged.
                ' InvokeAsync runs this callback through the synchronization context captured at
                ' call time, so in a UI application the handler runs on the thread that started
                ' the call.
                RaiseEvent DeleteUsersProfileTemplateCompleted(Me, New DeleteUsersProfileTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateRole", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRole(ByVal gId As Long, ByVal oid As Long, ByVal newRoleName As String, ByVal newRoleDesc As String, ByVal auditLogAccess As Boolean, ByVal folderAccess As Boolean, ByVal indexCardAccess As Boolean, ByVal userRoleAccess As Boolean, ByVal trashCanAccess As Boolean, ByVal trashAdminAccess As Boolean, ByVal purgeTrashFileAccess As Boolean, ByVal rootFolderAccess As Boolean, ByVal permLevelAccess As Boolean, ByVal workflowWebAccess As Boolean, ByVal systemWebAccess As Boolean, ByVal adminAccess As Boolean, ByVal authAccess As Boolean, ByVal ddAccess As Boolean) As System.Xml.XmlNode
            ' Invoke blocks until the reply arrives and maps the array to parameters by position.
            ' Index 0 fills gId, index 5 fills folderAccess and index 17 fills ddAccess. All 18
            ' values must keep the signature's order: a swap of two Booleans still compiles but
            ' sends each value under the other's element. A SOAP fault surfaces as a SoapException
            ' from this call.
            Dim results() As Object = Me.Invoke("UpdateRole", New Object() {gId, oid, newRoleName, newRoleDesc, auditLogAccess, folderAccess, indexCardAccess, userRoleAccess, trashCanAccess, trashAdminAccess, purgeTrashFileAccess, rootFolderAccess, permLevelAccess, workflowWebAccess, systemWebAccess, adminAccess, authAccess, ddAccess})
            ' results(0) holds the operation's return value. If it is Nothing, the cast returns
            ' Nothing instead of throwing, so callers should test the node before reading it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateRoleAsync(ByVal gId As Long, ByVal oid As Long, ByVal newRoleName As String, ByVal newRoleDesc As String, ByVal auditLogAccess As Boolean, ByVal folderAccess As Boolean, ByVal indexCardAccess As Boolean, ByVal userRoleAccess As Boolean, ByVal trashCanAccess As Boolean, ByVal trashAdminAccess As Boolean, ByVal purgeTrashFileAccess As Boolean, ByVal rootFolderAccess As Boolean, ByVal permLevelAccess As Boolean, ByVal workflowWebAccess As Boolean, ByVal systemWebAccess As Boolean, ByVal adminAccess As Boolean, ByVal authAccess As Boolean, ByVal ddAccess As Boolean)
            ' Passes Nothing in the nineteenth position, which is the userState slot of the longer
            ' overload. The 18 role values are forwarded in the same order.
            Me.UpdateRoleAsync(gId, oid, newRoleName, newRoleDesc, auditLogAccess, folderAccess, indexCardAccess, userRoleAccess, trashCanAccess, trashAdminAccess, purgeTrashFileAccess, rootFolderAccess, permLevelAccess, workflowWebAccess, systemWebAccess, adminAccess, authAccess, ddAccess, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateRoleAsync(ByVal gId As Long, ByVal oid As Long, ByVal newRoleName As String, ByVal newRoleDesc As String, ByVal auditLogAccess As Boolean, ByVal folderAccess As Boolean, ByVal indexCardAccess As Boolean, ByVal userRoleAccess As Boolean, ByVal trashCanAccess As Boolean, ByVal trashAdminAccess As Boolean, ByVal purgeTrashFileAccess As Boolean, ByVal rootFolderAccess As Boolean, ByVal permLevelAccess As Boolean, ByVal workflowWebAccess As Boolean, ByVal systemWebAccess As Boolean, ByVal adminAccess As Boolean, ByVal authAccess As Boolean, ByVal ddAccess As Boolean, ByVal userState As Object)
            ' The delegate is stored per operation, so every UpdateRoleAsync call on this instance
            ' shares one callback. Completions of other operations never reach
            ' OnUpdateRoleOperationCompleted.
            If (Me.UpdateRoleOperationCompleted Is Nothing) Then
                Me.UpdateRoleOperationCompleted = AddressOf Me.OnUpdateRoleOperationCompleted
            End If
            ' This array must match the one built in UpdateRole element for element, because
            ' InvokeAsync takes the message layout from the synchronous UpdateRole method's
            ' metadata.
            Me.InvokeAsync("UpdateRole", New Object() {gId, oid, newRoleName, newRoleDesc, auditLogAccess, folderAccess, indexCardAccess, userRoleAccess, trashCanAccess, trashAdminAccess, purgeTrashFileAccess, rootFolderAccess, permLevelAccess, workflowWebAccess, systemWebAccess, adminAccess, authAccess, ddAccess}, Me.UpdateRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRoleOperationCompleted(ByVal arg As Object)
            ' With no subscriber to UpdateRoleCompleted the result is discarded. A caller that
            ' relies only on the event must attach its handler before calling UpdateRoleAsync.
            If (Not (Me.UpdateRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the whole Results array, not only element 0, so that
                ' class decides which element it exposes.
                RaiseEvent UpdateRoleCompleted(Me, New UpdateRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateRoleCloud", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRoleCloud(ByVal gId As Long, ByVal roleName As String, ByVal roleDescription As String) As System.Xml.XmlNode
            ' Because the attribute sets Literal use and the Wrapped style, the three values
            ' travel as child elements named after their parameters, inside one element named
            ' after the operation in the attribute's namespace. Renaming gId, roleName or
            ' roleDescription therefore changes the request the server receives.
            Dim results() As Object = Me.Invoke("UpdateRoleCloud", New Object() {gId, roleName, roleDescription})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateRoleCloudAsync(ByVal gId As Long, ByVal roleName As String, ByVal roleDescription As String)
            ' The three values pass through unchanged; only the userState slot is filled, with
            ' Nothing.
            Me.UpdateRoleCloudAsync(gId, roleName, roleDescription, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateRoleCloudAsync(ByVal gId As Long, ByVal roleName As String, ByVal roleDescription As String, ByVal userState As Object)
            If (Me.UpdateRoleCloudOperationCompleted Is Nothing) Then
                Me.UpdateRoleCloudOperationCompleted = AddressOf Me.OnUpdateRoleCloudOperationCompleted
            End If
            ' This operation has its own callback field, separate from UpdateRole's, so a finished
            ' UpdateRoleCloud call raises only UpdateRoleCloudCompleted.
            Me.InvokeAsync("UpdateRoleCloud", New Object() {gId, roleName, roleDescription}, Me.UpdateRoleCloudOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRoleCloudOperationCompleted(ByVal arg As Object)
            ' RaiseEvent already does nothing when there are no subscribers. This earlier test
            ' also skips the cast and the allocation of the event args object.
            If (Not (Me.UpdateRoleCloudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateRoleCloudCompleted(Me, New UpdateRoleCloudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUser(ByVal uId As Long, ByVal userTemplateId As Long, ByVal oId As Long, ByVal newUserName As String, ByVal newUserDesc As String, ByVal password As String, ByVal email As String, ByVal isPwdNeverExpire As Boolean, ByVal isLocked As Boolean, ByVal isDisabled As Boolean, ByVal apeosPassword As String, ByVal quotaSchemaId As String, ByVal secretary As Long) As System.Xml.XmlNode
            ' Thirteen values in signature order, from uId at index 0 to secretary at index 12.
            ' The flags isPwdNeverExpire, isLocked and isDisabled sit at indexes 7, 8 and 9, and
            ' their position here, not their names, decides which element each value fills.
            Dim results() As Object = Me.Invoke("UpdateUser", New Object() {uId, userTemplateId, oId, newUserName, newUserDesc, password, email, isPwdNeverExpire, isLocked, isDisabled, apeosPassword, quotaSchemaId, secretary})
            ' The reply element comes back as an XmlNode that this class never inspects;
            ' interpreting it is left to the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateUserAsync(ByVal uId As Long, ByVal userTemplateId As Long, ByVal oId As Long, ByVal newUserName As String, ByVal newUserDesc As String, ByVal password As String, ByVal email As String, ByVal isPwdNeverExpire As Boolean, ByVal isLocked As Boolean, ByVal isDisabled As Boolean, ByVal apeosPassword As String, ByVal quotaSchemaId As String, ByVal secretary As Long)
            ' Delegates to the fourteen-argument overload with userState Nothing, so the callback
            ' setup happens in only one place.
            Me.UpdateUserAsync(uId, userTemplateId, oId, newUserName, newUserDesc, password, email, isPwdNeverExpire, isLocked, isDisabled, apeosPassword, quotaSchemaId, secretary, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateUserAsync(ByVal uId As Long, ByVal userTemplateId As Long, ByVal oId As Long, ByVal newUserName As String, ByVal newUserDesc As String, ByVal password As String, ByVal email As String, ByVal isPwdNeverExpire As Boolean, ByVal isLocked As Boolean, ByVal isDisabled As Boolean, ByVal apeosPassword As String, ByVal quotaSchemaId As String, ByVal secretary As Long, ByVal userState As Object)
            If (Me.UpdateUserOperationCompleted Is Nothing) Then
                Me.UpdateUserOperationCompleted = AddressOf Me.OnUpdateUserOperationCompleted
            End If
            ' CancelAsync finds a pending call by its userState. To cancel one UpdateUser call
            ' among several, a caller should use this overload with a distinct userState for each
            ' call.
            Me.InvokeAsync("UpdateUser", New Object() {uId, userTemplateId, oId, newUserName, newUserDesc, password, email, isPwdNeverExpire, isLocked, isDisabled, apeosPassword, quotaSchemaId, secretary}, Me.UpdateUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateUserOperationCompleted(ByVal arg As Object)
            ' When the remote call fails, handlers of UpdateUserCompleted get the failure in Error
            ' instead of an exception thrown here, so they must check it before using the result.
            If (Not (Me.UpdateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateUserCompleted(Me, New UpdateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateUserInformation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUserInformation(ByVal originalPassword As String, ByVal password As String, ByVal cpassword As String, ByVal apeosPassword As String, ByVal acting As String, ByVal actingFrom As String, ByVal actingTo As String, ByVal signImage As String) As System.Xml.XmlNode
            ' This operation takes no user or role number. The eight strings are sent in signature
            ' order, exactly as given, so any formatting of actingFrom, actingTo or signImage into
            ' text is the caller's job.
            Dim results() As Object = Me.Invoke("UpdateUserInformation", New Object() {originalPassword, password, cpassword, apeosPassword, acting, actingFrom, actingTo, signImage})
            ' A reply without a value yields Nothing here, which the cast passes through
            ' unchanged.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateUserInformationAsync(ByVal originalPassword As String, ByVal password As String, ByVal cpassword As String, ByVal apeosPassword As String, ByVal acting As String, ByVal actingFrom As String, ByVal actingTo As String, ByVal signImage As String)
            ' Short form of the call. The callback field is filled in the longer overload, so both
            ' entry points share one delegate.
            Me.UpdateUserInformationAsync(originalPassword, password, cpassword, apeosPassword, acting, actingFrom, actingTo, signImage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateUserInformationAsync(ByVal originalPassword As String, ByVal password As String, ByVal cpassword As String, ByVal apeosPassword As String, ByVal acting As String, ByVal actingFrom As String, ByVal actingTo As String, ByVal signImage As String, ByVal userState As Object)
            If (Me.UpdateUserInformationOperationCompleted Is Nothing) Then
                Me.UpdateUserInformationOperationCompleted = AddressOf Me.OnUpdateUserInformationOperationCompleted
            End If
            ' The array order matches UpdateUserInformation: originalPassword at index 0 and
            ' signImage at index 7.
            Me.InvokeAsync("UpdateUserInformation", New Object() {originalPassword, password, cpassword, apeosPassword, acting, actingFrom, actingTo, signImage}, Me.UpdateUserInformationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateUserInformationOperationCompleted(ByVal arg As Object)
            ' Skips all work when UpdateUserInformationCompleted has no handler, so errors from
            ' this call are only seen by attached handlers.
            If (Not (Me.UpdateUserInformationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateUserInformationCompleted(Me, New UpdateUserInformationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/ChangePassword", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePassword(ByVal oldPassword As String, ByVal newPassword As String) As String
            ' Same positional mapping as the other operations: oldPassword at index 0 and
            ' newPassword at index 1. Swapping them compiles, because both are String.
            Dim results() As Object = Me.Invoke("ChangePassword", New Object() {oldPassword, newPassword})
            ' This operation's reply is text, so results(0) is cast to String instead of XmlNode.
            ' The meaning of the text is set by the server.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ChangePasswordAsync(ByVal oldPassword As String, ByVal newPassword As String)
            ' Forwards with userState Nothing, so handlers see Nothing as UserState for calls made
            ' this way.
            Me.ChangePasswordAsync(oldPassword, newPassword, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChangePasswordAsync(ByVal oldPassword As String, ByVal newPassword As String, ByVal userState As Object)
            If (Me.ChangePasswordOperationCompleted Is Nothing) Then
                Me.ChangePasswordOperationCompleted = AddressOf Me.OnChangePasswordOperationCompleted
            End If
            ' InvokeAsync uses "ChangePassword" to find the synchronous method's metadata, so the
            ' string must keep that method's exact name.
            Me.InvokeAsync("ChangePassword", New Object() {oldPassword, newPassword}, Me.ChangePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangePasswordOperationCompleted(ByVal arg As Object)
            ' Same guard as the other completion handlers: nothing is built or raised without a
            ' subscriber.
            If (Not (Me.ChangePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChangePasswordCompleted(Me, New ChangePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateUsersProfileTemplate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUsersProfileTemplate(ByVal uId As Long, ByVal ouId As Long, ByVal name As String, ByVal roleList As String, ByVal functionList As String, ByVal pwdNeverExpire As Boolean, ByVal quotaSchemald As String, ByVal favouriteFolderList As String, ByVal DashboardList As String) As System.Xml.XmlNode
            ' Nine values. roleList, functionList, favouriteFolderList and DashboardList are
            ' single strings sent as given, so any list format is agreed with the server, not
            ' built here. quotaSchemald and DashboardList travel under exactly these spellings,
            ' because Literal Wrapped messages take element names from parameter names.
            Dim results() As Object = Me.Invoke("UpdateUsersProfileTemplate", New Object() {uId, ouId, name, roleList, functionList, pwdNeverExpire, quotaSchemald, favouriteFolderList, DashboardList})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateUsersProfileTemplateAsync(ByVal uId As Long, ByVal ouId As Long, ByVal name As String, ByVal roleList As String, ByVal functionList As String, ByVal pwdNeverExpire As Boolean, ByVal quotaSchemald As String, ByVal favouriteFolderList As String, ByVal DashboardList As String)
            ' Forwards the nine values in order and adds Nothing for userState.
            Me.UpdateUsersProfileTemplateAsync(uId, ouId, name, roleList, functionList, pwdNeverExpire, quotaSchemald, favouriteFolderList, DashboardList, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateUsersProfileTemplateAsync(ByVal uId As Long, ByVal ouId As Long, ByVal name As String, ByVal roleList As String, ByVal functionList As String, ByVal pwdNeverExpire As Boolean, ByVal quotaSchemald As String, ByVal favouriteFolderList As String, ByVal DashboardList As String, ByVal userState As Object)
            If (Me.UpdateUsersProfileTemplateOperationCompleted Is Nothing) Then
                Me.UpdateUsersProfileTemplateOperationCompleted = AddressOf Me.OnUpdateUsersProfileTemplateOperationCompleted
            End If
            ' The array must keep the nine values in the same order as UpdateUsersProfileTemplate,
            ' since the layout comes from that method.
            Me.InvokeAsync("UpdateUsersProfileTemplate", New Object() {uId, ouId, name, roleList, functionList, pwdNeverExpire, quotaSchemald, favouriteFolderList, DashboardList}, Me.UpdateUsersProfileTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateUsersProfileTemplateOperationCompleted(ByVal arg As Object)
            ' The backing field for UpdateUsersProfileTemplateCompleted is read here; without a
            ' handler the completion is dropped.
            If (Not (Me.UpdateUsersProfileTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateUsersProfileTemplateCompleted(Me, New UpdateUsersProfileTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddMultiRoleToUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddMultiRoleToUser(ByVal uId As Long, ByVal roleSUIDList As String) As String
            ' roleSUIDList carries several roles in one string, where AddRoleToUser sends one. The
            ' string is passed through untouched, so the rules for splitting it belong to the
            ' server.
            Dim results() As Object = Me.Invoke("AddMultiRoleToUser", New Object() {uId, roleSUIDList})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddMultiRoleToUserAsync(ByVal uId As Long, ByVal roleSUIDList As String)
            ' userState Nothing is forwarded; the library's completion args then carry Nothing as
            ' UserState.
            Me.AddMultiRoleToUserAsync(uId, roleSUIDList, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddMultiRoleToUserAsync(ByVal uId As Long, ByVal roleSUIDList As String, ByVal userState As Object)
            If (Me.AddMultiRoleToUserOperationCompleted Is Nothing) Then
                Me.AddMultiRoleToUserOperationCompleted = AddressOf Me.OnAddMultiRoleToUserOperationCompleted
            End If
            ' One callback field per operation keeps AddMultiRoleToUser completions apart from
            ' those of AddRoleToUser.
            Me.InvokeAsync("AddMultiRoleToUser", New Object() {uId, roleSUIDList}, Me.AddMultiRoleToUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddMultiRoleToUserOperationCompleted(ByVal arg As Object)
            ' The cast and raise happen only when AddMultiRoleToUserCompleted has a subscriber.
            If (Not (Me.AddMultiRoleToUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddMultiRoleToUserCompleted(Me, New AddMultiRoleToUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddRoleToUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddRoleToUser(ByVal uId As Long, ByVal rId As String) As System.Xml.XmlNode
            ' rId is a String here but a Long in RemoveRoleFromUser and UpdateDefaultRoleFromUser.
            ' The declared type decides how the value is written into the request, so a value
            ' valid for one call may need conversion for the other.
            Dim results() As Object = Me.Invoke("AddRoleToUser", New Object() {uId, rId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddRoleToUserAsync(ByVal uId As Long, ByVal rId As String)
            ' The String rId passes through as given, with userState Nothing.
            Me.AddRoleToUserAsync(uId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddRoleToUserAsync(ByVal uId As Long, ByVal rId As String, ByVal userState As Object)
            If (Me.AddRoleToUserOperationCompleted Is Nothing) Then
                Me.AddRoleToUserOperationCompleted = AddressOf Me.OnAddRoleToUserOperationCompleted
            End If
            ' Two values, uId at index 0 and rId at index 1, matching the synchronous
            ' AddRoleToUser signature.
            Me.InvokeAsync("AddRoleToUser", New Object() {uId, rId}, Me.AddRoleToUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddRoleToUserOperationCompleted(ByVal arg As Object)
            ' The result node is reachable only through the typed args raised here; with no
            ' subscriber it is lost.
            If (Not (Me.AddRoleToUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddRoleToUserCompleted(Me, New AddRoleToUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddMemberToRole", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddMemberToRole(ByVal rId As Long, ByVal suIds As String) As String
            ' The role number comes first here, the reverse of AddRoleToUser. Option Strict Off
            ' lets a call with rId and suIds swapped compile, leaving the String-to-Long
            ' conversion to fail or misbehave at run time.
            Dim results() As Object = Me.Invoke("AddMemberToRole", New Object() {rId, suIds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddMemberToRoleAsync(ByVal rId As Long, ByVal suIds As String)
            ' Forwards rId and suIds unchanged, with userState Nothing.
            Me.AddMemberToRoleAsync(rId, suIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddMemberToRoleAsync(ByVal rId As Long, ByVal suIds As String, ByVal userState As Object)
            If (Me.AddMemberToRoleOperationCompleted Is Nothing) Then
                Me.AddMemberToRoleOperationCompleted = AddressOf Me.OnAddMemberToRoleOperationCompleted
            End If
            ' The order rId then suIds must match AddMemberToRole's signature, because InvokeAsync
            ' maps values by position.
            Me.InvokeAsync("AddMemberToRole", New Object() {rId, suIds}, Me.AddMemberToRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddMemberToRoleOperationCompleted(ByVal arg As Object)
            ' Guarded like the other handlers, so AddMemberToRoleCompleted receives results only
            ' while it has a subscriber.
            If (Not (Me.AddMemberToRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddMemberToRoleCompleted(Me, New AddMemberToRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveRoleFromUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveRoleFromUser(ByVal uId As Long, ByVal rId As Long) As String
            ' Both arguments are Long, so a call with uId and rId swapped compiles under any
            ' Option Strict setting and sends each number under the other's element name.
            Dim results() As Object = Me.Invoke("RemoveRoleFromUser", New Object() {uId, rId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveRoleFromUserAsync(ByVal uId As Long, ByVal rId As Long)
            ' Forwards the two Long values with userState Nothing.
            Me.RemoveRoleFromUserAsync(uId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveRoleFromUserAsync(ByVal uId As Long, ByVal rId As Long, ByVal userState As Object)
            If (Me.RemoveRoleFromUserOperationCompleted Is Nothing) Then
                Me.RemoveRoleFromUserOperationCompleted = AddressOf Me.OnRemoveRoleFromUserOperationCompleted
            End If
            ' Same two-value array as RemoveRoleFromUser, with index 0 for uId and index 1 for
            ' rId.
            Me.InvokeAsync("RemoveRoleFromUser", New Object() {uId, rId}, Me.RemoveRoleFromUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveRoleFromUserOperationCompleted(ByVal arg As Object)
            ' The test skips the cast and the args allocation when RemoveRoleFromUserCompleted has
            ' no handler.
            If (Not (Me.RemoveRoleFromUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveRoleFromUserCompleted(Me, New RemoveRoleFromUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateDefaultRoleFromUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateDefaultRoleFromUser(ByVal uId As Long, ByVal rId As Long) As String
            ' Same two-Long shape as RemoveRoleFromUser but a different operation name and SOAP
            ' action, so only this string selects which server operation runs. Copying the line
            ' without changing the name would call the other operation.
            Dim results() As Object = Me.Invoke("UpdateDefaultRoleFromUser", New Object() {uId, rId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateDefaultRoleFromUserAsync(ByVal uId As Long, ByVal rId As Long)
            ' Forwards uId and rId unchanged, with userState Nothing.
            Me.UpdateDefaultRoleFromUserAsync(uId, rId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateDefaultRoleFromUserAsync(ByVal uId As Long, ByVal rId As Long, ByVal userState As Object)
            If (Me.UpdateDefaultRoleFromUserOperationCompleted Is Nothing) Then
                Me.UpdateDefaultRoleFromUserOperationCompleted = AddressOf Me.OnUpdateDefaultRoleFromUserOperationCompleted
            End If
            ' InvokeAsync finds the message layout through the name "UpdateDefaultRoleFromUser",
            ' so it must match the synchronous method exactly.
            Me.InvokeAsync("UpdateDefaultRoleFromUser", New Object() {uId, rId}, Me.UpdateDefaultRoleFromUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateDefaultRoleFromUserOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the completion of this call, including its Error, is
            ' discarded.
            If (Not (Me.UpdateDefaultRoleFromUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateDefaultRoleFromUserCompleted(Me, New UpdateDefaultRoleFromUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveMemberFromRole", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveMemberFromRole(ByVal rId As Long, ByVal suId As String) As String
            ' Takes one suId where AddMemberToRole takes suIds; both are sent as text exactly as
            ' given.
            Dim results() As Object = Me.Invoke("RemoveMemberFromRole", New Object() {rId, suId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RemoveMemberFromRoleAsync(ByVal rId As Long, ByVal suId As String)
            ' The single-member form forwards with userState Nothing.
            Me.RemoveMemberFromRoleAsync(rId, suId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RemoveMemberFromRoleAsync(ByVal rId As Long, ByVal suId As String, ByVal userState As Object)
            If (Me.RemoveMemberFromRoleOperationCompleted Is Nothing) Then
                Me.RemoveMemberFromRoleOperationCompleted = AddressOf Me.OnRemoveMemberFromRoleOperationCompleted
            End If
            ' rId at index 0 and suId at index 1, in the order of RemoveMemberFromRole's
            ' parameters.
            Me.InvokeAsync("RemoveMemberFromRole", New Object() {rId, suId}, Me.RemoveMemberFromRoleOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveMemberFromRoleOperationCompleted(ByVal arg As Object)
            ' The raise is skipped without a RemoveMemberFromRoleCompleted subscriber.
            If (Not (Me.RemoveMemberFromRoleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveMemberFromRoleCompleted(Me, New RemoveMemberFromRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRoleLists", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRoleLists(ByVal uId As Long) As System.Xml.XmlNode
            ' A single-value request: the one-element array fills uId. The reply node is returned
            ' without checks and may be Nothing.
            Dim results() As Object = Me.Invoke("GetRoleLists", New Object() {uId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRoleListsAsync(ByVal uId As Long)
            ' Forwards uId with userState Nothing, so concurrent calls made this way share the
            ' same UserState.
            Me.GetRoleListsAsync(uId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRoleListsAsync(ByVal uId As Long, ByVal userState As Object)
            If (Me.GetRoleListsOperationCompleted Is Nothing) Then
                Me.GetRoleListsOperationCompleted = AddressOf Me.OnGetRoleListsOperationCompleted
            End If
            ' The one-element array must match GetRoleLists' single parameter, since the layout is
            ' read from that method.
            Me.InvokeAsync("GetRoleLists", New Object() {uId}, Me.GetRoleListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRoleListsOperationCompleted(ByVal arg As Object)
            ' GetRoleListsCompleted handlers get the node through the typed args built from the
            ' full Results array.
            If (Not (Me.GetRoleListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRoleListsCompleted(Me, New GetRoleListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddFunctionToUser", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddFunctionToUser(ByVal uId As Long, ByVal rflId As Long) As System.Xml.XmlNode
            ' uId at index 0 and rflId at index 1, both Long, so their order is not checked at
            ' compile time. The reply is cast to XmlNode like the other node-returning operations.
            Dim results() As Object = Me.Invoke("AddFunctionToUser", New Object() {uId, rflId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddFunctionToUserAsync(ByVal uId As Long, ByVal rflId As Long)
            ' Forwards both values with userState Nothing.
            Me.AddFunctionToUserAsync(uId, rflId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddFunctionToUserAsync(ByVal uId As Long, ByVal rflId As Long, ByVal userState As Object)
            ' Same lazy setup: the delegate is stored once and then reused by every later
            ' AddFunctionToUserAsync call on this instance.
            If (Me.AddFunctionToUserOperationCompleted Is Nothing) Then
                Me.AddFunctionToUserOperationCompleted = AddressOf Me.OnAddFunctionToUserOperationCompleted
            End If
            ' Returns immediately; the outcome arrives later through the stored callback, carrying
            ' the userState given here.
            Me.InvokeAsync("AddFunctionToUser", New Object() {uId, rflId}, Me.AddFunctionToUserOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
