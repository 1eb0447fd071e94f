Imports Microsoft.Win32

' Starts the program's main window the way a start does, against a fresh data folder.
Friend Module ProgramHelper
    Friend ReadOnly Property Forms As InfoSafePlus.My.MyProject.MyForms
        Get
            Return InfoSafePlus.My.MyProject.Forms
        End Get
    End Property

    ' A copy of the new-install template as the data folder, named where config_registry looks.
    Friend Function FreshDataFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "isp-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(dir)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "InfoSafePlus_full.mdb"), dir & "InfoSafePlus.mdb")
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe")
        key.SetValue("data_path", dir)
        key.SetValue("install_type", "Win")
        CommonMod.con.Close()
        Return dir
    End Function

    ' Runs MainForm_Load through Show; the evaluation notice is answered with OK as a user would.
    Friend Function StartMainForm() As InfoSafePlus.MainForm
        Using closer As New Timer()
            closer.Interval = 200
            AddHandler closer.Tick, Sub() AnswerDialogs()
            closer.Start()
            Forms.MainForm = Nothing
            Forms.MainForm.Show()
            Application.DoEvents()
        End Using
        Return Forms.MainForm
    End Function

    Private Sub AnswerDialogs()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If TypeOf f Is InfoSafePlus.frmNag Then f.Close()
        Next
    End Sub
End Module
