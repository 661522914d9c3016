''' <summary>
''' Folders, through RDServer and RDFolder against the stand-in.
''' </summary>
Public Class FolderTests
    Inherits WithServer

    <Fact>
    Public Sub FoldersAreFoundCreatedMovedCopiedAndDeleted()
        Dim srv = LoggedIn()
        ' Paths run from the root down, separated by backslashes.
        Dim alpha = srv.GetFolderByPath("Projects\Alpha")
        Assert.Equal("Alpha", alpha.Name)
        ' The full path lists every folder from the root down to the folder itself.
        Assert.Equal({"Projects", "Alpha"}, alpha.GetFolderFullPath().Cast(Of RDFolder).Select(Function(f) f.Name))
        Assert.Equal({"Alpha", "Beta", "Board"}, srv.GetFolderById(1).GetChildFolders().Cast(Of RDFolder).Select(Function(f) f.Name))
        ' The arguments ask for a page of one document, although Alpha holds two (its copy below
        ' has two).
        Assert.Equal({"Plan.docx"}, alpha.GetChildDocuments(0, 1).Cast(Of RDDocument).Select(Function(d) d.Name))
        Assert.Equal("Budget.xlsx", alpha.GetChildDocumentByName("Budget.xlsx").Name)

        ' The trailing backslash is accepted. Creating the same path again without it throws, so
        ' the duplicate check ignores the trailing separator.
        Assert.Equal("", srv.CreateFolderByPath("Projects\Alpha\Drafts\"))
        Assert.Equal("A folder of that name already exists.", Assert.Throws(Of Exception)(Function() srv.CreateFolderByPath("Projects\Alpha\Drafts")).Message)
        Dim drafts = alpha.GetChildFolderByName("Drafts")
        drafts.moveFolder(5)
        ' The folder is fetched again by id, so its path reflects the move under folder 5 rather
        ' than a stale object.
        Assert.Equal("Beta", srv.GetFolderById(drafts.Id).GetFolderFullPath().Cast(Of RDFolder)().ElementAt(1).Name)
        alpha.CopyFolder(5)
        ' Copying a folder copies its documents too, so the copy under Beta holds the same two.
        Assert.Equal(2, srv.GetFolderByPath("Projects\Beta\Alpha").GetChildDocuments().Count)

        Assert.Equal("", srv.DeleteFolder(drafts.Id))
        Assert.Throws(Of Exception)(Function() srv.GetFolderById(drafts.Id))
        ' A path whose first folder does not exist throws, just as a deleted id does.
        Assert.Throws(Of Exception)(Function() srv.GetFolderByPath("Nowhere\Alpha"))
    End Sub

    <Fact>
    Public Sub AProtectedFolderOpensOnlyWithItsPassword()
        Dim srv = LoggedIn()
        Dim board = srv.GetFolderByPath("Projects\Board")
        Assert.True(board.IsPasswordProtected)
        Assert.False(board.IsProtectedFolderUnlock())
        ' Listing a locked folder's documents throws until its password has been verified.
        Assert.Throws(Of Exception)(Function() board.GetChildDocuments())

        ' A wrong password comes back as text rather than an exception. The unlock that follows is
        ' seen through the same folder object.
        Assert.Equal("Incorrect password.", board.VerifyFolderPassword("guess"))
        Assert.Equal("", board.VerifyFolderPassword("secret"))
        Assert.True(board.IsProtectedFolderUnlock())
        Assert.Equal(1, board.GetChildDocuments().Count)

        Assert.Equal("", board.SetFolderPassword("secret", "other"))
        ' After the change only "other" is accepted, so "secret" now fails as the old password.
        Assert.Equal("The old password is incorrect.", board.SetFolderPassword("secret", "x"))
    End Sub
End Class
