'Stand-in for the Evvofen client's installer (setup.exe in evvofen.zip): adds a line, the time and its
'arguments, to evvofen-setup.log in the temp folder, to show that the setup started it.
Module setup
    Sub Main(ByVal args() As String)
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetTempPath(), "evvofen-setup.log"), Now & " setup.exe " & String.Join(" ", args) & vbLf)
    End Sub
End Module
