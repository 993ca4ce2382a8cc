' Drives calnetra.Form through its four panels the way a user does, by finding buttons and radio
' buttons by name and checking which panel is visible. Each test gets a new form from the
' constructor, which first deletes the temp qsetup folder and c:/evvofen. Install tests start an
' UpdateServer, walk to the install page and pump messages until the form closes itself. Parallel
' runs are turned off because the tests share those folders, the setup log and the listener
' address.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'The jobs of the setup, driven through its form as a user drives it.
Public Class FormTests
    Implements IDisposable
    Private ReadOnly form As calnetra.Form
    Private ReadOnly qsetupdir As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "qsetup")

    Sub New()
        ' Gives the test thread a Windows Forms synchronization context, so work posted to it runs
        ' when Install pumps messages.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        For Each dir As String In {qsetupdir, "c:/evvofen"}
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        Next
        form = New calnetra.Form()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' Searches nested controls too. Index 0 throws if no control has the name.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Sub Click(ByVal name As String)
        Find(Of Button)(name).PerformClick()
    End Sub

    Private Function Shown(ByVal name As String) As Boolean
        Return Find(Of Panel)(name).Visible
    End Function

    ''' <summary>
    ''' Accepting the agreement is what enables P2next.
    ''' </summary>
    Private Sub ToInstallPage()
        form.Show()
        Click("P1next")
        Find(Of RadioButton)("P2accept").Checked = True
        Click("P2next")
    End Sub

    Private Sub Install()
        Click("P3install")
        Assert.True(Shown("Panel4"))
        ' The form disposes itself when the install ends. Messages are pumped for up to 60 s so
        ' that its work can run, and the assert fails if it never closed.
        Dim deadline As Date = Now.AddSeconds(60)
        Do Until form.IsDisposed OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Sub StartEndsEvvofenAndOpensOnTheWelcomePage()
        Dim evvofen As String = IO.Path.Combine(NewFolder(), "Evvofen")
        ' A sleep program named Evvofen, running for 60 s, must be ended within 5 s of the form
        ' being shown.
        IO.File.Copy("/bin/sleep", evvofen)
        Dim running As Process = Process.Start(evvofen, "60")
        form.Show()
        Assert.True(running.WaitForExit(5000))
        Assert.True(Shown("Panel1"))
        Assert.False(Shown("Panel2") OrElse Shown("Panel3") OrElse Shown("Panel4"))
    End Sub

    <Fact>
    Sub AgreementNeedsAcceptAndBackResetsIt()
        form.Show()
        Click("P1next")
        Assert.True(Shown("Panel2"))
        Assert.False(Shown("Panel1"))
        Assert.Contains("LICENCE AGREEMENT", Find(Of RichTextBox)("RichTextBox1").Text)
        Dim nextButton As Button = Find(Of Button)("P2next")
        Assert.False(nextButton.Enabled)
        Find(Of RadioButton)("P2accept").Checked = True
        Assert.True(nextButton.Enabled)
        Find(Of RadioButton)("P2notaccept").Checked = True
        Assert.False(nextButton.Enabled)
        Find(Of RadioButton)("P2accept").Checked = True
        Click("P2back")
        Assert.True(Shown("Panel1"))
        Assert.False(Shown("Panel2"))
        Assert.True(Find(Of RadioButton)("P2notaccept").Checked)
        Assert.False(nextButton.Enabled)
    End Sub

    <Fact>
    Sub InstallPageBackResetsTheChoice()
        ToInstallPage()
        Assert.True(Shown("Panel3"))
        Assert.False(Shown("Panel2"))
        Click("P3back")
        Assert.True(Shown("Panel2"))
        Assert.False(Shown("Panel3"))
        Assert.True(Find(Of RadioButton)("P2notaccept").Checked)
        Assert.False(Find(Of Button)("P2next").Enabled)
    End Sub

    <Fact>
    Sub CancelAsksThenCloses()
        form.Show()
        Dim answer As String = "Cancel"
        ' The confirmation box is modal, so Click blocks. The timer answers it by clicking the
        ' button on the other open form whose text matches answer: first Cancel, which keeps the
        ' form, then OK, which closes it.
        Dim timer As New Timer With {.Interval = 500}
        AddHandler timer.Tick,
            Sub()
                For Each box As System.Windows.Forms.Form In Application.OpenForms
                    If box IsNot form Then
                        For Each button As Button In box.Controls.OfType(Of Button)()
                            If button.Text = answer Then button.PerformClick() : Exit Sub
                        Next
                    End If
                Next
            End Sub
        timer.Start()
        Click("P1cancel")
        Assert.False(form.IsDisposed)
        Assert.True(Shown("Panel1"))
        answer = "OK"
        Click("P1cancel")
        timer.Stop()
        Assert.True(form.IsDisposed)
    End Sub

    'Installs from the served folder with the Evvofen server's archive beside the program, then takes the archive away.
    Private Sub InstallBesideTheServerArchive(ByVal served As String)
        ' The server archive goes in Resources beside the executable. Finally removes it even when
        ' the install fails, so it does not reach other tests.
        Dim resources As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "Resources")
        IO.Directory.CreateDirectory(resources)
        IO.File.Copy(MakeArchive("EvvofenServer.txt"), IO.Path.Combine(resources, "Evvofen.zip"), True)
        Try
            Using New UpdateServer(served)
                ToInstallPage()
                Install()
            End Using
        Finally
            IO.File.Delete(IO.Path.Combine(resources, "Evvofen.zip"))
        End Try
    End Sub

    <Fact>
    Sub InstallUnpacksServerAndClientAndStartsTheClientSetup()
        Dim served As String = NewFolder()
        ' The served folder holds an empty setup.inf and evvofen.zip containing setup.exe.
        IO.File.WriteAllText(IO.Path.Combine(served, "setup.inf"), "")
        Using zip As ZipArchive = ZipFile.Open(IO.Path.Combine(served, "evvofen.zip"), ZipArchiveMode.Create)
            zip.CreateEntryFromFile("setup.exe", "setup.exe")
        End Using
        Dim log As String = IO.Path.Combine(IO.Path.GetTempPath(), "evvofen-setup.log")
        ' Deleting the log first means a log found later was written during this test.
        IO.File.Delete(log)
        InstallBesideTheServerArchive(served)
        Assert.True(IO.File.Exists("c:/evvofen/EvvofenServer.txt"))
        Assert.True(IO.File.Exists(IO.Path.Combine(qsetupdir, "evvofen", "setup.exe")))
        ' The downloaded archive and setup.inf must be gone after the client is unpacked.
        Assert.False(IO.File.Exists(IO.Path.Combine(qsetupdir, "evvofen.zip")))
        Assert.False(IO.File.Exists(IO.Path.Combine(qsetupdir, "setup.inf")))
        ' The setup runs as its own process, so its log is polled for up to 20 s.
        Dim deadline As Date = Now.AddSeconds(20)
        Do Until IO.File.Exists(log) OrElse Now > deadline
            Threading.Thread.Sleep(100)
        Loop
        Assert.True(IO.File.Exists(log))
    End Sub

    <Fact>
    Sub InstallWithoutTheClientArchiveIsCancelled()
        ' No evvofen.zip is served, so that download gets a 404.
        Dim served As String = NewFolder()
        IO.File.WriteAllText(IO.Path.Combine(served, "setup.inf"), "")
        Using New UpdateServer(served)
            ToInstallPage()
            Install()
        End Using
        Assert.False(IO.Directory.Exists(IO.Path.Combine(qsetupdir, "evvofen")))
        Assert.False(IO.Directory.Exists("c:/evvofen"))
    End Sub

    <Fact>
    Sub InstallWithABrokenClientArchiveClosesAndStartsNoSetup()
        Dim served As String = NewFolder()
        IO.File.WriteAllText(IO.Path.Combine(served, "setup.inf"), "")
        ' A file that is not a zip, so unpacking it fails.
        IO.File.WriteAllText(IO.Path.Combine(served, "evvofen.zip"), "not an archive")
        InstallBesideTheServerArchive(served)
        Assert.False(IO.Directory.Exists(IO.Path.Combine(qsetupdir, "evvofen")))
    End Sub
End Class
