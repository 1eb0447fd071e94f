' Help > Help: the help file beside the exe, handed to the help viewer ($MONO_HELP_VIEWER).
Public Class HelpTests
    <Fact>
    Public Sub HelpHandsTheHelpFileBesideTheExeToTheViewer()
        FreshDataFolder()
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "isp-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim viewer As String = Path.Combine(dir, "viewer.sh")
        Dim log As String = Path.Combine(dir, "viewer.log")
        ' The viewer script writes its arguments to a temporary file and then moves it into place,
        ' so the log never appears half written.
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$@"" > '" & log & ".new'; mv '" & log & ".new' '" & log & "'" & vbLf)
        Process.Start("chmod", "+x """ & viewer & """").WaitForExit()
        Dim before As String = Environment.GetEnvironmentVariable("MONO_HELP_VIEWER")
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Try
            main.mnuManual.PerformClick()
            ' Waits up to 50 × 100 ms = 5 s for the viewer, which may run after the click returns.
            For i As Integer = 1 To 50
                If File.Exists(log) Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Finally
            ' Restored in Finally so that a failed wait does not leave the viewer variable set.
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", before)
        End Try

        Dim helpFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "InfoSafe Help.chm")
        Assert.True(File.Exists(helpFile))
        ' The viewer gets exactly one argument: the full path of the help file beside the exe.
        Assert.Equal(helpFile, File.ReadAllText(log).Trim())
    End Sub
End Class
