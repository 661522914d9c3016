' Under Mono two test classes showing forms on two threads at once can crash the test host, so the classes run one after another, as in CsParts.Tests.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the document server stand-in in-process on a free port for each test, with a data folder
''' of its own, and logs in RDServer clients against it.
''' </summary>
Public MustInherit Class WithServer
    Implements IDisposable

    Protected ReadOnly Server As DocServer.Server
    Protected ReadOnly DataFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "docserver-" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        Server = New DocServer.Server(DocServer.Server.FreePort(), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed.xml"), DataFolder)
        Server.Start()
    End Sub

    Protected Function LoggedIn(Optional user As String = "admin", Optional password As String = "admin") As RDServer
        Dim srv As New RDServer(Server.Url)
        Assert.Equal("", srv.Login(user, password))
        Return srv
    End Function

    Protected Function TempFile(size As Integer, Optional ext As String = ".docx") As String
        Dim path = IO.Path.Combine(DataFolder, Guid.NewGuid().ToString("N") & ext)
        Dim bytes(size - 1) As Byte
        Call New Random(size).NextBytes(bytes)
        IO.File.WriteAllBytes(path, bytes)
        Return path
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Stop()
        IO.Directory.Delete(DataFolder, True)
    End Sub
End Class
