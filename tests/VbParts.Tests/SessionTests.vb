''' <summary>
''' Log-in and the session, through RDServer against the stand-in.
''' </summary>
Public Class SessionTests
    Inherits WithServer

    <Fact>
    Public Sub LogInReadsTheEnvironmentAndLogOutEndsTheSession()
        ' LoggedIn fails the test unless Login returns an empty string, which is how these calls
        ' report success.
        Dim srv = LoggedIn()
        Assert.Equal("admin", srv.LoginUser.Name)
        Assert.Equal("Back end", srv.LoginUser.Organization.Name)
        Assert.Equal("yyyy-MM-dd", srv.DateFormat)
        ' Only one root folder is listed.
        Assert.Equal({"Projects"}, srv.RootFolderList.Cast(Of RDFolder).Select(Function(f) f.Name))
        Assert.True(srv.Logined())

        ' Logout also returns an empty string on success.
        Assert.Equal("", srv.Logout())
        Assert.False(srv.Logined())

        ' a second log-in rebuilds the folder lists instead of adding to them
        Assert.Equal("", srv.Login("admin", "admin"))
        ' Each list still has one entry after the second log-in.
        Assert.Equal(1, srv.WorkflowFolderList.Count)
        Assert.Equal(1, srv.SystemFolderList.Count)
    End Sub

    <Fact>
    Public Sub AWrongPasswordOrDomainIsRefused()
        ' A fresh client has no session until a log-in succeeds.
        Dim srv As New RDServer(Server.Url)
        Assert.Equal("Invalid user name or password.", srv.Login("admin", "wrong"))
        ' The right password with the optional third argument 2 is refused with the same message,
        ' and the refusal leaves the client logged out.
        Assert.Equal("Invalid user name or password.", srv.LoginWithDetail("admin", "admin", 2).Msg)
        Assert.False(srv.Logined())
        Assert.Equal("", srv.LoginWithDetail("admin", "admin").Msg)
        Assert.True(srv.Logined())
    End Sub

    <Fact>
    Public Sub SingleSignOnJwtAndPasscodesOpenSessions()
        Dim sso As New RDServer(Server.Url)
        ' loginSSO takes no credentials and opens a session as alice.
        Assert.Equal("", sso.loginSSO())
        Assert.Equal("alice", sso.LoginUser.Name)

        Dim restored As New RDServer(Server.Url)
        ' A passcode taken from one client opens the same user's session in another client.
        Assert.Equal("", restored.RestoreSession(sso.GetSessionPasscode()))
        Assert.Equal("alice", restored.LoginUser.Name)

        ' Builds a token in three dot-separated parts whose middle part is the unpadded Base64 of
        ' the JSON claims. The outer parts are plain letters.
        Dim payload = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("{""sub"":""bob""}")).TrimEnd("="c)
        Dim jwt As New RDServer(Server.Url)
        ' The same token is refused with the second argument 0 and accepted with 2.
        Assert.Equal("Invalid domain id!", jwt.LoginWithJWT("x." & payload & ".y", 0))
        Assert.Equal("", jwt.LoginWithJWT("x." & payload & ".y", 2))
        Assert.Equal("bob", jwt.LoginUser.Name)
        ' admin is of the local domain, not of the one the token is sent to
        Dim other = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("{""sub"":""admin""}")).TrimEnd("="c)
        Assert.StartsWith("Error", New RDServer(Server.Url).LoginWithJWT("x." & other & ".y", 2))
        ' A token whose payload carries a different claim set is also refused with a message
        ' starting "Error".
        Assert.StartsWith("Error", New RDServer(Server.Url).LoginWithJWT("x.e30.y", 2))
    End Sub
End Class
