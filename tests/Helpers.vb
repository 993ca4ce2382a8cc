'A loopback update server for the tests: serves the files of one folder at the DownloadUrl setting's address.
Friend Class UpdateServer
    Implements IDisposable
    Private ReadOnly listener As New Net.HttpListener()

    Sub New(ByVal folder As String)
        ' HttpListener prefixes must end with "/", which also suits DownloadFile appending the
        ' file name.
        listener.Prefixes.Add(ConfigurationManager.AppSettings("DownloadUrl"))
        listener.Start()
        ' Requests are served one at a time. The request path without its leading slash is looked
        ' up in folder, and a missing file gets a 404.
        Dim serve As New Threading.Thread(
            Sub()
                ' Once Dispose closes the listener, GetContext throws. The empty Catch ends the
                ' loop quietly, and as a background thread it does not keep the process alive.
                Try
                    Do
                        Dim context As Net.HttpListenerContext = listener.GetContext()
                        Dim file As String = IO.Path.Combine(folder, context.Request.Url.AbsolutePath.TrimStart("/"c))
                        If IO.File.Exists(file) Then
                            Dim bytes As Byte() = IO.File.ReadAllBytes(file)
                            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                        Else
                            context.Response.StatusCode = 404
                        End If
                        ' Closing the response sends it to the client.
                        context.Response.Close()
                    Loop
                Catch ex As Exception
                End Try
            End Sub)
        serve.IsBackground = True
        serve.Start()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class

Friend Module Files
    Function NewFolder() As String
        ' A random name under temp gives each call a fresh, empty folder.
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    End Function

    'A new archive holding the named entries, each holding its own name.
    Function MakeArchive(ByVal ParamArray entries() As String) As String
        Dim archive As String = IO.Path.Combine(NewFolder(), "archive.zip")
        Using zip As ZipArchive = ZipFile.Open(archive, ZipArchiveMode.Create)
            For Each entry As String In entries
                ' Each entry holds its own name as text, so "data/b.txt" holds 10 characters.
                ' Tests can then check contents and sizes.
                Using writer As New IO.StreamWriter(zip.CreateEntry(entry).Open())
                    writer.Write(entry)
                End Using
            Next
        End Using
        Return archive
    End Function
End Module
