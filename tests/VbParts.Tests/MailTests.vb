''' <summary>
''' Mail capture and extraction, through RDServer against the stand-in.
''' </summary>
Public Class MailTests
    Inherits WithServer

    ''' <summary>
    ''' Header lines, then an empty line, then the body, all separated by LF. Both tests write this
    ''' to a file before use.
    ''' </summary>
    Private Shared ReadOnly MailText As String = "Subject: Budget for Alpha" & vbLf & "From: bob@example.org" & vbLf & "To: admin@example.org" & vbLf & "Date: 2026-12-01" & vbLf & vbLf & "Hello"

    <Fact>
    Public Sub FiledMailsAreFoundAndDuplicatesReported()
        Dim srv = LoggedIn()
        Dim path = IO.Path.Combine(DataFolder, "mail.eml")
        IO.File.WriteAllText(path, MailText)
        Dim mail = srv.GetFolderById(2).AddNewDocument("Budget.eml")
        mail.FilePath = path
        mail.MailCode = "M-1"
        mail.ConversationId = "C-1"
        mail.MailSender = "bob@example.org"
        ' The mail fields set before Update are stored with the upload, as the fresh fetch by id
        ' shows.
        mail.Update()
        Assert.Equal("M-1", srv.GetDocumentById(mail.Id).MailCode)

        ' Only mails filed within the last minute are asked for; each row carries "ID" and
        ' "IsUnderPersonal".
        Dim ids = srv.GetMailIDs(Now.AddMinutes(-1))
        Assert.Equal("M-1", ids.Single()("ID"))
        Assert.Equal(False, ids.Single()("IsUnderPersonal"))

        Dim found = srv.CheckMailIsExists("M-1", "C-1", "", "bob@example.org")
        Assert.Equal("M-1", found("MailID"))
        ' RDCollection lists the folders holding the mail; folder 2 is Alpha.
        Assert.Equal("Alpha", CType(found("RDCollection"), RDCollection).Item(0).Name)
        ' An unknown mail gives an empty MailID instead of an exception.
        Assert.Equal("", srv.CheckMailIsExists("M-2", "", "", "")("MailID"))
        ' The batch form returns one dictionary per input, in input order.
        Dim many = srv.CheckMailIsExists(New List(Of Dictionary(Of String, String)) From {
            New Dictionary(Of String, String) From {{"MailID", "M-1"}, {"ConversationID", "C-1"}, {"MailSentDate", ""}, {"MailSender", ""}},
            New Dictionary(Of String, String) From {{"MailID", "M-9"}, {"ConversationID", ""}, {"MailSentDate", ""}, {"MailSender", ""}}})
        Assert.Equal("admin", many(0)("OwnerName"))
        Assert.Equal("M-9", many(1)("MailID"))
        ' For an unknown mail the batch form echoes the MailID back, unlike the single form, and
        ' sets RDCollection to an empty string.
        Assert.Equal("", many(1)("RDCollection"))

        Dim duplicate = srv.CheckMailIsDuplicate("M-1", Now, "bob@example.org", 2)
        ' The expected result codes are "2" when the mail is already in the folder asked about
        ' (2), "1" when it is filed elsewhere (asked with 5), and "0" when it is unknown.
        Assert.Equal("2", duplicate("result"))
        Assert.Equal("2", duplicate("folderId"))
        Assert.Equal("1", srv.CheckMailIsDuplicate("M-1", Now, "", 5)("result"))
        Assert.Equal("0", srv.CheckMailIsDuplicate("M-3", Now, "", 5)("result"))
    End Sub

    <Fact>
    Public Sub SettingsAndExtractedDataFollowThePluginLabels()
        Dim srv = LoggedIn()
        Assert.Equal("Daily capture", srv.GetMyMailCaptureProfile().Name)
        Assert.Equal("55", srv.GetQrCodeSetting()("QRCodeSize"))
        Assert.Equal("Project code", srv.GetOutlookPluginSetting()("ProjectCode"))

        Dim path = IO.Path.Combine(DataFolder, "mail.eml")
        IO.File.WriteAllText(path, MailText)
        ' The upload returns a value that is handed on with the extension. The extracted keys
        ' follow the plugin labels, such as "Project code" for ProjectCode.
        Dim data = srv.ExtractDataFromTempFolder(2, srv.UploadFileToTempfolder(path), ".eml")
        Assert.Equal("P-100", data("Project code"))
        Assert.Equal("Budget for Alpha", data("Subject"))
        Assert.Equal("bob@example.org", data("From"))
        Assert.Equal("Engineering", data("UraDepartment"))
        Assert.Equal("P-200", srv.ExtractDataFromDocument(5, 6)("Project code"))
    End Sub
End Class
