''' <summary>
''' The client library in use: ClientExample serverUrl user password folder
''' logs in, lists the root folders, uploads a 1.5 MiB file into the folder in one call, lists the
''' folder's documents and downloads the file back.
''' </summary>
Module Program
    Function Main(args As String()) As Integer
        If args.Length < 4 Then
            Console.WriteLine("usage: ClientExample <serverUrl> <user> <password> <folder>")
            Return 2
        End If
        Dim srv As New RDServer(args(0))
        Dim err = srv.Login(args(1), args(2))
        If err <> "" Then
            Console.WriteLine("Log-in failed: " & err)
            Return 1
        End If
        Console.WriteLine("Logged in as " & srv.LoginUser.Name)
        For Each root As RDFolder In srv.RootFolderList
            Console.WriteLine("Root folder: " & root.Name)
        Next

        Dim folder = srv.GetFolderByPath(args(3))
        Dim upload = IO.Path.Combine(IO.Path.GetTempPath(), "example-" & DateTime.Now.ToString("HHmmss") & ".bin")
        Dim bytes(1572863) As Byte
        Call New Random().NextBytes(bytes)
        IO.File.WriteAllBytes(upload, bytes)
        Dim doc = folder.AddNewDocument(IO.Path.GetFileName(upload))
        doc.FilePath = upload
        doc.Update()
        Console.WriteLine("Uploaded " & doc.Name & " (" & doc.FileSize & " bytes) as version " & doc.version)

        For Each d As RDDocument In folder.GetChildDocuments()
            Console.WriteLine("In " & folder.Name & ": " & d.Name)
        Next

        Dim back = upload & ".back"
        doc.SaveFileAs(back)
        Dim same = IO.File.ReadAllBytes(back).SequenceEqual(bytes)
        Console.WriteLine("Downloaded " & back & If(same, ": the same bytes", ": DIFFERENT bytes"))
        srv.Logout()
        Return If(same, 0, 1)
    End Function
End Module
