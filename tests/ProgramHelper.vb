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
        CommonMod.expired = 0
        Module1.currPW = ""
        Return dir
    End Function

    ' Runs MainForm_Load through Show; the evaluation notice is answered with OK as a user would.
    ' check_single_instance keeps its Mutex; while an earlier start's is open, a start in this
    ' process says "A previous instance" and Ends: it is closed first.
    Friend Function StartMainForm() As InfoSafePlus.MainForm
        Forms.MainForm = Nothing
        If CommonMod.instanceMutex IsNot Nothing Then CommonMod.instanceMutex.Close()
        Answering(Sub() Forms.MainForm.Show())
        Return Forms.MainForm
    End Function

    ' Passwords typed into each password prompt, in turn.
    Friend ReadOnly Passwords As New Queue(Of String)
    Friend PasswordPrompts As Integer

    ' Message boxes get Yes or OK, the evaluation notice OK.
    Private Sub AnswerDialogs()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If TypeOf f Is InfoSafePlus.frmPassword Then
                Dim prompt As InfoSafePlus.frmPassword = CType(f, InfoSafePlus.frmPassword)
                PasswordPrompts += 1
                prompt.txtPassword.Text = Passwords.Dequeue()
                prompt.cmdOK.PerformClick()
            ElseIf TypeOf f Is InfoSafePlus.frmNag Then
                f.Close()
            ElseIf f.GetType().Name.Contains("MessageBox") Then
                Dim answer As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes" Or b.Text.Replace("&", "") = "OK")
                If answer Is Nothing Then f.Close() Else answer.PerformClick()
            End If
        Next
    End Sub

    ' Runs a step that may open a modal window, answering it as AnswerDialogs does.
    Friend Sub Answering(ByVal stepToRun As Action)
        Using closer As New Timer()
            closer.Interval = 200
            AddHandler closer.Tick, Sub() AnswerDialogs()
            closer.Start()
            stepToRun()
            Application.DoEvents()
        End Using
    End Sub

    ' Records as the program saves them, with no password.
    Friend Sub SaveRecords(ByVal dir As String, ByVal ParamArray titles() As String)
        CommonMod.dataPath = dir
        CommonMod.setup_conn()
        Module1.build_array_overlay("")
        For i As Integer = 0 To 8 ' as MainForm_Load sets it, for a first test that saves before any start
            Module1.array_xor(i) = Asc(Mid("<XOR_KEY>", i + 1, 1))
        Next
        For Each title As String In titles
            Module1.save_record("add", 0, 0, Module1.CreateKey(title), title, "Bank Accounts", "Bank", "Account Number", "12345", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
        Next
        CommonMod.con.Close()
    End Sub

    Friend Function RecordValues(ByVal column As String, Optional ByVal table As String = "InfoSafeMain") As List(Of String)
        Dim values As New List(Of String)
        CommonMod.cmd.CommandText = "SELECT " & column & " FROM " & table & " ORDER BY [Key]"
        Dim rs = CommonMod.cmd.ExecuteReader()
        While rs.Read()
            values.Add(rs.GetString(0))
        End While
        rs.Close()
        Return values
    End Function

    ' Runs a step as Answering does and returns the text of each message box it answered.
    Friend Function MessagesAnswered(ByVal stepToRun As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim textField As Reflection.FieldInfo = GetType(MessageBox).GetNestedType("MessageBoxForm", Reflection.BindingFlags.NonPublic).GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Answering(stepToRun, Sub(f) If f.GetType() Is textField.DeclaringType Then texts.Add(CStr(textField.GetValue(f))))
        Return texts
    End Function
    ' As Answering, and each window that opens is handed to drive (again when it is opened again),
    ' through its message queue so that the windows it opens in turn are still driven and
    ' answered. A failure in drive closes that dialog and fails the step.
    Friend Sub Answering(ByVal stepToRun As Action, ByVal drive As Action(Of Form))
        Dim driven As New List(Of Form)
        Dim opened As New List(Of Form)
        Dim failure As Exception = Nothing
        Using driver As New Timer()
            driver.Interval = 100
            AddHandler driver.Tick, Sub()
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).Except(driven).ToArray()
                                            driven.Add(f)
                                            opened.Add(f)
                                            AddHandler f.FormClosed, Sub() driven.Remove(f)
                                            f.BeginInvoke(Sub()
                                                              Try
                                                                  drive(f)
                                                              Catch ex As Exception
                                                                  failure = ex
                                                                  If f.Modal Then f.Close()
                                                              End Try
                                                          End Sub)
                                        Next
                                    End Sub
            driver.Start()
            Answering(stepToRun)
        End Using
        ' The dialogs closed by now are disposed: left to the finalizer at the end of the run,
        ' Mono's Form.Dispose lays out their owner with fonts already finalized, and fails.
        For Each f As Form In opened.Except(Application.OpenForms.Cast(Of Form)).ToArray()
            f.Dispose()
        Next
        If failure IsNot Nothing Then Throw New InvalidOperationException("A dialog could not be driven", failure)
    End Sub
End Module
