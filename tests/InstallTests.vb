''' <summary>
''' Calls the install module directly: a missing download, unpacking nested entries, replacing an
''' earlier server install and totalling entry sizes.
''' </summary>
Public Class InstallTests
    <Fact>
    Sub DownloadFileGivesEmptyForAMissingFile()
        Using New UpdateServer(NewFolder())
            ' An empty served folder makes the download a 404, so the result is "".
            Assert.Equal("", calnetra.install.DownloadFile("setup.inf", NewFolder() & "\"))
        End Using
    End Sub

    <Fact>
    Sub ExtractArchiveKeepsSubFolders()
        Dim dir As String = NewFolder()
        calnetra.install.ExtractArchive(MakeArchive("a.txt", "data/b.txt"), dir)
        Assert.Equal("data/b.txt", IO.File.ReadAllText(IO.Path.Combine(dir, "data", "b.txt")))
    End Sub

    <Fact>
    Sub InstallevvofenServerReplacesAnEarlierInstall()
        IO.Directory.CreateDirectory("c:/evvofen")
        IO.File.WriteAllText("c:/evvofen/EvvofenServer.txt", "earlier")
        calnetra.install.InstallevvofenServer(MakeArchive("EvvofenServer.txt"))
        Assert.Equal("EvvofenServer.txt", IO.File.ReadAllText("c:/evvofen/EvvofenServer.txt"))
    End Sub

    <Fact>
    Sub ArchiveSizeTotalsTheEntries()
        ' "a.txt" holds 5 characters and "data/b.txt" holds 10, giving 15.
        Assert.Equal(15L, calnetra.install.ArchiveSize(MakeArchive("a.txt", "data/b.txt")))
    End Sub
End Class
