''' <summary>
''' Users, roles and organisation, through RDServer against the stand-in.
''' </summary>
Public Class UserTests
    Inherits WithServer

    <Fact>
    Public Sub UsersRolesAndFunctionalLevelsAreReadAndCreated()
        Dim srv = LoggedIn()
        ' Users come back in this order: admin, alice, bob.
        Assert.Equal({"admin", "alice", "bob"}, srv.GetAllUsers().Select(Function(u) u.Name))
        Dim alice = srv.GetUserByName("alice")
        ' Id is a string, while GetUserById takes a number.
        Assert.Equal("2", alice.Id)
        Assert.Equal("alice@example.org", srv.GetUserById(2).Email)
        Assert.Equal("Back end", alice.Organization.Name)
        Assert.Equal("alice", alice.PersonalFolder.Name)
        Assert.Equal({"Alpha", "Plan.docx"}, srv.LoginUser.GetMyFavor(0, 10).Select(Function(f) f.Name))
        ' Path joins the folder names from the root with a backslash.
        Assert.Equal("Projects\Alpha", srv.LoginUser.GetMyFavor(0, 10)(1).Path)

        srv.UpdateUserInfo("admin", "changed", "changed", "", "2", "", "")
        ' A fresh client logs in with the new password, which proves the update was stored.
        Assert.Equal("", New RDServer(Server.Url).Login("admin", "changed"))
        ' An update naming the user "wrong" throws.
        Assert.Throws(Of Exception)(Sub() srv.UpdateUserInfo("wrong", "x", "x", "", "", "", ""))

        Assert.Equal({"Editors"}, srv.GetRoleLists(2).Select(Function(r) r.Name))
        ' Only the first flag is True, and it comes back as AuditLogAccess, while FolderAccess
        ' stays False.
        Dim role = srv.CreateRole(1, "Auditors", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False)
        Assert.True(role.AuditLogAccess)
        Assert.False(role.FolderAccess)
        ' Two roles: the seeded Editors and the new Auditors.
        Assert.Equal(2, srv.GetAllRoles().Count)

        Dim level = srv.CreateFunctionalLevel(1, "Clerks", "")
        level.AddMemberToFunctionalLevel("2")
        ' Adding a user id that does not exist throws.
        Assert.Throws(Of Exception)(Sub() level.AddMemberToFunctionalLevel("99"))
        ' The criteria expression picks levels whose objName equals "Clerks".
        Assert.Equal({"Clerks"}, srv.GetFunctionalLevels("<Expression><Criteria><Name>objName</Name><Type>2</Type><Operator>=</Operator><Value>Clerks</Value></Criteria></Expression>").Select(Function(f) f.Name))
        ' Two levels in all, counting the one just created.
        Assert.Equal(2, srv.GetFunctionalLevels().Count)
    End Sub
End Class
