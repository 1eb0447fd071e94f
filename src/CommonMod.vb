Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module CommonMod
    Public Const company As String = "QuareNo"
    Public Const purchsite As String = "www.quareno.com"
    ''' <summary>
    ''' Set by check_exp_date to 1 when the stored trial date has passed and to 0 otherwise. It is
    ''' only assigned when a stored expiry date is found, so a first run leaves it at its default of
    ''' 0.
    ''' </summary>
    Public expired As Short
    ''' <summary>
    ''' Holds the decoded trial expiry as "mm/dd/yyyy" text. check_exp_date reads it from, or writes
    ''' it to, the INI key Main/Parameter1.
    ''' </summary>
    Public fExpDate As String
    ''' <summary>
    ''' setup_conn builds this INI path from dataPath. Every ReadINI or WriteINI call that passes it
    ''' must therefore run after setup_conn.
    ''' </summary>
    Public INIfile As String
    ''' <summary>
    ''' Folder that holds the database, the INI file, the error log, the graphics folder and the
    ''' temp folder. config_registry sets it with a trailing backslash, and every path in this
    ''' module is built by plain concatenation onto it.
    ''' </summary>
    Public dataPath As String
    ''' <summary>
    ''' read_reg_db clears this and only check_reg_code sets it, when a code matches.
    ''' check_exp_date, close_splash and LogError branch on it.
    ''' </summary>
    Public registered As Boolean
    ''' <summary>
    ''' Scratch holder for the last MsgBox or WriteINI return value. backup_common and
    ''' restore_common compare it with DialogResult members, whose Yes, No and Cancel numbers equal
    ''' the MsgBoxResult ones.
    ''' </summary>
    Public result As Integer
    Public connectionstring As String
    ''' <summary>
    ''' These two kernel32 profile calls back ReadINI and WriteINI. A VB Declare marshals String
    ''' arguments as ANSI by default, which matches the A-suffixed entry points.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Public Declare Function FindExecutable Lib "shell32.dll" Alias "FindExecutableA" (ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As String) As Int32

    ''' <summary>
    ''' Compared throughout this module against "Win", "Palm", "WM" and "BB"; an empty value means
    ''' config_registry has not yet read a type. The delete and save routines treat "Win" as having
    ''' no handheld copy, so they remove rows instead of flagging them.
    ''' </summary>
    Public InstallType As String = ""
    Public Const dbLimit As Short = 15999
    Public cboHold As Boolean
    Public AppPath As String
    ''' <summary>
    ''' TB and CR are used to lay out message and report text.
    ''' </summary>
    Public TB As String = Chr(9)
    Public CR As String = vbNewLine
    Public blank_db As Boolean = False
    ''' <summary>
    ''' The one shared connection on which every query in this module runs. setup_conn opens it, and
    ''' restore_common closes and disposes it before it swaps the database files.
    ''' </summary>
    Public con As New OleDb.OleDbConnection
    ''' <summary>
    ''' setup_conn binds this global command to con. restore_common disposes it together with the
    ''' connection.
    ''' </summary>
    Public cmd As New OleDb.OleDbCommand
    Public activeDB As String
    Public backupPath As String
    Public userIDstr As String = ""
    ''' <summary>
    ''' Default code text: its Val is 0, which check_reg_code treats as no code at all, so the
    ''' default never registers.
    ''' </summary>
    Public fRegCode As String = "00000"
    Public import_old_data As Boolean = False
    ''' <summary>
    ''' Set to True by restore_common just before the application exits after a restore.
    ''' </summary>
    Public justRestored As Boolean
    Public makeDupe As Boolean
    Public frmReady As Boolean
    Public codeKey_orig As Integer
    ''' <summary>
    ''' Holds the named mutex created by check_single_instance for as long as the process runs.
    ''' </summary>
    Public instanceMutex As System.Threading.Mutex
    Public Const ODBC_ADD_DSN As Long = 1 ' Add data source
    Public Const ODBC_REMOVE_DSN As Long = 3 ' Remove data source
    Public Const website As String = "www.quareno.com"
    Public Const support_email As String = "support@quareno.com"
    Private Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Int32, ByVal bInheritHandle As Int32, ByVal dwProcessID As Int32) As Int32
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Int32) As Int32
    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Int32, ByVal dwMilliseconds As Int32) As Int32
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Long, ByVal fRequest As Long, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Long


    ''' <summary>
    ''' Starts a program through Shell and blocks until that program ends. Shell returns the new
    ''' process ID, OpenProcess turns it into a handle with SYNCHRONIZE access, and
    ''' WaitForSingleObject waits on that handle. A TimeOut of -1 means an infinite wait. The
    ''' default ExecMode of 6 is AppWinStyle.MinimizedNoFocus, and the callers here pass 1,
    ''' NormalFocus. The calling thread, usually the UI, is blocked for the whole wait.
    ''' </summary>
    Public Sub ShellAndWait(ByVal JobToDo As String, Optional ByRef ExecMode As Object = 6S, Optional ByRef TimeOut As Object = -1)
        Dim RetVal As Integer
        Dim NewPid As Integer
        Dim ProcH As Integer

        RetVal = Shell(JobToDo, CInt(ExecMode))
        Const SYNCHRONIZE As Integer = 1048576
        'convert our task id into a process handle
        ProcH = OpenProcess(SYNCHRONIZE, 0, RetVal)
        RetVal = WaitForSingleObject(ProcH, CInt(TimeOut))
        'closes our pointer and cancels the timer if necessary by freeing the task id
        Call CloseHandle(ProcH)

    End Sub

    ''' <summary>
    ''' Must run after config_registry has set dataPath. It derives the INI path and reads the
    ''' backup folder, which defaults to a Backup subfolder of dataPath. It then opens the Jet 4.0
    ''' OLE DB connection on the .mdb file in dataPath and binds the shared cmd to it. On failure
    ''' the error is shown through ShowError and con stays unopened.
    ''' </summary>
    Public Sub setup_conn()
        Try
            INIfile = dataPath & "infosafeplus.ini"
            backupPath = ReadINI("Main", "BackupPath", dataPath & "Backup\", INIfile)
            connectionstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dataPath & "InfoSafePlus.mdb;"
            con.ConnectionString = connectionstring
            con.Open()
            cmd.Connection = con
        Catch ex As Exception
            ShowError(ex, "setup_conn")
        End Try
    End Sub

    ''' <summary>
    ''' Case-insensitive match anchored at both ends. The address needs one or more letters, digits
    ''' or ._%+- before the @, then a domain of letters, digits, dots and hyphens, then a final part
    ''' of two to four letters. A final part of five or more letters, or any space, fails the match.
    ''' </summary>
    Public Function IsValidEmailAddress(ByVal s As String) As Boolean
        Dim valid As Boolean = False

        Dim regex As New Text.RegularExpressions.Regex("^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Return regex.IsMatch(s)
    End Function

    Public Function IsValidUrl(ByVal url As String) As Boolean
        Dim valid As Boolean = False

        Dim regex As New Text.RegularExpressions.Regex("(http|https|ftp)\://[a-zA-Z0-9\-\.]+\.[a-zA-Z]{2,3}(:[a-zA-Z0-9]*)?/?([a-zA-Z0-9\-\._\?\,\'/\\\+&%\$#\=~])*", Text.RegularExpressions.RegexOptions.IgnoreCase)
        If url.LastIndexOf(" ") < 1 Then
            valid = regex.IsMatch(url)
            If valid = False Then
                valid = regex.IsMatch("http://" & url)
            End If
        End If
        Return valid
    End Function
    ''' <summary>
    ''' Deletes one row by its text key, and also its entry in the index table named in the call
    ''' below. Column 1 of the row is read as the status. Status 8, the value save_pref gives to
    ''' newly added rows, or a "Win" install removes the row outright. Any other status sets
    ''' REC_STATUS to 2, which get_pref, read_reg_db and save_reg_code skip when reading. Errors go
    ''' to ShowError and are not rethrown.
    ''' </summary>
    Public Sub delete_record(ByVal tempkey As String, ByVal MainTable As String)
        ' if record is new then remove it
        ' otherwise mark it for deletion
        Dim da_local As New OleDb.OleDbCommand
        Dim dr1 As OleDb.OleDbDataReader
        Dim num As Integer
        Dim newkey As String
        Try
            ' Single quotes are doubled so the key can sit inside a quoted SQL literal. Apart from
            ' that, the key is concatenated into the statement unchanged.
            newkey = VB.Replace(tempkey, "'", "''")
            Dim IDFld As String = "[Key]"
            ' Two tables are keyed on a different text column; every other table uses [Key].
            If MainTable = "AutoFileVeh" Then IDFld = "[Name]"
            If MainTable = "AutoFileMemo" Then IDFld = "[Title]"

            da_local.Connection = con
            da_local.CommandText = "SELECT * FROM " & MainTable & " WHERE " & IDFld & "='" & newkey & "'"
            dr1 = da_local.ExecuteReader()
            If dr1.HasRows Then
                dr1.Read()
                If dr1.GetInt16(1) = 8 Or InstallType = "Win" Then
                    da_local.CommandText = "DELETE FROM " & MainTable & " WHERE " & IDFld & "='" & newkey & "'"
                Else
                    da_local.CommandText = "UPDATE " & MainTable & " SET [REC_STATUS]='2' WHERE " & IDFld & "='" & newkey & "'"
                End If
                ' The index key is CreateKey of column 4, then "~", then the original key. Because
                ' tempkey is ByVal, this reassignment stays inside this method.
                Dim tmpTitle As String = dr1.GetString(4)
                tempkey = CreateKey(tmpTitle) & "~" & tempkey
                delete_index(tempkey, "InfoSafeCatX")
                ' A command cannot execute again while a reader it opened is still open. The
                ' reader is therefore closed before the stored DELETE or UPDATE runs on the same
                ' command.
                dr1.Close()
                num = da_local.ExecuteNonQuery()
            Else
                dr1.Close()
            End If
        Catch ex As Exception
            ShowError(ex, "delete_record")
        End Try
    End Sub
    ''' <summary>
    ''' Same status rule as delete_record, applied to an index row matched on [Key] only. Callers
    ''' pass the combined "CreateKey~key" form built in delete_record.
    ''' </summary>
    Public Sub delete_index(ByVal tempkey As String, ByVal IdxTable As String)
        ' only the special cat record
        ' marked as deleted = permanently removed for InfoSafeCatX
        Dim da_local As New OleDb.OleDbCommand
        Dim dr1 As OleDb.OleDbDataReader
        Dim num As Integer
        Try
            tempkey = VB.Replace(tempkey, "'", "''")
            da_local.Connection = con
            da_local.CommandText = "SELECT * FROM " & IdxTable & " WHERE [Key]='" & tempkey & "'"
            dr1 = da_local.ExecuteReader()
            If dr1.HasRows Then
                dr1.Read()
                If dr1.GetInt16(1) = 8 Or InstallType = "Win" Then
                    da_local.CommandText = "DELETE FROM " & IdxTable & " WHERE [Key]='" & tempkey & "'"
                Else
                    da_local.CommandText = "UPDATE " & IdxTable & " SET [REC_STATUS]='2' WHERE [Key]='" & tempkey & "'"
                End If
                dr1.Close()
                num = da_local.ExecuteNonQuery()
            Else
                dr1.Close()
            End If
        Catch ex As Exception
            ShowError(ex, "delete_index")
        End Try
    End Sub
    ''' <summary>
    ''' Numeric variant: rec_id is placed into the WHERE clause without quotes, so it must be number
    ''' text. [REC_ID] is the key, the status rule matches delete_record, and no index row is
    ''' touched.
    ''' </summary>
    Public Sub delete_record_bynum(ByVal rec_id As String, ByVal MainTable As String)
        ' if record is new then remove it
        ' otherwise mark it for deletion

        Dim IDFld As String
        Dim da_local As New OleDb.OleDbCommand
        Dim dr1 As OleDb.OleDbDataReader
        Dim num As Integer
        Try

            IDFld = "[REC_ID]"
            da_local.Connection = con
            da_local.CommandText = "SELECT * FROM " & MainTable & " WHERE " & IDFld & "=" & rec_id
            dr1 = da_local.ExecuteReader()
            If dr1.HasRows Then
                dr1.Read()
                If dr1.GetInt16(1) = 8 Or InstallType = "Win" Then
                    da_local.CommandText = "DELETE FROM " & MainTable & " WHERE " & IDFld & "=" & rec_id
                Else
                    da_local.CommandText = "UPDATE " & MainTable & " SET [REC_STATUS]='2' WHERE " & IDFld & "=" & rec_id
                End If
                dr1.Close()
                num = da_local.ExecuteNonQuery()
            Else
                dr1.Close()
            End If
        Catch ex As Exception
            ShowError(ex, "delete_record_bynum")
        End Try
    End Sub
    ''' <summary>
    ''' First runs MainForm's Save All handler so the .mdb files on disk hold current edits. Yes
    ''' keeps backupPath. No lets the user pick a folder, which is written back to the INI file so
    ''' later backups default to it. Cancel stops without creating a file. The archive holds every
    ''' top-level .mdb in dataPath plus the graphics folder with its subfolders.
    ''' </summary>
    Public Sub backup_common()
        Dim bakfile As String
        Dim INFOPath As String
        Dim thiszip As C1.C1Zip.C1ZipFile
        Dim tmpch As System.Windows.Forms.DialogResult
        Try
            MainForm.mnuSaveAll_Click(MainForm.mnuSaveAll, New System.EventArgs())
            result = MsgBox("Do you want to backup to this location:" & CR & CR & backupPath & CR & CR & "Select No to be able to specify a different backup folder.", MsgBoxStyle.YesNoCancel, "Backup Location")
            If result = DialogResult.Cancel Then Exit Sub
            If result = DialogResult.No Then
                MainForm.FolderBrowserDialog.SelectedPath = backupPath
                tmpch = MainForm.FolderBrowserDialog.ShowDialog
                If tmpch = DialogResult.Cancel Then
                    result = MsgBox("No backup file selected, backup cancelled.", MsgBoxStyle.OkOnly, "Backup Incomplete")
                    Exit Sub
                Else
                    backupPath = MainForm.FolderBrowserDialog.SelectedPath & "\"
                    result = WriteINI("Main", "BackupPath", backupPath, INIfile)
                End If
            End If
            thiszip = New C1.C1Zip.C1ZipFile()
            ' The name is a fixed prefix, a hyphen, then a yyyyMMdd-HHmm stamp from local time, so
            ' two backups in the same minute share a name. restore_common's dialog filter lists
            ' only files with this prefix.
            bakfile = "InfoSafe-" & Year(Now) & Format(Month(Now), "00") & Format(VB.Day(Now), "00") & "-" & Format(Hour(Now), "00") & Format(Minute(Now), "00") & ".zip"
            Try
                ' The chosen or stored backup folder may not exist yet, so it is created before
                ' the archive is written.
                If My.Computer.FileSystem.DirectoryExists(backupPath) = False Then My.Computer.FileSystem.CreateDirectory(backupPath)
                thiszip.Create(backupPath & bakfile)
                For Each INFOPath In System.IO.Directory.GetFiles(dataPath, "*.mdb")
                    thiszip.Entries.Add(INFOPath)
                Next

                If My.Computer.FileSystem.DirectoryExists(dataPath & "graphics") Then
                    thiszip.Entries.AddFolder(dataPath & "\graphics", "*.*", True)
                End If
                thiszip.Close()
            Catch
                MessageBox.Show("Can't create backup file, please try again." & CR & CR & "Directory: " & backupPath & CR & CR & "Filename: " & bakfile, "Backup Failed")
                thiszip.Close()
                Exit Sub
            End Try

            result = MsgBox("Database backup complete." & CR & CR & "The backup has been saved to:" & CR & backupPath & CR & CR & "The filename is: " & CR & bakfile, MsgBoxStyle.OkOnly, "Backup Complete")
        Catch ex As Exception
            ShowError(ex, "backup_common")
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the live data with a chosen backup and then ends the program. Entries are extracted
    ''' into dataPath\temp. The shared command and connection are then closed and disposed so the
    ''' .mdb files can be overwritten. Extracted .mdb files replace their counterparts in dataPath,
    ''' other top-level extracted files go into graphics, and temp is deleted. The program exits at
    ''' the end because con has been disposed.
    ''' </summary>
    Public Sub restore_common()
        Dim tmpch As System.Windows.Forms.DialogResult
        Dim sFileName As String
        Dim filepath As String
        Dim tmpzip As C1.C1Zip.C1ZipFile
        Dim objFile As String
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim sync_mode As String
        Try
            result = MsgBox("Do you wish to OVERWRITE your existing data with data from a previous backup?" & CR & CR & "All data on the PC and the handheld device will be replaced with data from the selected backup. ", MsgBoxStyle.YesNo, "Restore Previous Backup")
            If result = DialogResult.No Then Exit Sub
            MainForm.OpenFileDialog1.InitialDirectory = backupPath
            MainForm.OpenFileDialog1.Filter = "Zip Files (*.zip)|InfoSafe*.zip"
            MainForm.OpenFileDialog1.FileName = ""
            tmpch = MainForm.OpenFileDialog1.ShowDialog
            If tmpch = DialogResult.Cancel Then
                result = MsgBox("No backup file selected, restore aborted.", MsgBoxStyle.OkOnly, "Restore Aborted")
                Exit Sub
            End If
            filepath = MainForm.OpenFileDialog1.FileName
            tmpzip = New C1.C1Zip.C1ZipFile
            tmpzip.Open(filepath)
            If My.Computer.FileSystem.DirectoryExists(dataPath & "graphics") = False Then My.Computer.FileSystem.CreateDirectory(dataPath & "graphics")
            If My.Computer.FileSystem.DirectoryExists(dataPath & "temp") = False Then My.Computer.FileSystem.CreateDirectory(dataPath & "temp")
            ' The trailing separator makes the StartsWith test below match only paths inside temp,
            ' not a sibling folder whose name merely begins with "temp".
            Dim extractRoot As String = System.IO.Path.GetFullPath(dataPath & "temp\")
            For Each zipEntry As C1.C1Zip.C1ZipEntry In tmpzip.Entries
                Dim entryTarget As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(extractRoot, zipEntry.FileName))
                ' GetFullPath resolves ..\ parts and rooted names in the entry name. Any entry
                ' that resolves outside temp is skipped without being extracted.
                If entryTarget.StartsWith(extractRoot, StringComparison.OrdinalIgnoreCase) Then
                    ' Entry names that end in a slash are directory entries, so they are only
                    ' created, not extracted.
                    If zipEntry.FileName.EndsWith("/") OrElse zipEntry.FileName.EndsWith("\") Then
                        System.IO.Directory.CreateDirectory(entryTarget)
                    Else
                        ' Creates the parent folder first so an entry with a nested name can be
                        ' written.
                        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(entryTarget))
                        tmpzip.Entries.Extract(zipEntry.FileName, entryTarget)
                    End If
                End If
            Next
            tmpzip.Close()

            ' The connection is released before the moves below because the open Jet connection
            ' keeps the .mdb file in use.
            cmd.Connection.Close()
            cmd.Connection.Dispose()
            cmd.Dispose()
            con.Close()
            con.Dispose()

            ' GetFiles without a search option lists only the top level of temp. Replacing
            ' "\temp\" with "\" maps dataPath\temp\x.mdb to dataPath\x.mdb, and True overwrites
            ' the live file.
            For Each objFile In System.IO.Directory.GetFiles(dataPath & "temp\", "*.mdb")
                My.Computer.FileSystem.MoveFile(objFile, objFile.Replace("\temp\", "\"), True)
            Next
            ' After the .mdb moves, whatever remains at the top of temp goes into graphics. A file
            ' whose name already exists there is left in temp and discarded, so existing pictures
            ' are never replaced. Anything extracted into subfolders of temp is removed by the
            ' DeleteDirectory below.
            For Each objFile In System.IO.Directory.GetFiles(dataPath & "temp\", "*.*")
                If My.Computer.FileSystem.FileExists(objFile.Replace("\temp\", "\graphics\")) = False Then My.Computer.FileSystem.MoveFile(objFile, objFile.Replace("\temp\", "\graphics\"), True)
            Next
            My.Computer.FileSystem.DeleteDirectory(dataPath & "temp", FileIO.DeleteDirectoryOption.DeleteAllContents)
            justRestored = True

            ' A "WM" install also writes sync_mode = "device_overwrites" under the program's HKCU
            ' key. "BB" and "Palm" only show a message, and "Win" shows nothing before the exit.
            If InstallType = "WM" Then
                result = MsgBox("Database restore complete. The PC software will now be closed." & CR & CR & "You must synchronize your handheld in order to update the handheld data files." & CR & CR & "PLEASE ACTIVESYNC NOW.", MsgBoxStyle.OkOnly, "Restore Complete")
                sync_mode = "device_overwrites"
                regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe")
                regKey.SetValue("sync_mode", sync_mode)

            ElseIf InstallType = "BB" Then
                result = MsgBox("Database restore complete. The PC software will now be closed." & CR & CR & "You must perform a synchronization operation in order to update the handheld data files." & CR & CR & "PLEASE SYNC NOW.", MsgBoxStyle.OkOnly, "Restore Complete")

            ElseIf InstallType = "Palm" Then
                result = MsgBox("Database restore complete. The PC software will now be closed." & CR & CR & "You must perform a hotsync operation in order to update the handheld data files." & CR & CR & "PLEASE HOTSYNC NOW.", MsgBoxStyle.OkOnly, "Restore Complete")
            End If

            Application.Exit()
        Catch ex As Exception
            ShowError(ex, "restore_common")
        End Try
    End Sub

    ''' <summary>
    ''' Spins on DoEvents until another part of the program sets frmSplash.Tag to non-empty text,
    ''' then closes the splash. An unregistered copy then shows the trial form modally.
    ''' </summary>
    Public Sub close_splash()
        ' stay here until splash screen is closed
        ' by the login screen / form unload event

        Do
            Application.DoEvents()
        Loop While CStr(frmSplash.Tag) = ""
        frmSplash.Close()
        If registered Then
        Else
            show_trial_info()
        End If
    End Sub

    ''' <summary>
    ''' Clears registered, then reads the first row whose REC_STATUS is not 2. Position 3 goes into
    ''' the user ID and position 2 into the code, and DBNull becomes "". With no such row both ByRef
    ''' arguments keep their incoming values. The parameters share names with module fields and hide
    ''' them inside this method. Only check_reg_code sets registered again, so callers pass these
    ''' results to it.
    ''' </summary>
    Public Sub read_reg_db(ByRef userIDstr As String, ByRef fRegCode As String, ByVal RegTable As String)
        Dim da_local As New OleDb.OleDbCommand
        Dim dr1 As OleDb.OleDbDataReader

        registered = False
        da_local.Connection = con
        da_local.CommandText = "SELECT * FROM " & RegTable & " WHERE REC_STATUS <> 2"
        dr1 = da_local.ExecuteReader()

        If dr1.HasRows Then
            dr1.Read()
            If dr1.GetValue(3) IsNot System.DBNull.Value Then
                userIDstr = dr1.Item(3)
            Else
                userIDstr = ""
            End If

            If dr1.GetValue(2) IsNot System.DBNull.Value Then
                fRegCode = dr1.Item(2)
            Else
                fRegCode = ""
            End If
        End If
        dr1.Close()
    End Sub
    ''' <summary>
    ''' Checksum over the characters of ID. For each 0-based position n with character code x it
    ''' adds n*x + n*codeKey + (x - n). For "AB", n=0 adds 65 and n=1 adds 66 + codeKey + 65, giving
    ''' 196 + codeKey. An empty ID gives 0. check_reg_code passes IDs of at most 10 characters.
    ''' </summary>
    Public Function calc_code(ByRef ID As String) As Integer
        Dim x As Integer
        Dim num As Integer
        Dim sum1 As Integer = 0
        Dim c As Integer = Len(ID)
        Dim n As Integer
        For n = 0 To c - 1
            x = Asc(Mid(ID, n + 1, 1))
            sum1 = sum1 + (n * x) + (n * codeKey) + (x - n)
        Next
        num = sum1
        calc_code = num
    End Function
    ''' <summary>
    ''' Runs at start-up to set AppPath, dataPath and InstallType. dataPath comes from the HKCU
    ''' data_path value and is discarded if no .mdb exists there. In that case it defaults to a
    ''' folder under My Documents, is saved back to HKCU, and a template database is copied in. The
    ''' second half compares the install type and date under HKCU with those under HKLM. It sets
    ''' reg_found when the HKLM values should be adopted, and that also runs setup_install_type.
    ''' </summary>
    Public Sub config_registry()
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim reg_found As Boolean
        Dim install_date As String = ""
        Dim lm_install_date As String = ""
        Dim lm_install_type As String
        Try
            reg_found = False

            AppPath = My.Application.Info.DirectoryPath
            AppPath = AppPath & "\"

            dataPath = ""

            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\InfoSafe")
            If regKey IsNot Nothing Then
                dataPath = regKey.GetValue("data_path", "")
            End If
            If dataPath <> "" Then
                If My.Computer.FileSystem.FileExists(dataPath & "InfoSafePlus.mdb") = False Then dataPath = ""
            End If

            If dataPath = "" Then
                MsgBox("It appears this is the first time this program has been run." & vbNewLine & vbNewLine & "Please wait while program settings are configured...", MsgBoxStyle.OkOnly, "InfoSafe Plus - Configuration")
                dataPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\InfoSafe\"
                regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe")
                regKey.SetValue("data_path", dataPath)
                ' First-run branch. Older .cdb files found beside the program are copied into
                ' dataPath without overwriting. If the user answers Yes to importing them, the
                ' empty template is copied instead of the full one. CopyFile with False would
                ' throw on an existing target, but this branch runs only when the .mdb is absent.
                If My.Computer.FileSystem.FileExists(dataPath & "InfoSafePlus.mdb") = False Then
                    If My.Computer.FileSystem.DirectoryExists(dataPath) = False Then My.Computer.FileSystem.CreateDirectory(dataPath)
                    If My.Computer.FileSystem.FileExists(AppPath & "InfoSafeMain.cdb") Then
                        ' located dbs from old version of infosafe
                        ' copy them to new location
                        For Each cdb As String In My.Computer.FileSystem.GetFiles(AppPath, FileIO.SearchOption.SearchTopLevelOnly, "*.cdb")
                            Dim filename As String = System.IO.Path.GetFileName(cdb)
                            If My.Computer.FileSystem.FileExists(dataPath & filename) = False Then My.Computer.FileSystem.CopyFile(cdb, dataPath & filename)
                        Next
                        If MsgBox("IMPORTANT:" & vbNewLine & vbNewLine & "Data was found from an older version of InfoSafe." & vbNewLine & vbNewLine & "Use the File / Import menu item to import once the installer is finished." & vbNewLine & vbNewLine & "Do you plan to import and use your old data?", MsgBoxStyle.YesNo, "InfoSafe - Import Data") = MsgBoxResult.Yes Then
                            import_old_data = True
                        End If
                    End If
                    If Not import_old_data Then
                        My.Computer.FileSystem.CopyFile(AppPath & "InfoSafePlus_full.mdb", dataPath & "InfoSafePlus.mdb", False)
                    Else
                        My.Computer.FileSystem.CopyFile(AppPath & "InfoSafePlus_empty.mdb", dataPath & "InfoSafePlus.mdb", False)
                    End If
                End If
            End If

            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\InfoSafe")
            If regKey IsNot Nothing Then
                InstallType = regKey.GetValue("install_type", "")
                install_date = regKey.GetValue("install_date", "")
            End If
            ' An empty HKCU install type means none was ever recorded, so the HKLM values are
            ' adopted without asking.
            If InstallType = "" Then
                reg_found = True
            Else
                regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\QuareNo\InfoSafe")
                If regKey IsNot Nothing Then
                    lm_install_date = regKey.GetValue("install_date", "")
                    lm_install_type = CStr(regKey.GetValue("install_type", ""))
                    ' The user is asked only when both the type and the date differ between HKCU
                    ' and HKLM. Yes adopts HKLM. No copies the HKLM date into HKCU, so at the next
                    ' start the dates match and this prompt is not shown again for the same
                    ' install.
                    If InstallType <> lm_install_type And install_date <> lm_install_date Then
                        Dim from_install As String
                        Dim to_install As String
                        from_install = "Windows PC Only"
                        to_install = "Windows PC Only"
                        If InstallType = "Palm" Then
                            from_install = "Windows PC and Palm OS handheld"
                        ElseIf InstallType = "WM" Then
                            from_install = "Windows PC and Windows Mobile handheld"
                        ElseIf InstallType = "BB" Then
                            from_install = "Windows PC and Blackberry handheld"
                        End If

                        If CStr(regKey.GetValue("install_type", "")) = "Palm" Then
                            to_install = "Windows PC and Palm OS handheld"
                        ElseIf CStr(regKey.GetValue("install_type", "")) = "WM" Then
                            to_install = "Windows PC and Windows Mobile handheld"
                        ElseIf CStr(regKey.GetValue("install_type", "")) = "BB" Then
                            to_install = "Windows PC and Blackberry handheld"
                        End If

                        If MsgBox("IMPORTANT:" & vbNewLine & vbNewLine & "A more recent install or update for InfoSafe Plus has been done." & vbNewLine & vbNewLine & "Do you want to convert from a " & vbNewLine & vbNewLine & from_install & vbNewLine & vbNewLine & "install, to a " & vbNewLine & vbNewLine & to_install & vbNewLine & vbNewLine & "install?", MsgBoxStyle.YesNo, "InfoSafe Updated") = MsgBoxResult.Yes Then
                            reg_found = True
                        Else
                            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\InfoSafe", True)
                            If regKey IsNot Nothing Then
                                regKey.SetValue("install_date", lm_install_date)
                            End If
                        End If

                    Else
                        ' Reached when the type or the date matches. A changed date alone triggers
                        ' a fresh setup, and only for "Palm", "WM" or "BB".
                        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\InfoSafe")
                        If regKey IsNot Nothing Then
                            If lm_install_date <> CStr(regKey.GetValue("install_date", "")) Then
                                If InstallType = "Palm" Or InstallType = "WM" Or InstallType = "BB" Then reg_found = True
                            End If
                        End If
                    End If
                End If
            End If

            ' install_type defaults to "Win" when the HKLM value is absent. If the HKLM key itself
            ' is missing, InstallType keeps its current value and lm_install_date keeps what was
            ' read earlier. The result is set up and written back to HKCU with the HKLM date, so
            ' later starts see the two dates as equal.
            If reg_found Then
                regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\QuareNo\InfoSafe")
                If regKey IsNot Nothing Then
                    InstallType = regKey.GetValue("install_type", "Win")
                    lm_install_date = regKey.GetValue("install_date", "")
                End If

                ' Save install type for possible multi install types
                setup_install_type(InstallType)
                regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe")
                regKey.SetValue("install_type", InstallType)
                regKey.SetValue("install_date", lm_install_date)
            End If


        Catch ex As Exception
            ShowError(ex, "config_registry")
        End Try
    End Sub
    ''' <summary>
    ''' Registers a per-user ODBC data source by writing the registry values the Access driver
    ''' reads. The DSN name is listed under ODBC Data Sources. A key of the same name holds the
    ''' database path (DBQ), the driver DLL from the system folder, and Jet engine settings. Calling
    ''' it again rewrites the same values.
    ''' </summary>
    Public Sub MakeDSN(ByVal sDSN As String, ByVal sDBFile As String)
        'Creates a new DSN to the given access file

        Dim sDB As String
        Dim regKey As Microsoft.Win32.RegistryKey
        Try
            regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\ODBC Data Sources")
            regKey.SetValue(sDSN, "Microsoft Access Driver (*.mdb)")
            regKey.Close()
            regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\" & sDSN)
            regKey.SetValue("DBQ", sDBFile)
            regKey.SetValue("Description", "QuareNo InfoSafe Plus for Palm OS")
            regKey.SetValue("Driver", Environment.SystemDirectory & "\odbcjt32.dll")
            ' don't change Microsoft Access Driver FIL value!
            regKey.SetValue("FIL", "MS Access;")
            regKey.SetValue("DriverId", 25)
            regKey.SetValue("SafeTransactions", 0)
            regKey.SetValue("UID", "")
            regKey.Close()
            regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\" & sDSN & "\Engines\Jet")
            regKey.SetValue("ImplicitCommitSync", "")
            regKey.SetValue("MaxBufferSize", 2048)
            regKey.SetValue("PageTimeout", 5)
            regKey.SetValue("Threads", 3)
            regKey.SetValue("UserCommitSync", "Yes")
            regKey.Close()
        Catch ex As Exception
            ShowError(ex, "MakeDSN")
        End Try
    End Sub
    ''' <summary>
    ''' Reverses MakeDSN. It removes the name from the data source list, where DeleteValue with
    ''' False does nothing if the name is absent, and deletes the DSN key tree only after OpenSubKey
    ''' shows it exists. A DSN that was never made therefore raises no error here.
    ''' </summary>
    Public Sub DeleteDSN(ByVal sDSN As String)
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ODBC\ODBC.INI\ODBC Data Sources", True)
        If regKey IsNot Nothing Then
            regKey.DeleteValue(sDSN, False)
        End If
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ODBC\ODBC.INI\" & sDSN)
        If regKey IsNot Nothing Then
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\ODBC\ODBC.INI\" & sDSN)
        End If
    End Sub
    ''' <summary>
    ''' Prepares the PC side for a handheld type. For "Palm" it creates the DSN on the .mdb and
    ''' copies helper programs from AppPath into dataPath. It then runs the conduit registration and
    ''' the .prc installer through ShellAndWait, so each step starts only after the previous program
    ''' ends, and finally deletes the helpers; the .prc file stays. For "WM" it copies, runs and
    ''' deletes the desktop installer. For "BB" it only shows manual steps. Every type other than
    ''' "Palm" removes the DSN afterwards.
    ''' </summary>
    Public Sub setup_install_type(ByVal install_type As String)
        Dim sDSN As String
        Dim shortFile As String
        Dim sParameters As String
        Dim sPaths As String
        Dim bResult As Boolean
        Dim tmpch As System.Windows.Forms.DialogResult
        Dim tmpch2 As MsgBoxResult
        Try

            sDSN = "InfoSafePlus"
            shortFile = dataPath & "InfoSafePlus.mdb"
            If install_type = "Palm" Then
                MakeDSN(sDSN, shortFile)
                My.Computer.FileSystem.CopyFile(AppPath & "CondReg.exe", dataPath & "CondReg.exe", True)
                My.Computer.FileSystem.CopyFile(AppPath & "CASLcn20.dll", dataPath & "CASLcn20.dll", True)
                MsgBox("The Palm OS hotsync conduit is about to be setup." & vbNewLine & vbNewLine & "Please select the hotsync user you would like InfoSafe Plus to sync with." & vbNewLine & vbNewLine & "If prompted, click Continue to the warning message.", MsgBoxStyle.OkOnly, "InfoSafe - Select Hotsync User")
                If My.Computer.FileSystem.FileExists(dataPath & "CondReg.exe") Then
                    ' Each path is wrapped in double quotes. The folder argument has its trailing
                    ' backslash trimmed, because under the usual Windows argument rules a
                    ' backslash just before the closing quote escapes that quote.
                    sParameters = """" & dataPath & "CondReg.exe"" """ & dataPath.TrimEnd("\"c) & """ -AppName ""InfoSafe"" -CreatorID WISF -Directory ""InfoSafe"""
                    ShellAndWait(sParameters, 1, -1)
                Else
                    MsgBox("The conduit setup utility was not found." & vbNewLine & vbNewLine & "Please install again or contact support.", MsgBoxStyle.OkOnly, "InfoSafe - Missing File")
                End If

                My.Computer.FileSystem.CopyFile(AppPath & "CASLCopy.exe", dataPath & "CASLCopy.exe", True)
                My.Computer.FileSystem.CopyFile(AppPath & "HSAPI.dll", dataPath & "HSAPI.dll", True)
                My.Computer.FileSystem.CopyFile(AppPath & "Instaide.dll", dataPath & "Instaide.dll", True)
                My.Computer.FileSystem.CopyFile(AppPath & "InfoSafe_Installer.prc", dataPath & "InfoSafe_Installer.prc", True)

                If My.Computer.FileSystem.FileExists(dataPath & "CASLCopy.exe") Then
                    ' The wildcard hands the installer every .prc file in dataPath, which at this
                    ' point includes the copied installer package.
                    sParameters = """" & dataPath & "CASLCopy.exe"" -Progress -ApplicationPath """ & dataPath & "*.prc"" -RestartHotSync -HotSyncDir ""InfoSafe"""
                    ShellAndWait(sParameters, 1, -1)
                Else
                    MsgBox("The Palm installer utility was not found." & vbNewLine & vbNewLine & "Please install again or contact support.", MsgBoxStyle.OkOnly, "InfoSafe - Missing File")
                End If

                My.Computer.FileSystem.DeleteFile(dataPath & "CondReg.exe")
                My.Computer.FileSystem.DeleteFile(dataPath & "CASLCopy.exe")
                My.Computer.FileSystem.DeleteFile(dataPath & "HSAPI.dll")
                My.Computer.FileSystem.DeleteFile(dataPath & "Instaide.dll")
                ' This prompt holds the program until the user confirms the handheld has synced,
                ' and config_registry continues only after that.
                MsgBox("Please connect and hotsync your Palm OS handheld now." & vbNewLine & vbNewLine & "AFTER the hotsync completes, click OK.", MsgBoxStyle.OkOnly, "InfoSafe - Hotsync Now")
            ElseIf install_type = "WM" Then
                MsgBox("The Windows Mobile handheld software is about to be installed." & vbNewLine & vbNewLine & "Please connect your handheld, let it synchronize, then click OK." & vbNewLine & vbNewLine & "After the installation completes, you will need to disconnect and" & vbNewLine & "reconnect the handheld in order to transfer the data over.", MsgBoxStyle.OkOnly, "InfoSafe - Connect Handheld")
                If My.Computer.FileSystem.FileExists(AppPath & "winmobile_desktop.exe") Then
                    sPaths = dataPath & "winmobile_desktop.exe"
                    My.Computer.FileSystem.CopyFile(AppPath & "winmobile_desktop.exe", sPaths, True)
                    ShellAndWait(sPaths, 1, -1)
                    My.Computer.FileSystem.DeleteFile(sPaths)
                Else
                    MsgBox("The Windows Mobile installer was not found." & vbNewLine & vbNewLine & "Please install again or contact support.", MsgBoxStyle.OkOnly, "InfoSafe - Missing File")
                End If
            ElseIf install_type = "BB" Then
                Dim msg As String
                msg = "To install the device software, connect your BlackBerry to your desktop, then:" & vbNewLine & vbNewLine
                msg &= "1. Launch the BlackBerry Desktop Manager" & vbNewLine & "2. BACKUP your device using the Backup / Restore feature" & vbNewLine
                msg &= "3. Double-click the Application Loader icon" & vbNewLine
                msg &= "4. Click Next in the Application Loader Wizard" & vbNewLine & "5. Click the Add button and browse to select / open this file:" & vbNewLine
                msg &= "    " & AppPath & "InfoSafe".ToLower & ".alx" & vbNewLine & "6. Click Next and InfoSafe will be installed on the device"
                msg &= vbNewLine & vbNewLine & "To setup synchronization for the Blackberry:" & vbNewLine & vbNewLine
                msg &= "1. Start the Blackberry Desktop Manager" & vbNewLine & "2. Double-click the Synchronization icon" & vbNewLine
                msg &= "3. Make sure the 'Execute Add-in actions' box is checked" & vbNewLine & "4. Click the Configuration tab" & vbNewLine
                msg &= "5. Click the Configure Add-ins button" & vbNewLine & "6. Make sure the QuareNo InfoSafe item is checked"
                MsgBox(msg, MsgBoxStyle.OkOnly, "InfoSafe - Blackberry Installation Instructions")
            End If
            If install_type <> "Palm" Then DeleteDSN(sDSN)

        Catch ex As Exception
            ShowError(ex, "setup_install_type")
        End Try
    End Sub

    ''' <summary>
    ''' The synchronizer path is read from an HKLM value. A missing key or value leaves the path
    ''' empty, which FileExists reports as not found, so the missing-file message is shown. Before
    ''' launching, it sets sync_now to "yes" under the program's HKCU key, then waits until the
    ''' synchronizer exits.
    ''' </summary>
    Public Sub sync_wm_now()
        Dim synchro_app As String = ""
        Dim regKey As Microsoft.Win32.RegistryKey

        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows CE Services\AutoStartOnConnect")
        If regKey IsNot Nothing Then
            synchro_app = regKey.GetValue("QuareNo Sync", "")
        End If
        If My.Computer.FileSystem.FileExists(synchro_app) Then
            MsgBox("The Windows Mobile synchronizer is about to run." & vbNewLine & vbNewLine & "Please connect your handheld, then click OK.", MsgBoxStyle.OkOnly, "Connect Handheld")

            regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe")
            If regKey IsNot Nothing Then
                regKey.SetValue("sync_now", "yes")
            End If

            ShellAndWait(synchro_app, 1, -1)

        Else
            MsgBox("The Windows Mobile synchronizer was not found." & vbNewLine & vbNewLine & "Please install again or contact support.", MsgBoxStyle.OkOnly, "InfoSafe - Missing File")
        End If
    End Sub

    ''' <summary>
    ''' The mutex name is visible to every process in the session, and createdNew is True only in
    ''' the process that created it. That process releases ownership at once but keeps the object in
    ''' instanceMutex, which keeps the name alive. A later process gets createdNew False, shows a
    ''' message and ends through End.
    ''' </summary>
    Public Sub check_single_instance()
        Dim m As System.Threading.Mutex
        ' If you press ctrl+shift+Del in task manager and Switch Off the process then re trying to start the application comes in a blank.
        ' This Block of code solve this problem....
        Dim createdNew As Boolean
        m = New System.Threading.Mutex(True, "QuareNo-InfoSafe", createdNew)
        ' Kept for the program's life: once collected, the mutex is gone and a second copy starts.
        instanceMutex = m
        If createdNew Then
            m.ReleaseMutex()
        Else
            MessageBox.Show("A previous instance of InfoSafe Plus is already running.")
            End
        End If
    End Sub
    ''' <summary>
    ''' Returns position 3 of the first row whose REC_STATUS is not 2 and whose [Key] matches, or ""
    ''' when there is none. There is no Try, so a query error, or a DBNull value that GetString
    ''' cannot convert, reaches the caller.
    ''' </summary>
    Public Function get_pref(ByVal table As String, ByVal key As String) As String
        Dim da_local As New OleDb.OleDbCommand
        Dim dr1 As OleDb.OleDbDataReader
        da_local.Connection = con
        da_local.CommandText = "SELECT * FROM " & table & " WHERE [REC_STATUS]<>2 AND [Key]='" & VB.Replace(key, "'", "''") & "'"
        dr1 = da_local.ExecuteReader()
        If dr1.HasRows Then
            dr1.Read()
            get_pref = dr1.GetString(3)
        Else
            get_pref = ""
        End If
        dr1.Close()
        da_local.Dispose()
    End Function

    ''' <summary>
    ''' Status values in use: a new key is inserted with REC_ID 0 and REC_STATUS 8. An existing row
    ''' keeps 8 if it has it and otherwise becomes 4. For example, a row at 0 becomes 4, while a row
    ''' still at 8 stays 8 through any number of edits. Equal old and new values skip all database
    ''' work.
    ''' </summary>
    Public Sub save_pref(ByVal table As String, ByVal key As String, ByRef oldval As String, ByRef newval As String)
        'this routine digs out rec_id, rec_status for the key value
        ' if status = "newrec" then preserve it after an update
        ' all other statuses become "updrec" to flag them as needing an update
        ' updates need to be done only on updrecs
        Try
            If Not (oldval = newval) Then
                Dim num As Integer
                Dim status As Short = 8
                Dim SQLStr, stype As String
                Dim da_local As OleDb.OleDbCommand
                Dim dr1 As OleDb.OleDbDataReader
                ' Quotes are doubled before both the lookup and the write, so keys and values
                ' containing apostrophes fit inside the SQL literals.
                newval = VB.Replace(newval, "'", "''")
                key = VB.Replace(key, "'", "''")
                da_local = New OleDb.OleDbCommand
                da_local.Connection = con
                da_local.CommandText = "SELECT * FROM " & table & " WHERE [REC_STATUS]<>2 AND [Key]='" & key & "'"
                dr1 = da_local.ExecuteReader()
                If dr1.HasRows Then
                    dr1.Read()
                    stype = "update"
                    status = dr1.GetInt16(1)
                    If status <> 8 Then
                        status = 4
                    End If
                Else
                    stype = "add"
                End If
                ' The reader is closed before the write, which uses a new command on the same
                ' connection.
                dr1.Close()
                If stype = "add" Then
                    SQLStr = "INSERT INTO " & table & " (REC_ID,REC_STATUS,[Key],[PrefStr]) VALUES (0," & status & ",'" & key & "','" & newval & "')"
                Else
                    SQLStr = "UPDATE " & table & " SET REC_STATUS='" & status & "', [PrefStr]='" & newval & "' WHERE [Key]='" & key & "'"
                End If

                da_local = New OleDb.OleDbCommand(SQLStr, con)
                num = da_local.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ShowError(ex, "save_pref")
        End Try
    End Sub
    ''' <summary>
    ''' Returns a title whose CreateKey value is not yet a [Key] in the table, appending #2, #3 and
    ''' so on. A "#" among the last four characters, that is at a position greater than length - 5,
    ''' is treated as an earlier suffix and cut off first: "Bank#3" (# at 5, length 6) becomes
    ''' "Bank". If rows for "Bank" and "Bank#2" exist, the loop ends on "Bank#3". Rows of any
    ''' REC_STATUS count, including 2. The ByRef argument receives the same result, and Nothing
    ''' comes back unchanged.
    ''' </summary>
    Public Function CheckForDupe(ByRef tmpTitle As String, ByVal table As String) As String
        Dim dup As Integer
        Dim newval As String
        Dim da_local As OleDb.OleDbCommand
        Dim dr1 As OleDb.OleDbDataReader
        Dim myTitle As String
        'this routine checks for duplicate titles and adds #index to
        ' it if found
        If tmpTitle IsNot Nothing Then
            dup = InStr(tmpTitle, "#", CompareMethod.Text)
            If dup > tmpTitle.Length - 5 And dup > 0 Then
                tmpTitle = tmpTitle.Substring(0, dup - 1)
            End If
            myTitle = tmpTitle
            newval = CreateKey(tmpTitle)
            dup = 2
            da_local = New OleDb.OleDbCommand
            da_local.Connection = con
            da_local.CommandText = "SELECT * FROM " & table & " WHERE [Key]='" & VB.Replace(newval, "'", "''") & "'"
            dr1 = da_local.ExecuteReader()
            While dr1.HasRows
                tmpTitle = myTitle & "#" & Format(dup, "0")
                newval = CreateKey(tmpTitle)
                dup = dup + 1
                dr1.Close()
                da_local.CommandText = "SELECT * FROM " & table & " WHERE [Key]='" & VB.Replace(newval, "'", "''") & "'"
                dr1 = da_local.ExecuteReader()
            End While
            dr1.Close()
        End If
        CheckForDupe = tmpTitle
    End Function
    Public Sub OpenWebSite(ByRef handle As Integer, ByRef webpage As String)
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' the desktop's opener takes an address without a scheme for a file; in double
                ' quotes the address is one argument (Mono reads a ' in it as a quote)
                System.Diagnostics.Process.Start("xdg-open", Chr(34) & If(webpage Like "*://*" Or webpage Like "mailto:*", webpage, "http://" & webpage) & Chr(34))
            Else
                ' On other platforms the text goes straight to Process.Start, which opens it
                ' through the shell's association for that address or file.
                System.Diagnostics.Process.Start(webpage)
            End If
        Catch ex As Exception
            ShowError(ex, "OpenWebSite")
        End Try

    End Sub
    ''' <summary>
    ''' Replaces every double quote and then every single quote in txt with "?", one character per
    ''' loop pass, stopping when neither remains. dT starts at 1 only so the loop body runs at least
    ''' once. For example, a"b'c becomes a?b?c, and an empty string comes back unchanged.
    ''' </summary>
    Public Function FixQuote(ByVal txt As String) As String
        Dim dT As Integer
        Dim i2 As Integer
        Dim ln As Integer
        Dim tmpdb As String
        Try

            dT = 1
            While dT <> 0 Or i2 <> 0
                dT = InStr(txt, Chr(34))
                i2 = InStr(txt, Chr(39))
                ln = Len(txt)
                If dT <> 0 Then
                    tmpdb = Left(txt, dT - 1) + "?" + Right(txt, (ln - dT))
                    txt = tmpdb
                ElseIf i2 <> 0 Then
                    tmpdb = Left(txt, i2 - 1) + "?" + Right(txt, (ln - i2))
                    txt = tmpdb
                End If
            End While
            FixQuote = txt
        Catch ex As Exception
            ShowError(ex, "FixQuote")
            FixQuote = txt
        End Try
    End Function
    ''' <summary>
    ''' Returns the text between the first Tag at or after position start and the next closing tag,
    ''' made by turning every "&lt;" in Tag into "&lt;/". Matching ignores case, and only &amp;amp;
    ''' is turned back into &amp;; other entities stay as they are. With Tag "&lt;n&gt;", start 1
    ''' and text "&lt;n&gt;a &amp;amp; b&lt;/n&gt;", the result is "a &amp; b". Only the exact tag
    ''' text is found, so an opening tag that carries attributes does not match.
    ''' </summary>
    Public Function xml_strip(ByRef start As Short, ByRef Tag As String, ByRef xml_text As String) As String
        Dim ix1 As Integer
        Dim ix2 As Integer
        Dim tmpVal As String

        ix1 = InStr(start, xml_text, Tag, CompareMethod.Text)
        ix2 = InStr(ix1, xml_text, Replace(Tag, "<", "</"), CompareMethod.Text)
        tmpVal = Replace(Mid(xml_text, ix1 + Len(Tag), ix2 - ix1 - Len(Tag)), "&amp;", "&")
        xml_strip = tmpVal
    End Function
    ''' <summary>
    ''' Splits at the last space: "First Last" becomes "Last, First", and "First Middle Last"
    ''' becomes "Last, First Middle". Names of two characters or fewer, or with no space, come back
    ''' unchanged.
    ''' </summary>
    Public Function LastFirst(ByRef name As String) As String
        On Error Resume Next
        Dim retstr As String
        Dim iSpace As Integer
        If Len(name) > 2 And InStr(1, name, " ") > 0 Then
            iSpace = InStrRev(name, " ")
            LastFirst = Right(name, Len(name) - iSpace) & ", " & Left(name, iSpace - 1)
            Exit Function
        Else
            retstr = name
        End If
        LastFirst = retstr
    End Function
    ''' <summary>
    ''' Builds one RTF line, bold label, tab, value and \line, for a non-empty field, and "" for an
    ''' empty one so empty fields add nothing. Backslashes are escaped before the braces, since
    ''' doing braces first would double the backslashes they add. Newlines become \line\tab so
    ''' continuation lines stay indented. For example, label "Note" with field "a{b}" gives \b
    ''' Note:\b0\tab a\{b\}\line.
    ''' </summary>
    Public Function rtf_field(ByRef lbl As String, ByRef fld As String) As String
        Dim rstr As String
        If fld <> "" Then
            fld = VB.Replace(fld, "\", "\\")
            fld = VB.Replace(fld, "}", "\}")
            fld = VB.Replace(fld, "{", "\{")
            fld = VB.Replace(fld, CR, "\line\tab ")
            rstr = "\b " & lbl & ":\b0\tab " & fld & "\line"
        Else
            rstr = ""
        End If
        rtf_field = rstr
    End Function

    ''' <summary>
    ''' Waits sngDelay seconds while still pumping UI messages. Timer counts seconds since midnight,
    ''' so a reading below the start value means midnight has passed and the end moves back one day.
    ''' Starting at 86398 with a delay of 5, the end of 86403 becomes 3 after midnight. The loop
    ''' keeps the CPU busy for the whole wait.
    ''' </summary>
    Public Sub subDelay(ByRef sngDelay As Integer)
        Dim sngStopTime As Double
        Dim sngTimer As Double
        Dim sngEndTime As Double

        sngStopTime = Microsoft.VisualBasic.DateAndTime.Timer
        sngEndTime = sngStopTime + sngDelay
        Do
            sngTimer = Microsoft.VisualBasic.DateAndTime.Timer
            If sngTimer < sngStopTime Then
                sngEndTime = sngStopTime + sngDelay - 24 * 60 * 60
            End If
            System.Windows.Forms.Application.DoEvents()
        Loop While sngTimer < sngEndTime
    End Sub
    ''' <summary>
    ''' Shifts each character's code up by 50 plus its 1-based position, so "01" becomes Chr(99)
    ''' &amp; Chr(101), which is "ce". date_decode reverses this exactly.
    ''' </summary>
    Public Function date_encode(ByRef dt As String) As String
        Dim s1 As String
        Dim num As Integer
        s1 = ""
        For num = 1 To Len(dt)
            s1 = s1 & Chr(Asc(Mid(dt, num, 1)) + 50 + num)
        Next
        date_encode = s1
    End Function

    ''' <summary>
    ''' Subtracts the same 50-plus-position shift that date_encode adds. An empty input gives "",
    ''' which check_exp_date reads as no stored date.
    ''' </summary>
    Public Function date_decode(ByRef dt As String) As String
        Dim s1 As String
        Dim num As Integer
        s1 = ""
        If dt.Length > 0 Then
            For num = 1 To dt.Length
                s1 = s1 & Chr(Asc(Mid(dt, num, 1)) - 50 - num)
            Next
        End If
        date_decode = s1
    End Function
    ''' <summary>
    ''' Builds a report from the calling routine's name, the exception type, the message and the
    ''' stack trace, followed by contact text and the path of the log file. It appends the report to
    ''' the log through LogError, then shows it in a message box. The Try blocks in this module
    ''' route their errors here.
    ''' </summary>
    Public Sub ShowError(ByRef MyError As Exception, ByRef MyFunction As String)

        Dim sLine As String = New String("-"c, 50)

        sLine = vbNewLine & sLine & vbNewLine
        Dim msgToShow As New System.Text.StringBuilder()

        ' Add Error Message
        msgToShow.Append("Error in: " & MyFunction)
        msgToShow.Append(sLine)

        ' Add Exception Type
        msgToShow.Append("Exception Type")
        msgToShow.Append(sLine)
        msgToShow.Append(MyError.GetType.ToString() & vbNewLine & vbNewLine)

        ' Add Message
        msgToShow.Append("Message")
        msgToShow.Append(sLine)
        msgToShow.Append(MyError.Message & vbNewLine & vbNewLine)

        ' Add Stack Trace
        msgToShow.Append("Stack Trace")
        msgToShow.Append(sLine)
        msgToShow.Append(MyError.StackTrace)
        msgToShow.Append(vbNewLine & vbNewLine & "If you continue to get this error, check online for support at:" & vbNewLine & "http://www.quareno.com" & vbNewLine & vbNewLine & "If a solution cannot be found online, then e-mail tech support at:" & vbNewLine & "support@quareno.com.")
        msgToShow.Append(vbNewLine & vbNewLine & "When you contact support, please attach and send this file:" & vbNewLine & dataPath & "errorlog.txt")

        LogError(msgToShow.ToString)

        ' Show Message Box
        System.Windows.Forms.MessageBox.Show(msgToShow.ToString, "Error Exception Occurred")

    End Sub

    ''' <summary>
    ''' Trace normally starts with only its default listener, so the first call in a process sees
    ''' fewer than two listeners. That call creates errorlog.txt in dataPath, replacing any earlier
    ''' file, adds a file listener with AutoFlush on, and writes a header once. Later calls in the
    ''' same process only append an entry stamped with the local date and time.
    ''' </summary>
    Public Sub LogError(ByVal message As String)
        If System.Diagnostics.Trace.Listeners.Count() < 2 Then
            Dim debugStream As IO.FileStream = IO.File.Create(dataPath & "errorlog.txt")
            Dim debugListener As New System.Diagnostics.TextWriterTraceListener(debugStream)
            System.Diagnostics.Trace.AutoFlush = True
            System.Diagnostics.Trace.Listeners.Add(debugListener)
            System.Diagnostics.Trace.WriteLine("Application: InfoSafe Plus" & vbNewLine)
            If registered Then
                System.Diagnostics.Trace.WriteLine("User ID: " & regName)
                System.Diagnostics.Trace.WriteLine("Registration Code: " & vbNewLine)
            Else
                System.Diagnostics.Trace.WriteLine("** UNREGISTERED COPY **" & vbNewLine)
            End If
            System.Diagnostics.Trace.WriteLine("Version: 6.5.1" & vbNewLine)
            System.Diagnostics.Trace.WriteLine("Platform: " & InstallType & vbNewLine)
            System.Diagnostics.Trace.WriteLine("Data Path: " & dataPath & vbNewLine)
            System.Diagnostics.Trace.WriteLine("Program Path: " & AppPath)
        End If
        System.Diagnostics.Trace.WriteLine(vbNewLine & vbNewLine & "Error Date: " & Format(Now, "MMM-dd-yyyy") & "  " & Format(Now, "HH:mm"))
        System.Diagnostics.Trace.WriteLine("Error Information:")
        System.Diagnostics.Trace.WriteLine(message)
    End Sub

    Public Sub show_trial_info()
        frmNag.ShowDialog()
    End Sub

    ''' <summary>
    ''' Replaces the stored registration row. If live rows exist on a "Win" install, every row is
    ''' deleted. On other installs, rows still at status 8 are deleted and every remaining row is
    ''' set to 2, the same value the delete routines use. One row is then inserted with REC_ID 0 and
    ''' status 8, or 0 for "Win", with the code in [Key] and the user ID in [UserName].
    ''' </summary>
    Public Sub save_reg_code(ByVal userIDstr As String, ByVal fRegCode As String, ByVal table As String)
        Dim da_local As OleDb.OleDbCommand
        Dim dr1 As OleDb.OleDbDataReader
        Dim num As Integer
        Dim rec_status As String
        num = 0
        da_local = New OleDb.OleDbCommand
        da_local.Connection = con
        da_local.CommandText = "SELECT * FROM " & table & " WHERE REC_STATUS <> 2"
        dr1 = da_local.ExecuteReader()
        If dr1.HasRows Then
            dr1.Close()
            If InstallType <> "Win" Then
                da_local.CommandText = "DELETE FROM " & table & " WHERE [REC_STATUS]=8"
                num = da_local.ExecuteNonQuery
                da_local.CommandText = "UPDATE " & table & " SET [REC_STATUS]=2"
                num = da_local.ExecuteNonQuery
            Else
                da_local.CommandText = "DELETE FROM " & table
                num = da_local.ExecuteNonQuery
            End If
        Else
            dr1.Close()
        End If

        rec_status = "8"
        If InstallType = "Win" Then
            rec_status = "0"
        End If
        da_local.CommandText = "INSERT INTO " & table & " (REC_ID,REC_STATUS,[Key],[UserName]) VALUES (0," & rec_status & ",'" & Replace(fRegCode, "'", "''") & "','" & Replace(userIDstr, "'", "''") & "')"
        num = da_local.ExecuteNonQuery

    End Sub

    ''' <summary>
    ''' Stored as the "password" preference. Because the literal "oldval" is passed as the old
    ''' value, save_pref writes unless the new password is exactly that text.
    ''' </summary>
    Public Sub save_password(ByVal table As String, ByVal password As String)
        save_pref(table, "password", "oldval", password)
    End Sub

    ''' <summary>
    ''' Counts every row in the table, including rows whose REC_STATUS is 2.
    ''' </summary>
    Public Function count_records(ByVal table As String) As Integer
        Dim da_local As New OleDb.OleDbCommand
        da_local.Connection = con
        da_local.CommandText = "Select Count(*) As TotalRecs FROM " & table
        count_records = CInt(da_local.ExecuteScalar)
        da_local.Dispose()
    End Function
    ''' <summary>
    ''' Writes left, top, width, height and "max" or "normal" to the Form section of the INI file.
    ''' The bounds are whatever the form reports at the moment of the call.
    ''' </summary>
    Public Sub SaveFormPosition(ByRef f As System.Windows.Forms.Form)
        Dim pstate As String
        pstate = "normal"
        If f.WindowState = System.Windows.Forms.FormWindowState.Maximized Then pstate = "max"
        result = WriteINI("Form", "Left", Format(f.Left), INIfile)
        result = WriteINI("Form", "Top", Format(f.Top), INIfile)
        result = WriteINI("Form", "Width", Format(f.Width), INIfile)
        result = WriteINI("Form", "Height", Format(f.Height), INIfile)
        result = WriteINI("Form", "State", pstate, INIfile)
    End Sub
    ''' <summary>
    ''' Applies the saved values only when a State entry exists, so the first run keeps the form's
    ''' own start position. A left or top value below -10 is reset to 0, which brings back a window
    ''' saved off-screen. Width and height fall back to 800 and 600 when absent.
    ''' </summary>
    Public Sub RestoreFormPosition(ByRef f As System.Windows.Forms.Form)
        Dim pstate As String
        pstate = ReadINI("Form", "State", "", INIfile)
        If pstate <> "" Then
            f.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            f.Left = CInt(ReadINI("Form", "Left", "0", INIfile))
            If f.Left < -10 Then f.Left = 0
            f.Top = CInt(ReadINI("Form", "Top", "0", INIfile))
            If f.Top < -10 Then f.Top = 0
            f.Width = CInt(ReadINI("Form", "Width", "800", INIfile))
            f.Height = CInt(ReadINI("Form", "Height", "600", INIfile))
            If pstate = "max" Then
                f.WindowState = System.Windows.Forms.FormWindowState.Maximized
            Else
                f.WindowState = System.Windows.Forms.FormWindowState.Normal
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads one value into a 255-character buffer filled with Chr(0). The API returns the number
    ''' of characters it copied, and that count trims the buffer. A missing key or file yields
    ''' default_val through the API itself, and a value longer than the buffer comes back cut short.
    ''' If an exception is caught, default_val is returned.
    ''' </summary>
    Public Function ReadINI(ByRef AppTitle As String, ByRef KeyTitle As String, ByRef default_val As String, ByRef Filename As String) As String

        Dim entry As String
        Try
            Dim length As Integer
            entry = New String(CChar(Chr(0)), 255)
            length = GetPrivateProfileString(AppTitle, KeyTitle, default_val, entry, Len(entry), Filename)
            ReadINI = entry.Substring(0, length)
        Catch ex As Exception
            ShowError(ex, "ReadINI")
            ReadINI = default_val
        End Try
    End Function
    ''' <summary>
    ''' Returns the API result, which is nonzero on success; any value other than 1 shows a message.
    ''' If an exception is caught, the function returns 0, the default for Short.
    ''' </summary>
    Public Function WriteINI(ByRef AppTitle As String, ByRef KeyTitle As String, ByRef Entry As String, ByRef Filename As String) As Short
        Try

            Dim i As Short
            i = CShort(WritePrivateProfileString(AppTitle, KeyTitle, Entry, Filename))
            If i <> 1 Then
                MsgBox("An error occurred while writing to the ini file.")
            End If
            WriteINI = i
        Catch ex As Exception
            ShowError(ex, "WriteINI")
        End Try
    End Function
    ''' <summary>
    ''' Sets registered when Code matches calc_code for one of several forms of ID, tried in turn.
    ''' The forms are: ID as given, trimmed, upper-cased, lower-cased, and finally a fixed literal.
    ''' An ID longer than 10 characters is cut to its first 5 plus its last 5, so a 16-character ID
    ''' keeps characters 1-5 and 12-16. Both sides are compared as zero-padded five-digit text, so
    ''' "123" and "00123" match the same checksum. A Code whose Val is 0 or less skips every check.
    ''' </summary>
    Public Sub check_reg_code(ByRef ID As String, ByRef Code As String)
        Dim tmpkey As String
        Dim code1 As String
        Dim regKey As Microsoft.Win32.RegistryKey

        registered = False
        If CInt(Val(Code)) > 0 Then
            tmpkey = ID
            If Len(tmpkey) > 10 Then
                tmpkey = Left(tmpkey, 5) & Right(tmpkey, 5)
            End If
            code1 = Format(calc_code(tmpkey), "00000")
            If Format(calc_code(tmpkey), "00000") = Format(CInt(Code), "00000") Then
                registered = True
            Else
                tmpkey = Trim(ID)
                If Len(tmpkey) > 10 Then
                    tmpkey = Left(tmpkey, 5) & Right(tmpkey, 5)
                End If
                If Format(calc_code(tmpkey), "00000") = Format(CInt(Code), "00000") Then
                    registered = True
                Else
                    tmpkey = UCase(tmpkey)
                    If Format(calc_code(tmpkey), "00000") = Format(CInt(Code), "00000") Then
                        registered = True
                    Else
                        tmpkey = LCase(tmpkey)
                        If Format(calc_code(tmpkey), "00000") = Format(CInt(Code), "00000") Then
                            registered = True
                        Else
                            tmpkey = "GaldeRia"
                            If Format(calc_code(tmpkey), "00000") = Format(CInt(Code), "00000") Then
                                registered = True
                            End If
                        End If
                    End If
                End If
            End If

        End If
        ' On success the name and code are copied to regName and regCode, and the register and
        ' purchase menu items are hidden. The stored trial date is blanked, and option_e under
        ' HKCU is set to "0"; check_exp_date sets it to "1" on expiry.
        If registered Then
            regName = ID
            regCode = Code
            MainForm.mnuRegister.Visible = False
            MainForm.mnuPurchase.Visible = False
            result = WriteINI("Main", "Parameter1", "", INIfile)
            regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe")
            If regKey IsNot Nothing Then
                regKey.SetValue("option_e", "0")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles the trial for unregistered copies. With no stored date, the expiry is set 14 days
    ''' ahead and saved encoded in Parameter1, and nothing is checked on that run. With a stored
    ''' date, the copy counts as expired unless one of the three tests below holds. An expired copy
    ''' sets option_e to "1", hides the splash and opens the registration form modally. While
    ''' registered stays False, the window title marks the copy as an evaluation.
    ''' </summary>
    Public Sub check_exp_date()
        Dim tempday As String
        Dim x, n As Integer
        Dim mon, yr As Integer
        Dim monarray(11) As Integer
        Dim regKey As Microsoft.Win32.RegistryKey
        If Not registered Then
            fExpDate = date_decode(ReadINI("Main", "Parameter1", "", INIfile))
            If fExpDate = "" Then

                monarray(0) = 31
                monarray(1) = 28
                monarray(2) = 31
                monarray(3) = 30
                monarray(4) = 31
                monarray(5) = 30
                monarray(6) = 31
                monarray(7) = 31
                monarray(8) = 30
                monarray(9) = 31
                monarray(10) = 30
                monarray(11) = 31
                ' Adds 14 days by hand using the month table, where February is always 28. On day
                ' 25 of a 31-day month n becomes 39, so the expiry becomes day 8 of the next
                ' month. Month 13 wraps to January of the next year. Fourteen days never cross
                ' more than one month boundary.
                n = VB.Day(Now) + 14
                If n > monarray(Month(Now) - 1) Then
                    mon = Month(Now) + 1
                    n = n - monarray(Month(Now) - 1)
                Else
                    mon = Month(Now)
                End If
                yr = Year(Now)
                If mon = 13 Then
                    mon = 1
                    yr = yr + 1
                End If
                fExpDate = Format(mon, "00") & "/" & Format(n, "00") & "/" & Format(yr, "0000")
                tempday = date_encode(fExpDate)
                result = WriteINI("Main", "Parameter1", tempday, INIfile)
            Else
                ' Splits the "mm/dd/yyyy" text at its first and last "/" and converts the month,
                ' day and year parts with Val.
                mon = Val(Left(fExpDate, InStr(fExpDate, "/") - 1))
                n = Val(Mid(fExpDate, InStr(fExpDate, "/") + 1, InStrRev(fExpDate, "/") - InStr(fExpDate, "/")))
                yr = Val(Mid(fExpDate, InStrRev(fExpDate, "/") + 1))
                ' Traced with an expiry of month 4, day 8 in the current year. On day 5 of month
                ' 4, the first test clears expired because 8 >= 5. On day 30 of month 3, the
                ' second test clears it because 4 = 3 + 1 and 8 <= 30. On day 9 of month 4, no
                ' test holds, so expired stays 1. The third test covers a start in December with a
                ' January expiry in the following year.
                expired = 1 'assume unless
                If mon = Month(Now) And n >= VB.Day(Now) And yr = Year(Now) Then expired = 0
                If mon > 1 And mon = (Month(Now) + 1) And n <= (VB.Day(Now)) And yr = Year(Now) Then expired = 0
                If mon = 1 And Month(Now) = 12 And n <= (VB.Day(Now)) And yr = Year(Now) + 1 Then expired = 0
                If expired = 1 Then
                    regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe")
                    If regKey IsNot Nothing Then
                        regKey.SetValue("option_e", "1")
                    End If
                    frmSplash.Hide()
                    result = MsgBox("InfoSafe Plus trial period exceeded." & CR & CR & "Please visit www.quareno.com to purchase." & CR & CR & "After purchasing, enter the registration code provided" & CR & "to unlock the full version.", MsgBoxStyle.OkOnly, "InfoSafe Plus - Expired")
                    frmRegister.ShowDialog()
                End If
            End If
            If Not registered Then
                MainForm.Text = "InfoSafe Plus - PC Companion (Evaluation Version)"
            End If
        End If
    End Sub
End Module
