''' <summary>
''' Downloads files from the update address into a folder, totals the uncompressed size of a zip
''' archive and unpacks a zip into a folder. Installing the server is unpacking its archive into the
''' fixed c:\evvofen folder.
''' </summary>
Module install
    'Fetches filename from the update server (the DownloadUrl setting) into dir; returns "" when it fails.
    Function DownloadFile(ByVal filename As String, ByVal dir As String) As String
        ' The path is joined by plain concatenation, so dir must end with a separator.
        Dim file As String = dir & filename
        Try
            ' Empty user name and password, no progress dialog, a 100000 ms timeout, and overwrite
            ' of an existing file. Any failure, such as a 404, comes back as "".
            My.Computer.Network.DownloadFile(ConfigurationManager.AppSettings("DownloadUrl") & filename, file, "", "", False, 100000, True)
        Catch ex As Exception
            Return ""
        End Try
        Return file
    End Function

    Sub InstallevvofenServer(ByVal archive As String)
        ExtractArchive(archive, "c:\evvofen")
    End Sub

    Function ArchiveSize(ByVal archive As String) As Long
        Using zip As ZipArchive = ZipFile.OpenRead(archive)
            ' Length is each entry's uncompressed size, so the sum is what extraction writes, not
            ' the size of the archive file.
            Return zip.Entries.Sum(Function(entry) entry.Length)
        End Using
    End Function

    Sub ExtractArchive(ByVal archive As String, ByVal dir As String)
        Using zip As ZipArchive = ZipFile.OpenRead(archive)
            For Each entry As ZipArchiveEntry In zip.Entries
                Dim file As String = IO.Path.Combine(dir, entry.FullName)
                ' Creates parent folders for nested entries. Folder entries have an empty Name, so
                ' they only create their folder. Existing files are overwritten.
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
                If entry.Name <> "" Then entry.ExtractToFile(file, True)
            Next
        End Using
    End Sub
End Module
