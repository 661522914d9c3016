''' <summary>
''' Sharing; account and quota; audit log; logs, viewer message and preview
''' token, through RDServer against the stand-in.
''' </summary>
Public Class SharingTests
    Inherits WithServer

    <Fact>
    Public Sub FolderSharesAndDocumentLinksAreCreatedChangedAndRemoved()
        Dim srv = LoggedIn()
        Dim beta = srv.GetFolderById(5)
        ' An empty string means the share was created.
        Assert.Equal("", beta.CreateShare("alice@example.org", True, "2026-01-01 00:00:00", "2099-01-01 00:00:00", True, False, False, "Beta", "For you"))
        ' An empty recipient is refused, and the Single below shows that the refusal added no
        ' share.
        Assert.Equal("No recipient.", beta.CreateShare("", False, "", "", True, False, False, "", ""))
        Dim share = beta.GetShareList().Cast(Of RDShareObject).Single()
        Assert.Equal(RDShareObject.EShareType.FolderShare, share.ShareType)
        Assert.True(share.ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Read))
        Assert.False(share.ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Write))
        ' The change is made on the object returned by the list, and Update sends it to the
        ' server. Reading the list again proves it was stored.
        share.ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Write) = True
        share.Update()
        Assert.True(beta.GetShareList().Cast(Of RDShareObject).Single().ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Write))

        ' A second client logs in as the recipient to see the share from the other side.
        Dim alice = LoggedIn("alice", "wonderland")
        Assert.Equal({"Beta"}, alice.LoginUser.GetShareToMe().Select(Function(f) f.Name))
        Assert.Equal(1, alice.LoginUser.GetReadyShareObjectsToMe().Count)
        Assert.Empty(alice.GetFolderById(5).BlockSender(1))
        Assert.Empty(alice.LoginUser.GetShareObjectsToMe())

        Assert.Equal("", share.Delete())
        Assert.Empty(beta.GetShareList())
        ' Deleting a share a second time returns a message, not an exception.
        Assert.Equal("Share not found.", share.Delete())
        ' Update on a deleted share throws a plain Exception that carries the server's message.
        Assert.Equal("Share not found.", Assert.Throws(Of Exception)(Sub() share.Update()).Message)

        ' GetShareLink returns the document's link, whose URL embeds the link Id.
        Dim link = srv.GetDocumentById(3).GetShareLink()
        Assert.Equal(RDShareObject.EShareType.DocumentLink, link.ShareType)
        Assert.Contains("share.aspx?id=" & link.Id, link.URL)
        link.EmailAddress = "bob@example.org"
        link.Password = "pw"
        link.Update()
        ' The password is stored, since a fresh read reports the link as protected.
        Assert.True(srv.GetDocumentById(3).GetShareLink().IsPasswordProtect)
        Assert.Equal("", link.Delete())
        ' After the delete, GetShareLink hands out a link with a new Id.
        Assert.NotEqual(link.Id, srv.GetDocumentById(3).GetShareLink().Id)
    End Sub

    <Fact>
    Public Sub AccountQuotaAuditLogAndServerMessages()
        Dim srv = LoggedIn()
        Dim account = srv.GetAccount()
        Assert.Equal("Back end", account.CompanyName)
        Assert.Equal("Business", account.GetSchema().Name)
        Assert.Equal("Standard", srv.GetQuotaSchemaById(110).Name)

        ' One minute back, so every event made below falls after the start time.
        Dim since = Now.AddMinutes(-1)
        Dim alpha = srv.GetFolderById(2)
        Dim doc = alpha.AddNewDocument("Log.txt")
        doc.FilePath = TempFile(5, ".txt")
        doc.Update()
        ' Two updates give only one UpdateDocument event, because the first update of a new
        ' document is logged as CreateDocument.
        doc.Update()
        doc.moveDocument("5")
        Dim log = srv.GetChangeLogForFolder(alpha, since)
        Assert.Equal(New RDAuditLog.EAuditLogEvent() {RDAuditLog.EAuditLogEvent.CreateDocument, RDAuditLog.EAuditLogEvent.UpdateDocument, RDAuditLog.EAuditLogEvent.MoveDocument}, log.Select(Function(l) l.LogType).ToArray())
        ' nFid holds the destination folder that was passed as "5" to moveDocument.
        Assert.Equal(5L, log.Last().nFid)
        ' A start time in the future gives an empty log.
        Assert.Empty(srv.GetChangeLogForFolder(alpha, Now.AddMinutes(1)))
        ' A client that never logged in gets an Exception with the session-expired message.
        Assert.Equal("Session expired, please log in again.", Assert.Throws(Of Exception)(Function() New RDServer(Server.Url).GetChangeLogForFolder(alpha, since)).Message)

        Assert.Equal("", srv.SubmitLog("desktop", "hello"))
        ' The server records each log as "source: message".
        Assert.Equal({"desktop: hello"}, Server.Store.SubmittedLogs)
        Assert.Equal("", doc.GetViewerMessage())
        Dim version = doc.GetVersion()
        Assert.Equal(32, version.GetPreviewToken().Length)
    End Sub
End Class
