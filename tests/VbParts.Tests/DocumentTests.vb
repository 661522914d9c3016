Imports System.Xml

''' <summary>
''' Documents and queries; versions and downloads, through RDServer against the stand-in.
''' </summary>
Public Class DocumentTests
    Inherits WithServer

    ''' <summary>
    ''' Parses the text as a whole XML document and returns its root element. LoadXml throws an
    ''' XmlException on malformed text.
    ''' </summary>
    Private Shared Function Expression(xml As String) As XmlNode
        Dim d As New XmlDocument
        d.LoadXml(xml)
        Return d.DocumentElement
    End Function

    <Fact>
    Public Sub QueriesFilterOnTheirExpressionAndPage()
        Dim srv = LoggedIn()
        Dim q As New RDQuerys(srv)
        ' Criteria are joined by Condition elements: a Type 0 criterion compares with "=", and a
        ' Type 2 criterion uses "like" with a % wildcard. The two matching .docx names are
        ' expected in alphabetical order.
        Dim docx = q.GetQueryObject("1", "0", 0, 0, False, True, "objName", True,
            "<Expression><Criteria><Name>S.type</Name><Type>0</Type><Operator>=</Operator><Value>1</Value></Criteria>" &
            "<Condition>And</Condition><Criteria><Name>D.documentExtension</Name><Type>2</Type><Operator>like</Operator><Value>%.docx</Value></Criteria></Expression>")
        Assert.Equal({"Notes.docx", "Plan.docx"}, docx.Result.Cast(Of RDDocument).Select(Function(d) d.Name))
        Assert.Equal(2L, docx.ResultTotal)

        Dim either = q.GetQueryObject("2", "0", 1, 1, False, False, "objName", False,
            "<Expression><Criteria><Name>S.objName</Name><Type>2</Type><Operator>=</Operator><Value>plan.docx</Value></Criteria>" &
            "<Condition>Or</Condition><Criteria><Name>S.objName</Name><Type>2</Type><Operator>like</Operator><Value>Budget%</Value></Criteria></Expression>")
        ' ResultTotal counts every match, while Result holds only the requested page. Two
        ' documents match "plan.docx" or "Budget%", but only one comes back. The match on
        ' "Plan.docx" shows that this "=" ignores case.
        Assert.Equal(2L, either.ResultTotal)
        Assert.Equal("Budget.xlsx", either.Result.Cast(Of RDDocument).Single().Name)

        ' Child folders are asked for by the parent id as a string, and the test expects them in
        ' name order.
        Assert.Equal({"Alpha", "Beta", "Board"}, q.GetChildFolders("1").Cast(Of RDFolder).Select(Function(f) f.Name))
        Assert.Equal("2", q.GetChildDocuments("2").Cast(Of RDDocument).First().ParentId)
    End Sub

    <Fact>
    Public Sub DocumentsAreListedMovedCopiedAndDeleted()
        Dim srv = LoggedIn()
        Dim plan = srv.GetDocumentById(3)
        Assert.Equal("1.0", plan.version)
        Assert.Equal({"Draft.docx"}, srv.GetMyFolder(0, 10, "objName", True).Select(Function(d) d.Name))
        Assert.Equal(2, srv.GetMyFavorList(0, 10, "", True).Count)
        Assert.Equal({"Plan.docx"}, srv.GetRecentAccessDocument().Select(Function(d) d.Name))
        Assert.Equal({"Alpha"}, srv.GetRecentAccessFolder().Select(Function(f) f.Name))
        Assert.Equal({"Letter.docx", "Report.xlsx"}, srv.GetDocumentTemplateList(2).Cast(Of RDDocument).Select(Function(d) d.Name))
        ' Each call advances the rule's counter, so two calls in a row give consecutive values;
        ' the assertions depend on this order.
        Assert.Equal("URA000001", srv.GetRuleNextValue(1))
        Assert.Equal("URA000002", srv.GetRuleNextValue(1))
        Assert.IsType(Of RDFolder)(srv.GetSecuObjectById(5))

        ' Moving and copying report success as an empty string; a failure comes back as text
        ' rather than as an exception.
        Assert.Equal("", plan.moveDocument("5"))
        Assert.Equal("5", srv.GetDocumentById(3).ParentId)
        Assert.Equal("", plan.CopyDocument("2"))
        Assert.Equal("Plan.docx", srv.GetFolderById(2).GetChildDocumentByName("Plan.docx").Name)
        Assert.Equal("", srv.DeleteDocument(3))
        ' A deleted document cannot be fetched, and the call throws just as it does for an id that
        ' never existed.
        Assert.Throws(Of Exception)(Function() srv.GetDocumentById(3))
        Assert.Throws(Of Exception)(Function() srv.GetDocumentById(999))
    End Sub

    <Fact>
    Public Sub VersionsAreListedDownloadedRestoredAndRemoved()
        Dim srv = LoggedIn()
        Dim plan = srv.GetDocumentById(3)
        ' Setting FilePath and calling Update uploads new content as a new major version, so 1.0
        ' becomes 2.0.
        plan.FilePath = TempFile(100)
        plan.Update()
        Assert.Equal("2.0", plan.version)

        Dim history = plan.GetVersionHistory()
        ' The history is newest first, so history(1) is the original 1.0 entry and history(0) is
        ' 2.0.
        Assert.Equal({"2", "1"}, history.Select(Function(v) v.MajorVersion))
        Dim first = IO.Path.Combine(DataFolder, "first.docx")
        Assert.Equal("", srv.SaveFileAs(history(1), first))
        Assert.Equal("Plan of project Alpha", IO.File.ReadAllText(first))
        Dim latest = IO.Path.Combine(DataFolder, "latest.docx")
        plan.SaveFileAs(latest)
        Assert.Equal(IO.File.ReadAllBytes(plan.FilePath), IO.File.ReadAllBytes(latest))
        ' The stream holds the current version. Asking for up to 1000 bytes yields only the 100
        ' that were uploaded, so the stream ends at the file's length.
        Using s = srv.GetFileStream(plan)
            Assert.Equal(100, New IO.BinaryReader(s).ReadBytes(1000).Length)
        End Using

        ' Restoring does not rewind the history. It adds the old content as a new version on top,
        ' 3.0.
        Assert.Equal("", plan.RestoreVersion(history(1).Id))
        Assert.Equal("3.0", srv.GetDocumentById(3).version)
        Assert.Equal("The current version cannot be removed.", plan.RemoveVersion(plan.GetVersion().Id))
        ' After the restore, the 2.0 entry is no longer current, so it can be removed. That leaves
        ' 1.0 and 3.0, a count of two.
        Assert.Equal("", plan.RemoveVersion(history(0).Id))
        Assert.Equal(2, plan.GetVersionHistory().Count)
    End Sub

    <Fact>
    Public Sub DownloadsReportProgressAndServerErrors()
        Dim srv = LoggedIn()
        Dim path = IO.Path.Combine(DataFolder, "budget.xlsx")
        Dim done As New Threading.ManualResetEvent(False)
        Dim result As String = Nothing
        Dim received As Long
        ' In this form SaveFileAs reports through callbacks: the first gets progress, and the
        ' second gets the final result text. The event lets the test thread wait for that result.
        srv.GetDocumentById(4).SaveFileAs(path, Sub(r, t) received = r, Sub(r)
                                                                              result = r
                                                                              done.Set()
                                                                          End Sub)
        ' The wait is capped at 20 seconds, so a missing callback fails the test instead of
        ' hanging it.
        Assert.True(done.WaitOne(20000))
        Assert.Equal("", result)
        Assert.Equal("[Sheet1]" & vbLf & "A1=Budget of project Alpha" & vbLf & "B1=URA000200", IO.File.ReadAllText(path))

        ' The document object is fetched before the delete, so the download below asks for content
        ' that is gone.
        Dim missing = srv.GetDocumentById(4)
        srv.DeleteDocument(4)
        Dim ex = Assert.Throws(Of Exception)(Sub() missing.SaveFileAs(path))
        Assert.StartsWith("Error getting the file", ex.Message)
        ' The path already held the earlier download, so a failed download also removes any file
        ' already at the target path.
        Assert.False(IO.File.Exists(path))

        ' Unlike a document download, these calls return their error as text instead of throwing.
        Assert.Equal("", srv.GetUpdateTxt(path))
        Assert.Equal("Version 1.0.0", IO.File.ReadAllText(path))
        Assert.Equal("", srv.SaveBannerAs("welcome.txt", path))
        Assert.StartsWith("Error getting the file", srv.SaveBannerAs("none.png", path))
    End Sub
End Class
