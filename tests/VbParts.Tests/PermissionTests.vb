''' <summary>
''' Permissions, delete, purge and restore; comments, relations and attachments, through
''' RDServer against the stand-in.
''' </summary>
Public Class PermissionTests
    Inherits WithServer

    <Fact>
    Public Sub AccessEntriesDecideTheRightsAnObjectReports()
        Dim srv = LoggedIn()
        ' The levels are expected in the order the server lists them.
        Assert.Equal({"Read only", "Editor"}, srv.GetAllPermissionLevel().Select(Function(p) p.Name))
        Dim beta = srv.GetFolderById(5)
        Dim entry = beta.AddACLV2("1#2", 0, 100)
        Assert.True(entry.ReadAccess)
        Assert.False(entry.WriteAccess)
        Assert.Single(beta.GetAllACL())
        beta.AddACLV2("2#80", 0, 101)
        Assert.Equal(2, beta.GetAllACL().Count)
        ' This AddACLV2 call throws, so it adds nothing; the entries checked below stay at two.
        Assert.Throws(Of Exception)(Function() beta.AddACLV2("1#99", 0, 100))

        ' A second session as another user shows that rights are judged per user.
        Dim alice = LoggedIn("alice", "wonderland")
        Dim access = alice.GetDocumentById(6).ActiveAccess
        Assert.True(access.IsAccess(RDAccess.DocumentSecurity.Read))
        Assert.True(access.IsAccess(RDAccess.DocumentSecurity.Write))
        Assert.False(access.IsAccess(RDAccess.DocumentSecurity.Share))

        Assert.Equal(2, srv.GetAllACL(5).Count)
        beta.RemoveACL(srv.GetAllACL(5).Last())
        ' The document is fetched again after the removal so that ActiveAccess reflects the
        ' folder's entries as they are now.
        Assert.False(alice.GetDocumentById(6).ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Write))
        Dim notes = srv.GetDocumentById(6)
        notes.CopyACL()
        ' Beta now holds one entry, and after the copy the document holds one as well.
        Assert.Equal(1, notes.GetAllACL().Count)

        ' Deleting moves the object to the trash, where it can be restored; all results come back
        ' as text.
        Assert.Equal("", srv.DeleteObject(6))
        Assert.Throws(Of Exception)(Function() srv.GetDocumentById(6))
        Assert.Equal("", srv.RestoreObject(6))
        Assert.Equal("Notes.docx", srv.GetDocumentById(6).Name)
        ' Purging only works on an object in the trash, and a purged object can no longer be
        ' restored.
        Assert.Equal("The object is not in the trash.", srv.PurgeObject(6))
        srv.DeleteObject(6)
        Assert.Equal("", srv.PurgeObject(6))
        Assert.Equal("The object is not in the trash.", srv.RestoreObject(6))
    End Sub

    <Fact>
    Public Sub CommentsRelationsAndAttachmentsStayWithTheirDocument()
        Dim srv = LoggedIn()
        Dim plan = srv.GetDocumentById(3)
        Dim first = plan.AddComment(0, "Looks good")
        ' Zero starts a top-level comment; passing the first comment's id makes the second a reply
        ' to it.
        Dim second = plan.AddComment(first.Id, "Agreed")
        Assert.Equal({"Looks good", "Agreed"}, plan.GetComments().Select(Function(c) c.Comment))
        Assert.Equal({"Agreed"}, plan.GetDeltaComments(first.Id).Select(Function(c) c.Comment))
        ' Deleting the first comment leaves its reply in the list.
        plan.GetComments()(0).Delete()
        Assert.Equal({"Agreed"}, plan.GetComments().Select(Function(c) c.Comment))

        ' Related document ids are joined by commas, and an unknown id makes the call throw.
        Assert.Equal("", plan.AddRelation("4,6"))
        Assert.Throws(Of Exception)(Function() plan.AddRelation("999"))
        Dim attachment = plan.AddNewAttachment("Appendix.txt")
        attachment.FilePath = TempFile(10, ".txt")
        attachment.Update()
        ' GetRelations returns the related documents first and the attachment after them.
        Assert.Equal({"Budget.xlsx", "Notes.docx", "Appendix.txt"}, plan.GetRelations().Select(Function(d) d.Name))
        Assert.Equal({"Appendix.txt"}, plan.GetAttachments().Cast(Of RDDocument).Select(Function(d) d.Name))
    End Sub
End Class
