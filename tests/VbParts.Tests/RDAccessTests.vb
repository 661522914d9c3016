Imports System.Xml

''' <summary>
''' The rights a document reports from the access code the server sends with it.
''' </summary>
Public Class RDAccessTests

    Private Shared Function DocumentWithCode(code As String) As RDDocument
        Dim xml As New XmlDocument
        ' The code is joined into the attribute without escaping, so these tests pass only digits
        ' or plain letters.
        xml.LoadXml("<RDDocument sId=""5"" objName=""a.docx"" ActiveAccessCode=""" & code & """/>")
        ' No server is started in this class, so the address only fills the constructor.
        Return New RDDocument(New RDServer("http://127.0.0.1:1/"), xml.DocumentElement, Nothing)
    End Function

    <Fact>
    Public Sub EachBitOfTheCodeIsOneRight()
        ' bits 0 (Read), 4 (Export) and 22 (DeleteOwn)
        Dim access = DocumentWithCode(CStr(1 + 16 + 4194304)).ActiveAccess
        Assert.True(access.IsAccess(RDAccess.DocumentSecurity.Read))
        ' View is expected to be granted too, although only Read, Export and DeleteOwn are listed
        ' as set.
        Assert.True(access.IsAccess(RDAccess.DocumentSecurity.View))
        Assert.True(access.IsAccess(RDAccess.DocumentSecurity.Export))
        Assert.True(access.IsAccess(RDAccess.DocumentSecurity.DeleteOwn))
        Assert.False(access.IsAccess(RDAccess.DocumentSecurity.Write))
        Assert.False(access.IsAccess(RDAccess.DocumentSecurity.Check_out))
        Assert.False(access.IsAccess(RDAccess.DocumentSecurity.Delete))
    End Sub

    <Fact>
    Public Sub SettingARightChangesOnlyItsBit()
        Dim access = DocumentWithCode("3").ActiveAccess
        ' 3 sets bits 0 and 1. Clearing Read (bit 0) leaves 2.
        access.IsAccess(RDAccess.DocumentSecurity.Read) = False
        access.IsAccess(RDAccess.DocumentSecurity.Print) = True
        ' 10 - 2 = 8, so Print sets bit 3, and bit 1 is untouched.
        Assert.Equal(10L, access.AccessCode)
    End Sub

    <Fact>
    Public Sub ANonNumericCodeIsRefused()
        ' ThrowsAny also accepts exceptions derived from InvalidCastException.
        Assert.ThrowsAny(Of InvalidCastException)(Function() DocumentWithCode("all").ActiveAccess)
    End Sub
End Class
