''' <summary>
''' Workflows and the inbox, through RDServer against the stand-in.
''' </summary>
Public Class WorkflowTests
    Inherits WithServer

    <Fact>
    Public Sub WorkflowsStartFillTheInboxTakeAttachmentsAndResume()
        Dim srv = LoggedIn()
        ' One task is already in the inbox before any workflow is started.
        Assert.Equal(1L, srv.GetInboxCount())
        Dim seeded = srv.GetInbox(0, 10).Single()
        Assert.Equal("Approve the plan", seeded.Subject)
        ' WitrId is read as given by the server's data.
        Assert.Equal(73L, seeded.WitrId)
        Assert.Equal("Approval", srv.GetWFInstanceById(seeded.WiId).Name)

        Dim wi = srv.StartWorkflow("Approval", New Dictionary(Of String, String) From {{"Amount", "120"}})
        Assert.Equal("Running", wi.StatusMsg)
        ' Start properties are stored as attributes of RDProperties on the instance node.
        Assert.Equal("120", wi.Node.SelectSingleNode("RDProperties/@Amount").Value)
        Assert.Equal(2L, srv.GetInboxCount())
        ' With these arguments the single row returned is the task of the instance just started.
        Dim task = srv.GetInbox(0, 1, "startDate", False).Single()
        ' The instance Id is a string and the task's WiId is a number, hence CStr.
        Assert.Equal(wi.Id, CStr(task.WiId))
        Assert.Equal(task.Subject, srv.GetInboxByTaskId(task.TaskId).Subject)
        ' Starting a workflow name that does not exist throws.
        Assert.Throws(Of Exception)(Function() srv.StartWorkflow("Nothing", Nothing))

        Dim note = task.AddNewAttachment("Note.txt")
        note.FilePath = TempFile(10, ".txt")
        note.Update()
        ' An attachment added to a task is stored as a document whose parent is the workflow
        ' instance.
        Assert.Equal(wi.Id, srv.GetDocumentById(note.Id).ParentId)

        wi.Properties("Decision") = "pending"
        wi.Update()
        ' Re-reading the instance shows that Update stored the changed property.
        Assert.Equal("pending", srv.GetWFInstanceById(wi.Id).Node.SelectSingleNode("RDProperties/@Decision").Value)

        ' Finds the connection entry for this instance and takes its token.
        Dim token = srv.GetDCIPConnect().First(Function(c) c.wiId = CLng(wi.Id)).Token
        Dim signed = srv.UploadFileToTempfolder(TempFile(20, ".pdf"))
        ' Resumes the instance with a result, a comment, property changes and attachments, each
        ' named file mapped to the id of its temp-folder upload.
        Assert.Equal("", srv.ResumeProcess(token, "Approved", "fine", New Dictionary(Of String, String) From {{"Decision", "yes"}}, New Dictionary(Of String, String) From {{"Signed.pdf", signed}}))
        Dim done = srv.GetWFInstanceById(wi.Id)
        Assert.Equal("Approved", done.Result)
        Assert.Equal("yes", done.Node.SelectSingleNode("RDProperties/@Decision").Value)
        ' The resumed instance's task has left the inbox, so the count is back to one.
        Assert.Equal(1L, srv.GetInboxCount())
        ' A token works only once, and a second resume is refused with a message.
        Assert.Equal("Invalid token.", srv.ResumeProcess(token, "Approved", "", Nothing, Nothing))
    End Sub
End Class
