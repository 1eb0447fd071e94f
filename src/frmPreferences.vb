' Shows the stored preferences in an options dialog and stores them again on save. Load reads each
' preference with get_pref into the check boxes and text boxes, keeps what the form then shows in
' the orig_ fields, and sets the sync-mode combo from a registry value. Save checks the four
' numeric entries and then passes each new value to save_pref along with its orig_ value. It then
' updates the global limits and the idle timer, and writes the sync mode to the registry. Save
' relies on Load having filled the orig_ fields first.
Imports Microsoft.Win32
Friend Class frmPreferences
    Inherits System.Windows.Forms.Form
	' Used to indicate original state of form
	Private orig_confdel As String
    Private orig_backup As String
    Private orig_delsec As String
    Private orig_delatt As String
    Private orig_destatt As String
    Private orig_lockmin As String

    ''' <summary>
    ''' Cancel stores nothing, so the preferences, the globals and the registry keep the state they
    ''' had when the dialog opened.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Try
			' All four entries are checked before anything is stored, so one bad entry saves
			' nothing. Val reads only leading digits ("12abc" gives 12) and gives 0 for empty
			' text, so text with any other character is refused too: what is stored is digits
			' alone, which the CInt calls below and at start read as Val does.
			If txtDelay.Text Like "*[!0-9]*" Or Val(txtDelay.Text) < 2 Or Val(txtDelay.Text) > 99 Then
				MsgBox("Delay value must be from 2 to 99 seconds.", MsgBoxStyle.OkOnly, "Input Error")
				Exit Sub
			End If

			If txtAttempts.Text Like "*[!0-9]*" Or Val(txtAttempts.Text) < 2 Or Val(txtAttempts.Text) > 99 Then
				MsgBox("Attempts before delay must be from 2 to 99.", MsgBoxStyle.OkOnly, "Input Error")
				Exit Sub
			End If

			If txtDestroy.Text Like "*[!0-9]*" Or Val(txtDestroy.Text) < 3 Or Val(txtDestroy.Text) > 99 Then
				MsgBox("Attempts before destroying data must be from 3 to 99.", MsgBoxStyle.OkOnly, "Input Error")
				Exit Sub
			End If

			If txtLock.Text Like "*[!0-9]*" Or Val(txtLock.Text) < 2 Or Val(txtLock.Text) > 999 Then
                MsgBox("Inactivity timeout value must be from 2 to 999 minutes.", MsgBoxStyle.OkOnly, "Input Error")
                Exit Sub
            End If

            ' Save Global Options
            save_pref("InfoSafePrefs", "confirm_del", orig_confdel, CInt(chkDelete.Checked))
            save_pref("InfoSafePrefs", "backup_DBs", orig_backup, chkBackup.CheckState)
            save_pref("InfoSafePrefs", "delsec", orig_delsec, txtDelay.Text)
            save_pref("InfoSafePrefs", "delatt", orig_delatt, txtAttempts.Text)
            save_pref("InfoSafePrefs", "destatt", orig_destatt, txtDestroy.Text)
            save_pref("InfoSafePrefs", "lock", orig_lockmin, txtLock.Text)

            ' Save Global options to re-enforce password attempts / inactivity lock / etc.
            delsec = CInt(txtDelay.Text)
            delatt = CInt(txtAttempts.Text)
            destatt = CInt(txtDestroy.Text)
            lockmin = CInt(txtLock.Text)
            ' Minutes are turned into milliseconds, so 15 gives 900000. The upper limit of 999
            ' gives 59,940,000, which fits in an Integer.
            MainForm.cmpIdleTimer.SystemInterval = lockmin * 60 * 1000

            Dim sync_mode As String
            sync_mode = "normal"
            ' Combo index 0, and -1 when nothing is selected, both keep "normal". Indexes 1 to 3
            ' map to the strings that Load maps back.
            If cboSyncMode.SelectedIndex = 1 Then
                sync_mode = "pc_overwrites"
            End If
            If cboSyncMode.SelectedIndex = 2 Then
                sync_mode = "device_overwrites"
            End If
            If cboSyncMode.SelectedIndex = 3 Then
                sync_mode = "disabled"
            End If
            Dim oKey As Microsoft.Win32.RegistryKey
            ' CreateSubKey opens the key or creates it, so the first save also works when the key
            ' does not exist yet.
            oKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe")
            oKey.SetValue("sync_mode", sync_mode)
            oKey.Close()

        Catch excep As Exception
			ShowError(excep, "cmdSave_Click")
		End Try
		' Closed here, not in a Finally: a refused entry leaves by Exit Sub and keeps the dialog
		' open with the user's edits, to be corrected.
		Me.Close()
	End Sub
	
	Private Sub frmPreferences_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			Dim pref_value As String = ""
			
			' Get current global options values
			pref_value = get_pref("InfoSafePrefs", "confirm_del")
			' An empty result leaves the control at its designer default, and the orig_ fields
			' below then record that default.
			If pref_value <> "" Then chkDelete.Checked = CBool(pref_value)
			
			pref_value = get_pref("InfoSafePrefs", "backup_DBs")
			If pref_value <> "" Then chkBackup.Checked = CBool(pref_value)
			
			pref_value = get_pref("InfoSafePrefs", "delsec")
			If pref_value <> "" Then txtDelay.Text = pref_value
			
			pref_value = get_pref("InfoSafePrefs", "delatt")
			If pref_value <> "" Then txtAttempts.Text = pref_value
			
			pref_value = get_pref("InfoSafePrefs", "destatt")
			If pref_value <> "" Then txtDestroy.Text = pref_value
			
			pref_value = get_pref("InfoSafePrefs", "lock")
			If pref_value <> "" Then txtLock.Text = pref_value
			
            ' The originals are taken after the stored values are applied, so they match what the
            ' user first sees.
            orig_confdel = Format(chkDelete.Checked, "0")
            orig_backup = Format(chkBackup.Checked, "0")
            orig_delsec = txtDelay.Text
            orig_delatt = txtAttempts.Text
            orig_destatt = txtDestroy.Text
            orig_lockmin = txtLock.Text

            Dim oKey As Microsoft.Win32.RegistryKey
            Dim sync_mode As String
            sync_mode = "normal"
            ' OpenSubKey returns Nothing when the key is missing, and then the mode stays
            ' "normal".
            oKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\InfoSafe")
            If oKey IsNot Nothing Then
                ' GetValue returns "normal" when the key exists but has no sync_mode value.
                sync_mode = CStr(oKey.GetValue("sync_mode", "normal"))
                oKey.Close()
            End If
            ' Any string that is not recognised selects index 0 ("normal"). A following save then
            ' stores "normal".
            If sync_mode = "device_overwrites" Then
                cboSyncMode.SelectedIndex = 2
            ElseIf sync_mode = "pc_overwrites" Then
                cboSyncMode.SelectedIndex = 1
            ElseIf sync_mode = "disabled" Then
                cboSyncMode.SelectedIndex = 3
            Else
                cboSyncMode.SelectedIndex = 0
            End If

            ' "Win" and "BB" disable all three device groups. "WM" disables only the Palm group,
            ' and "Palm" disables only the WM group. Any other value leaves every group enabled.
            If InstallType = "Win" Or InstallType = "BB" Then
				grpHH.Enabled = False
				grpPalm.Enabled = False
                grpWM.Enabled = False

            End If
            If InstallType = "WM" Then
                grpPalm.Enabled = False
            End If
            If InstallType = "Palm" Then
                grpWM.Enabled = False
            End If

        Catch excep As Exception
			ShowError(excep, "frmPreferences_Load")
		End Try
	End Sub
End Class
