' Web and e-mail links handed to the desktop's opener: a logging xdg-open first on PATH.
Public Class LinkTests
    <Fact>
    Public Sub LinkEmailAndWebsiteHandTheirAddressesToTheOpener()
        Dim bin As String = FreshDataFolder()
        SaveRecords(bin, "Site")
        ' The script appends its arguments as one line to opened.log, so each address the program
        ' hands to xdg-open leaves exactly one line there.
        File.WriteAllText(bin & "xdg-open", "#!/bin/sh" & vbLf & "echo ""$*"" >> """ & bin & "opened.log""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & bin & "xdg-open").WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        ' Putting the data folder first on PATH makes this script the xdg-open that is found. The
        ' Finally puts the old PATH back, so later tests are not left with it.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            Dim main As InfoSafePlus.MainForm = StartMainForm()
            main.txtValue1.Text = "www.example.org/x"
            main.txtValue2.Text = "me@example.org"
            main.txtValue3.Text = "https://x.example/o'neil?id=7&x=1"
            Answering(Sub() main.cmdLink1.PerformClick())
            Answering(Sub() main.cmdLink2.PerformClick())
            Answering(Sub() main.cmdLink3.PerformClick())
            Answering(Sub() main.mnuWebsite.PerformClick())
            ' The opens may run in processes of their own, so the log is polled up to 50 times at
            ' 100 ms (about five seconds) until it holds all four lines.
            For i As Integer = 1 To 50
                If File.Exists(bin & "opened.log") AndAlso File.ReadAllLines(bin & "opened.log").Length = 4 Then Exit For
                Threading.Thread.Sleep(100)
            Next

            Assert.Equal({"Email", "Link"}, {main.cmdLink2.Text, main.cmdLink1.Text})
            Assert.Equal({"http://www.example.org/x", "http://www.vendor.example/infosafe/", "https://x.example/o'neil?id=7&x=1", "mailto:me@example.org"}, File.ReadAllLines(bin & "opened.log").OrderBy(Function(l) l))
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
