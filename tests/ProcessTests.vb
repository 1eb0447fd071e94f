Imports System.Diagnostics
Imports System.Drawing
Imports Microsoft.Win32

' Jobs that end the program's process (MainForm_FormClosed runs End): the built program runs as a
' child process on the test's display, with its own home (HKCU) and HKLM, driven with xdotool.
Public Class ProgramProcessTests
    Private Shared Function Xdo(ByVal ParamArray args() As String) As String
        Dim info As New ProcessStartInfo("xdotool", String.Join(" ", args.Select(Function(a) """" & a & """")))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using xdotool As Process = Process.Start(info)
            Dim output As String = xdotool.StandardOutput.ReadToEnd()
            xdotool.WaitForExit()
            Return output
        End Using
    End Function

    ' The first visible window whose title matches the pattern, waited for up to 30 seconds.
    Private Shared Function WaitForWindow(ByVal pattern As String) As String
        For i As Integer = 1 To 150
            Dim found As String = Xdo("search", "--onlyvisible", "--name", pattern).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(200)
        Next
        Throw New TimeoutException("No window " & pattern)
    End Function

    ' Starts the program on the data folder. No main window of this process stays (its Timer1
    ' would also look for the hotsync window, and its title would be mistaken for the child's).
    Private Shared Function Launch(ByVal dir As String) As Process
        Forms.MainForm = Nothing
        Application.DoEvents() ' sends its window's removal to the display
        Dim home As String = Path.Combine(Path.GetTempPath(), "isp-home-" & Guid.NewGuid().ToString("N"))
        ' The registry values FreshDataFolder sets, where Mono keeps HKCU: $HOME/.mono/registry
        Dim key As String = Path.Combine(home, ".mono/registry/CurrentUser/software/quareno/infosafe")
        Directory.CreateDirectory(key)
        Directory.CreateDirectory(Path.Combine(home, "hklm"))
        File.WriteAllText(Path.Combine(key, "values.xml"), "<values><value name=""data_path"" type=""string"">" & dir &
                          "</value><value name=""install_type"" type=""string"">Win</value></values>")
        Dim info As New ProcessStartInfo("mono", "InfoSafePlus.exe")
        info.UseShellExecute = False
        info.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory
        info.EnvironmentVariables("HOME") = home
        info.EnvironmentVariables("MONO_REGISTRY_PATH") = Path.Combine(home, "hklm")
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    ' Launches the program and answers the evaluation notice with OK; returns once its main
    ' window is up.
    Private Shared Function StartProgram(ByVal dir As String) As Process
        Dim child As Process = Launch(dir)
        Try
            Xdo("windowfocus", WaitForWindow("^InfoSafe Plus - Evaluation Version$"), "sleep", "0.3", "key", "Return")
            WaitForWindow("^InfoSafe Plus - PC Companion")
        Catch
            child.Kill()
            Throw
        End Try
        Return child
    End Function

    <Fact>
    Public Sub ExitSavesTheWindowPositionThatTheNextStartRestores()
        Dim child As Process = StartProgram(FreshDataFolder())
        Try
            Dim main As String = WaitForWindow("^InfoSafe Plus - PC Companion")
            Xdo("windowmove", main, "100", "80", "windowfocus", main, "sleep", "0.5", "key", "alt+f", "sleep", "0.5", "key", "x")
            Assert.True(child.WaitForExit(20000))
        Finally
            If Not child.HasExited Then child.Kill()
        End Try

        Assert.Equal(New Point(100, 80), StartMainForm().Location)
    End Sub

    <Fact>
    Public Sub ExpiredEvaluationEndsOnARegistrationCodeThatFailsWithAnError()
        Dim dir As String = FreshDataFolder()
        CommonMod.WriteINI("Main", "Parameter1", CommonMod.date_encode(Today.AddDays(-1).ToString("MM'/'dd'/'yyyy")), dir & "infosafeplus.ini")
        Dim child As Process = Launch(dir)
        Try
            Xdo("windowfocus", WaitForWindow("^InfoSafe Plus - Expired$"), "sleep", "0.3", "key", "Return")
            Xdo("windowfocus", WaitForWindow("^Register "), "sleep", "0.3", "type", "Dana Whitfield")
            Xdo("key", "Tab", "type", "12ab5")
            Xdo("key", "Return")
            Xdo("windowfocus", WaitForWindow("^Error Exception Occurred$"), "sleep", "0.3", "key", "Return")
            Assert.True(child.WaitForExit(20000))
        Finally
            If Not child.HasExited Then child.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub HotsyncWindowClosesTheProgramWithANotice()
        Dim child As Process = StartProgram(FreshDataFolder())
        Dim hotsync As New Form()
        Try
            hotsync.Text = "Hotsync Progress"
            hotsync.Show()
            Application.DoEvents()
            Xdo("windowfocus", WaitForWindow("^Hotsync Detected$"), "sleep", "0.3", "key", "Return")
            Assert.True(child.WaitForExit(20000))
        Finally
            hotsync.Dispose()
            Application.DoEvents()
            If Not child.HasExited Then child.Kill()
        End Try
    End Sub
End Class

' The handheld menu's install for each install type, and Windows Mobile's Synchronize, through the
' device makers' tools (their stand-ins, copied beside the test's exe, log beside themselves).
Public Class HandheldTests
    Private Shared Function StartAs(ByVal installType As String) As InfoSafePlus.MainForm
        FreshDataFolder()
        Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe").SetValue("install_type", installType)
        Return StartMainForm()
    End Function

    <Fact>
    Public Sub PalmInstallRunsItsToolsAndBlackBerryInstallNamesItsFile()
        Dim main As InfoSafePlus.MainForm = StartAs("Palm")
        Answering(Sub() main.mnuHandheld.PerformClick())
        Dim log As String = File.ReadAllText(CommonMod.dataPath & "handheld.log")
        Assert.Contains("CondReg.exe: register conduit", log)
        Assert.Contains("[-CreatorID] [WISF]", log)
        Assert.Contains("CASLCopy.exe: queue for HotSync", log)

        main = StartAs("BB")
        Dim messages As List(Of String) = MessagesAnswered(Sub() main.mnuHandheld.PerformClick())
        Assert.Contains(messages, Function(m) m.Contains(CommonMod.AppPath & "infosafe.alx"))
    End Sub

    <Fact>
    Public Sub WindowsMobileInstallAndSynchronizeRunTheirPrograms()
        Dim main As InfoSafePlus.MainForm = StartAs("WM")
        Answering(Sub() main.mnuHandheld.PerformClick())
        Assert.Contains("winmobile_desktop.exe: install handheld program", File.ReadAllText(CommonMod.dataPath & "handheld.log"))

        Dim sync As String = CommonMod.dataPath & "wm_sync.exe"
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "wm_sync.exe"), sync)
        Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows CE Services\AutoStartOnConnect").SetValue("QuareNo Sync", sync)
        Answering(Sub() main.mnuSyncWM.PerformClick())
        Assert.Contains("wm_sync.exe: synchronize handheld", File.ReadAllText(CommonMod.dataPath & "handheld.log"))
    End Sub
End Class
