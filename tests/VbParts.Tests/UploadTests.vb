''' <summary>
''' Uploads, in one call, in chunks and through the temp folder, through RDServer and
''' RDDocument against the stand-in.
''' </summary>
Public Class UploadTests
    Inherits WithServer

    ''' <summary>
    ''' Saves to a unique name inside DataFolder, which WithServer deletes after each test, and
    ''' returns the bytes that were downloaded.
    ''' </summary>
    Private Function Download(srv As RDServer, id As Long) As Byte()
        Dim path = IO.Path.Combine(DataFolder, Guid.NewGuid().ToString("N"))
        srv.GetDocumentById(id).SaveFileAs(path)
        Return IO.File.ReadAllBytes(path)
    End Function

    <Fact>
    Public Sub SmallAndChunkedFilesBecomeDocumentsAndVersions()
        Dim srv = LoggedIn()
        Dim beta = srv.GetFolderById(5)
        ' Per the test name, one upload is small enough for a single call and the other, at 1.5
        ' MB, goes in chunks.
        For Each size In {1000, 1500000}
            Dim doc = beta.AddNewDocument("File" & size & ".docx")
            ' TempFile seeds Random with the size, so each size always gives the same bytes, and
            ' size + 1 gives different content.
            doc.FilePath = TempFile(size)
            doc.Update()
            Assert.False(doc.IsNew)
            ' ParentId is a string, here the id of the folder the document was added to.
            Assert.Equal("5", doc.ParentId)
            Assert.Equal(IO.File.ReadAllBytes(doc.FilePath), Download(srv, doc.Id))

            doc.FilePath = TempFile(size + 1)
            doc.Update()
            ' A second Update on the same document adds version "2.0" instead of a new document.
            Assert.Equal("2.0", srv.GetDocumentById(doc.Id).version)
            Assert.Equal(IO.File.ReadAllBytes(doc.FilePath), Download(srv, doc.Id))
        Next
    End Sub

    <Fact>
    Public Sub UploadsWithProgressComplete()
        Dim srv = LoggedIn()
        For Each size In {2000, 1200000}
            Dim doc = srv.GetFolderById(5).AddNewDocument("Progress" & size & ".docx")
            doc.FilePath = TempFile(size)
            Dim done As New Threading.ManualResetEvent(False)
            Dim result As String = Nothing
            Dim sent As Long
            ' This overload reports progress through the first callback and the outcome through
            ' the second. The outcome may arrive on another thread, so an event signals it.
            doc.Update(Sub(u, t) sent = u, Sub(r)
                                                result = r
                                                done.Set()
                                            End Sub)
            ' WaitOne returns False after 30 seconds, which fails the test instead of hanging it.
            Assert.True(done.WaitOne(30000))
            Assert.Equal("", result)
            Assert.Equal(IO.File.ReadAllBytes(doc.FilePath), Download(srv, doc.Id))
        Next

        ' with no file on disk the document is made without content, and that completes too
        Dim empty = srv.GetFolderById(5).AddNewDocument("Empty.docx")
        ' Nothing is written at this path, so the document has no file to upload.
        empty.FilePath = IO.Path.Combine(DataFolder, "Empty.docx")
        Dim told As String = Nothing
        empty.Update(Nothing, Sub(r) told = r)
        ' Asserted without waiting, so in this case the completion callback has already run by the
        ' time Update returns.
        Assert.Equal("", told)
    End Sub

    <Fact>
    Public Sub TheTempFolderFeedsNewDocumentsVersionsAndPreviews()
        Dim srv = LoggedIn()
        Dim content = TempFile(500000)
        ' Returns the id of the uploaded content, which the calls below take as their source.
        Dim id = srv.UploadFileToTempfolder(content)
        ' Creates "Temp.docx" in folder "5" from the uploaded content, with an empty property set.
        Dim doc = srv.CreateDocumentFromTempFolder("Temp.docx", "", id, "5", "<Props/>", Nothing)
        Assert.Equal("Temp.docx", doc.Name)
        Assert.Equal(IO.File.ReadAllBytes(content), Download(srv, doc.Id))

        Dim again = TempFile(1000)
        ' A second upload to the temp folder becomes version "2.0" of the same document.
        Assert.Equal("2.0", srv.AddVersionFromTempFolder(doc.Id, srv.UploadFileToTempfolder(again)).version)
        Assert.Equal(IO.File.ReadAllBytes(again), Download(srv, doc.Id))

        Dim version = srv.GetDocumentById(doc.Id).GetVersion()
        Dim preview = TempFile(300, ".png")
        ' Stores the preview as page 1 of the current version.
        Assert.Equal("", srv.AddPreview(version.Id, 1, preview))
        Dim back = IO.Path.Combine(DataFolder, "preview.png")
        Assert.Equal("", srv.SavePreviewAs(version, 1, back, Nothing))
        Assert.Equal(IO.File.ReadAllBytes(preview), IO.File.ReadAllBytes(back))
        ' Page 2 was never added, so saving it returns an error message instead of throwing.
        Assert.StartsWith("Error getting the file", srv.SavePreviewAs(version, 2, back, Nothing))
    End Sub

    <Fact>
    Public Sub AFailedChunkCancelsTheUpload()
        Dim srv = LoggedIn()
        Dim doc = srv.GetFolderById(5).AddNewDocument("Huge.docx")
        ' Per the test name, a chunk of this 3.5 MB upload fails on the server.
        doc.FilePath = TempFile(3500000)
        Dim done As New Threading.ManualResetEvent(False)
        Dim result As String = Nothing
        doc.Update(Nothing, Sub(r)
                                result = r
                                done.Set()
                            End Sub)
        Assert.True(done.WaitOne(30000))
        Assert.StartsWith("Error: ", result)
        ' The failed upload leaves nothing pending on the server, and no document is created under
        ' the name.
        Assert.Equal(0, Server.Store.PendingUploads)
        Assert.Null(srv.GetFolderById(5).GetChildDocumentByName("Huge.docx"))
    End Sub
End Class
