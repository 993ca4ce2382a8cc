''' <summary>
''' Runs a four-panel setup wizard: a welcome panel, a licence panel whose Next button is enabled
''' only while the accept option is chosen, a confirmation panel, and a progress panel shown while a
''' BackgroundWorker does the install. On load it ends running processes named Evvofen or
''' EvvofenServer. The worker uses the install module to download files into a qsetup folder under
''' the user's temp directory, install a server archive found beside the executable, and extract the
''' downloaded archive. On success the completion handler launches the extracted setup.exe hidden,
''' and the cancel buttons and the completion handler both call clean.
''' </summary>
Public Class Form
    ''' <summary>
    ''' Removes a fixed qsetup folder with all its contents; if the folder is absent it does
    ''' nothing, so repeated calls are harmless.
    ''' </summary>
    Private Sub clean()
        Dim qsetupdir As String = "c:\evvofen\qsetup"
        If IO.Directory.Exists(qsetupdir) Then
            My.Computer.FileSystem.DeleteDirectory(qsetupdir, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
    End Sub
    Function ConfirmCancel() As MsgBoxResult
        Dim msg As String = "Are you sure you want to cancel evvofen installation. "
        ' Adding the two style flags gives one dialog with an exclamation icon and OK and Cancel
        ' buttons; callers only clean up and close on Ok.
        Return MsgBox(msg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "Setup - Evvofen")
    End Function
    Private Sub P1next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles P1next.Click
        Panel2.Visible = True
        Panel1.Visible = False
    End Sub

    Private Sub P1cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles P1cancel.Click
        If ConfirmCancel() = MsgBoxResult.Ok Then
            clean()
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Going back resets the licence choice to not accepted and disables Next, so the licence must
    ''' be accepted again on every visit.
    ''' </summary>
    Private Sub P2back_Click(ByVal sender As Object, ByVal e As EventArgs) Handles P2back.Click
        Panel1.Visible = True
        Panel2.Visible = False
        P2next.Enabled = False
        P2notaccept.Checked = True
        P2accept.Checked = False
    End Sub

    Private Sub P2next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles P2next.Click
        Panel3.Visible = True
        Panel2.Visible = False
    End Sub

    Private Sub P2cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles P2cancel.Click
        If ConfirmCancel() = MsgBoxResult.Ok Then
            clean()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The two options are kept exclusive by hand: checking one unchecks the other, which fires the
    ''' other handler with Checked False, where it does nothing.
    ''' </summary>
    Private Sub P2accept_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles P2accept.CheckedChanged
        If P2accept.Checked = True Then
            P2next.Enabled = True
            P2notaccept.Checked = False
        End If
    End Sub

    Private Sub P2notaccept_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles P2notaccept.CheckedChanged
        If P2notaccept.Checked = True Then
            P2next.Enabled = False
            P2accept.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same reset as P2back, so coming back from the confirmation panel also requires accepting the
    ''' licence again.
    ''' </summary>
    Private Sub P3back_Click(ByVal sender As Object, ByVal e As EventArgs) Handles P3back.Click
        P2next.Enabled = False
        P2notaccept.Checked = True
        P2accept.Checked = False
        Panel2.Visible = True
        Panel3.Visible = False
    End Sub

    Private Sub P3cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles P3cancel.Click
        If ConfirmCancel() = MsgBoxResult.Ok Then
            clean()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' RunWorkerAsync throws if the worker is already busy; hiding Panel3 first removes this button
    ''' before the work starts.
    ''' </summary>
    Private Sub P3install_Click(ByVal sender As Object, ByVal e As EventArgs) Handles P3install.Click
        Panel3.Visible = False
        Panel4.Visible = True
        BackgroundWorker1.RunWorkerAsync()
    End Sub
    Private Sub backgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim setupfilename As String = "setup.inf"
        Dim evvofenfilename As String = "evvofen.zip"
        Dim setupfile As String
        Dim evvofenfile As String
        Dim filesize As Long
        ' The trailing separator matters because file names and the evvofen subfolder are appended
        ' directly to this path.
        Dim qsetupdir As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\qsetup\"
        Dim evvofendir As String
        If Not IO.Directory.Exists(qsetupdir) Then
            IO.Directory.CreateDirectory(qsetupdir)
        End If
        Dim worker As System.ComponentModel.BackgroundWorker
        worker = CType(sender, System.ComponentModel.BackgroundWorker)
        ' An empty returned path counts as a failed download; setting e.Cancel makes
        ' RunWorkerCompleted see Cancelled and close the form.
        setupfile = install.DownloadFile(setupfilename, qsetupdir)
        If setupfile.Length = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' setup.inf is deleted right after a successful download; nothing in this handler reads
        ' it.
        IO.File.Delete(setupfile)
        evvofenfile = install.DownloadFile(evvofenfilename, qsetupdir)
        If evvofenfile.Length = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Label1 belongs to the UI thread, so the update is marshalled there with Invoke from the
        ' worker thread.
        Label1.Invoke(Sub()
                          Label1.Text = "Installing Evvofen"
                          Label1.Refresh()
                      End Sub)
        Dim parentdir As String = Application.ExecutablePath
        ' Cutting at the last separator leaves the executable's folder, for example
        ' C:\Setup\setup.exe becomes C:\Setup.
        parentdir = parentdir.Remove(parentdir.LastIndexOf(IO.Path.DirectorySeparatorChar))
        Try
            Dim evvofenserverarchivefileloc As String = parentdir & "\Resources\Evvofen.zip"
            If IO.File.Exists(evvofenserverarchivefileloc) Then
                install.InstallevvofenServer(evvofenserverarchivefileloc)
            Else
                MsgBox("Setup is corrupt. Please reload setup and restart", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Setup - Evvofen")
                e.Cancel = True
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Setup is corrupt. Please reload setup and restart." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Setup - Evvofen")
            e.Cancel = True
            Exit Sub
        End Try
        filesize = install.ArchiveSize(evvofenfile)
        evvofendir = qsetupdir & "evvofen"
        ' A previous extraction is removed first, so the archive unpacks into an empty folder.
        If IO.Directory.Exists(evvofendir) Then
            My.Computer.FileSystem.DeleteDirectory(evvofendir, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        install.ExtractArchive(evvofenfile, evvofendir)
        IO.File.Delete(evvofenfile)
        ' A cancel request is honoured only here, after extraction, because none of the earlier
        ' steps check it.
        If worker.CancellationPending = True Then
            e.Cancel = True
        End If

    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' A cancelled or failed run only closes and cleans; just a successful one launches the
        ' installer.
        If e.Cancelled = True OrElse e.Error IsNot Nothing Then
            Me.Close()
            clean()
        Else
            clean()
            ' Rebuilds the worker's extraction path, so setup.exe must sit at the top level of the
            ' archive.
            Dim evvofendir As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\qsetup\evvofen"
            Shell(evvofendir & "\setup.exe", AppWinStyle.Hide)
            Me.Close()
        End If
    End Sub
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim prs As Process()
        ' Kills each matching process; if none is running the array is empty and nothing happens.
        prs = Process.GetProcessesByName("Evvofen")
        For Each pr In prs
            pr.Kill()
        Next
        prs = Process.GetProcessesByName("EvvofenServer")
        For Each pr In prs
            pr.Kill()
        Next
    End Sub
End Class
