' Runs the main form's startup and shutdown, its menu commands and the saving of one record to an
' OLE DB database. On load, the form connects to the database, checks registration and expiry,
' reads the lock preferences, optionally prompts for a password, and then fills the combos and the
' grid. Saving reads the title, the category and twelve field/value pairs from the form, finds a
' free key, and writes both the record and a category index entry. Form-level state (ptMode,
' frmReady, cboHold, HotSync, Criteria) links the handlers, and a polling timer watches for a sync
' window and for system idle time.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb

Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Saves the record that is being added or edited, then refreshes the grid so the saved row
	''' becomes current.
	''' </summary>
	Private Sub cmdNewSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewSave.Click
		
		Dim tempID As Integer
		Dim tempStatus As Short
		Dim tempCat As String
		' Index 0 holds the title, whose field name and value both come from the first row of
		' controls. Indexes 1 to 11 hold the remaining field/value pairs.
		Dim tempFields(11) As String
		Dim tempValues(11) As String
		Dim tempKey As String
		Dim copy_record As OleDbDataReader
		Dim available_keys As Integer
		Dim x As Integer
		Dim msg As String
		
		Try
			
			' frmReady stays False for the whole save. The Finally block sets it back to True on
			' every exit, including an exception or an Exit Sub.
			frmReady = False
			available_keys = 0
			x = 0
			
			ReDim tempFields(11)
			ReDim tempValues(11)
			
			' CInt and CShort throw on empty or non-numeric text. The Catch block then reports the
			' error and nothing is written.
			tempID = CInt(txtID.Text)
			tempStatus = CShort(txtStatus.Text)
			tempCat = cboCat.Text
			' A record saved with no category is filed under the literal category "Unfiled". Both
			' the record and its index entry use that name.
			If tempCat = "" Then
				tempCat = "Unfiled"
			End If
			tempFields(0) = cboField0.Text
			tempValues(0) = txtValue0.Text
			tempFields(1) = cboField1.Text
			tempValues(1) = txtValue1.Text
			tempFields(2) = cboField2.Text
			tempValues(2) = txtValue2.Text
			tempFields(3) = cboField3.Text
			tempValues(3) = txtValue3.Text
			tempFields(4) = cboField4.Text
			tempValues(4) = txtValue4.Text
			tempFields(5) = cboField5.Text
			tempValues(5) = txtValue5.Text
			tempFields(6) = cboField6.Text
			tempValues(6) = txtValue6.Text
			tempFields(7) = cboField7.Text
			tempValues(7) = txtValue7.Text
			tempFields(8) = cboField8.Text
			tempValues(8) = txtValue8.Text
			tempFields(9) = cboField9.Text
			tempValues(9) = txtValue9.Text
			tempFields(10) = cboField10.Text
			tempValues(10) = txtValue10.Text
			tempFields(11) = cboField11.Text
			tempValues(11) = txtValue11.Text
			
			' ** If editing existing record, then the key is unchanged **
			tempKey = ExistingKey
			' The key is derived from the title, so a new key is made only when the title text
			' differs from the loaded title (oldValue0).
			If oldValue0 <> tempValues(0) Then tempKey = CreateKey(tempValues(0))
			
			' ** Data validation **
			If txtValue0.Text = "" Then
				' Leaving here still runs the Finally block, so the form returns to the cleared
				' mode without saving anything.
				msg = "The Title cannot be blank." & CR & CR
				msg = msg & "Please enter a Title."
				result = MsgBox(msg)
				Exit Sub
			End If
			
			'** If Item value was changed, then delete the old record and save as new - this ensures uniqueness in database **
			If tempValues(0) <> oldValue0 AndAlso (ptMode <> "Add" And tempValues(0) <> oldValue0) Then
				' Once the old row is deleted, ptMode becomes "Add". The renamed record then goes
				' through the uniqueness check and the add path below, and it gets status 8.
				delete_record(ExistingKey, "InfoSafeMain")
				ptMode = "Add"
				tempStatus = 8
			End If
			
			If ptMode = "Add" Then
				'** Must confirm key is unique in database as well - if not, add sequential number to key
				cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE [Key]='" & Replace(tempKey, "'", "''") & "'"
				' The loop runs while a row with the candidate key already exists. It stops at the
				' first candidate that returns no rows.
				copy_record = cmd.ExecuteReader()
				Do While copy_record.HasRows = True
					
					If available_keys = 0 Then
						' The first collision appends a two-digit counter. Later collisions
						' replace those last two characters. For example, if "ABC" and "ABC00" are
						' both taken, the key becomes "ABC00" and then "ABC01".
						tempKey = tempKey & Format(available_keys, "00")
					Else
						' ** Strip off last sequential number and generate a new one **
						tempKey = tempKey.Substring(0, tempKey.Length - 2) & Format(available_keys, "00")
					End If
					available_keys = available_keys + 1
					' Each reader is closed before the command runs again, and once more after the
					' loop ends.
					copy_record.Close()
					
					cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE [Key]='" & Replace(tempKey, "'", "''") & "'"
					copy_record = cmd.ExecuteReader()
					
				Loop 
				copy_record.Close()
				
			End If
			
			'** If a copy, the change the status to COPY so it will sync **
			If ptMode <> "Add" And tempStatus <> 8 And tempStatus <> 2 Then
				' An existing record whose status is neither 8 nor 2 is saved with status 4.
				' Records with status 8 or 2 keep their status.
				tempStatus = 4
				
			End If
			
			If ptMode = "Add" Then
				save_record("add", tempID, tempStatus, tempKey, tempValues(0), tempCat, tempFields(0), tempFields(1), tempValues(1), tempFields(2), tempValues(2), tempFields(3), tempValues(3), tempFields(4), tempValues(4), tempFields(5), tempValues(5), tempFields(6), tempValues(6), tempFields(7), tempValues(7), tempFields(8), tempValues(8), tempFields(9), tempValues(9), tempFields(10), tempValues(10), tempFields(11), tempValues(11))
				' Category index entries have the form CreateKey(category) & "~" & key. For
				' example, category "Bank" with key "K1" becomes CreateKey("Bank") followed by
				' "~K1".
				save_catx(CreateKey(tempCat) & "~" & tempKey)
			Else
				save_record("update", tempID, tempStatus, tempKey, tempValues(0), tempCat, tempFields(0), tempFields(1), tempValues(1), tempFields(2), tempValues(2), tempFields(3), tempValues(3), tempFields(4), tempValues(4), tempFields(5), tempValues(5), tempFields(6), tempValues(6), tempFields(7), tempValues(7), tempFields(8), tempValues(8), tempFields(9), tempValues(9), tempFields(10), tempValues(10), tempFields(11), tempValues(11))
				' When the category or the key changes, the old index entry is built from
				' CatString and ExistingKey and deleted before the new entry is written. This
				' keeps exactly one entry for the record.
				If tempCat <> CatString Or tempKey <> ExistingKey Then
					delete_index(CreateKey(CatString) & "~" & ExistingKey, "InfoSafeCatX")
					save_catx(CreateKey(tempCat) & "~" & tempKey)
				End If
			End If
			
			' ** Now refresh the list and make the saved record's row (found by its key) the cursor row **
			If ptMode = "Add" Or oldValue0 <> tempValues(0) Then
				
				' A new or renamed record may sort anywhere, so the whole list is reloaded. The
				' row is then found by matching the key held in hidden grid column 2.
				ShowRecords()
				ShowFields(tempKey)
				ptMode = ""
				' Row 0 is the header row, so the search starts at 1. Rows passed before the match
				' are unselected, and the Finally block still runs after Exit Sub.
				For x = 1 To (gridMain.Rows.Count - 1)
					If CStr(gridMain.GetData(x, 2)) = tempKey Then
						gridMain.Row = x
						gridMain.RowSel = x
						Exit Sub
					Else
						gridMain.Rows(x).Selected = False
					End If
				Next x
				
			Else
				
				ptMode = ""
				' If the title is unchanged, the row does not move, so only its category cell
				' (column 1) is rewritten in place.
				gridMain.SetData(gridMain.RowSel, 1, tempCat)
				SaveOldVars()
				gridMain.Focus()
				
			End If
			
		Catch myex As Exception
			ShowError(myex, "cmdNewSave_Click")
		Finally
			'** Turn off button visibility and mode settings **
			ChangeMode("Clear")
			frmReady = True
		End Try
	End Sub
	
	''' <summary>
	''' The order of startup steps matters here. The connection is opened before registration is
	''' read from the database, and the optional password prompt runs before build_array_overlay.
	''' </summary>
	Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Try
			
			'** Ensure only one instance running **
			check_single_instance()
			
			'** Set form ready flg to false **
			frmReady = False
			' These flags are reset before anything else runs. FormClosing and Timer1_Tick read
			' justRestored and HotSync, and the cboHold and no_list flags silence combo and list
			' handling.
			cboHold = False
			justRestored = False
			HotSync = False
			no_list = False
			
			'** Configure the registry **
			config_registry()
			
			'** Show splash screen and initialize software **
			frmSplash.Show()
			frmSplash.lblSplashStatus.Text = "Registry configured OK..."
			frmSplash.Refresh()
			
			'** Configure the help file **
			HelpProvider1.HelpNamespace = AppPath & "InfoSafe Help.chm"
			
			'** Connect to the database **
			frmSplash.lblSplashStatus.Text = "Configuring database connection..."
			frmSplash.Refresh()
			' read_reg_db reads the table "InfoSafeReg", so the database connection has to exist
			' before it runs.
			setup_conn()
			
			'** Check registration status **
			read_reg_db(userIDstr, fRegCode, "InfoSafeReg")
			frmSplash.lblSplashStatus.Text = "Checking registration status..."
			frmSplash.Refresh()
			
			check_reg_code(userIDstr, fRegCode)
			
			'** Check expiration date **
			frmSplash.lblSplashStatus.Text = "Checking expiration date..."
			frmSplash.Refresh()
			
			check_exp_date()
			
			Dim i As Integer
			' Fills array_xor entries 0 to 8 with the character codes of the first nine characters
			' of the string literal.
			For i = 0 To 8
				array_xor(i) = Asc(Mid("<XOR_KEY>", i + 1, 1))
			Next i
			
			'** Configure the flexgrid **
			gridMain.Cols(0).Width = CInt(gridMain.Width * 0.6)
			gridMain.Cols(1).Width = CInt(gridMain.Width * 0.4)
			gridMain.SetData(0, 0, "Item")
			gridMain.SetData(0, 1, "Category")
			gridMain.Cols(2).Visible = False
			
			''******************************************
			''* Enable the system idle timer to lock the screen
			''* after a certain period of inactivity
			''******************************************
			delsec = 10
			' These are the defaults. Each one is replaced only when its stored preference is
			' non-empty, and a non-numeric stored value makes CInt throw into the Catch block.
			delatt = 3
			destatt = 20
			lockmin = 10
			
			If get_pref("InfoSafePrefs", "delsec") <> "" Then delsec = CInt(get_pref("InfoSafePrefs", "delsec"))
			If get_pref("InfoSafePrefs", "delatt") <> "" Then delatt = CInt(get_pref("InfoSafePrefs", "delatt"))
			If get_pref("InfoSafePrefs", "destatt") <> "" Then destatt = CInt(get_pref("InfoSafePrefs", "destatt"))
			If get_pref("InfoSafePrefs", "lock") <> "" Then lockmin = CInt(get_pref("InfoSafePrefs", "lock"))
			
			'** Setup the idle timer **
			cmpIdleTimer.SystemInterval = lockmin * 60 * 1000
			cmpIdleTimer.Enabled = True
			cmpIdleTimer.Start()
			
			'** Load array to define user fields **
			LoadFieldsArray()
			
			'** Determine if lock functionality is enabled and lock screen **
			If get_pref("InfoSafePrefs", pw_fKey) <> "" Then run_pw_prompt()
			
			'** Build the array overlay **
			build_array_overlay(currPW)
			
			'** Load master list data **
			frmSplash.lblSplashStatus.Text = "Loading master list data..."
			frmSplash.Refresh()
			LoadCombos()
			cmdListAll_Click(cmdListAll, New System.EventArgs())
			
			'** Modify menu based on install type **
			If (InstallType = "Win") Then mnuHandheld.Visible = False
			If (InstallType <> "WM") Then mnuSyncWM.Visible = False
			
		Catch myex As Exception
			ShowError(myex, "MainForm_Load")
		Finally
			
			' The Finally block runs even if a startup step throws. The form is therefore always
			' positioned and marked ready, the polling timer is started, and the splash screen is
			' closed.
			cboFilter.SelectedIndex = 0
			Timer1.Enabled = True
			cmdNewSave.Visible = False
			cmdNewCancel.Visible = False
			RestoreFormPosition(Me)
			frmReady = True
			close_splash()
			
		End Try
	End Sub
	
	' The unsaved-changes prompt is skipped when the close comes from a restore or a detected
	' hotsync. Yes cancels the close; FormClosed, which cannot, then never runs.
	Private Sub MainForm_FormClosing(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If justRestored = False And HotSync = False Then
			If cmdNewSave.Visible = True Then
				Dim cancelClose As String
				cancelClose = "You have made changes that have not been saved." & CR & CR
				cancelClose = cancelClose & "Do you want to go back and save changes?"
				result = MsgBox(cancelClose, MsgBoxStyle.OKOnly Or MsgBoxStyle.YesNo, "Changes Not Saved")
				' OKOnly is zero, so only YesNo takes effect in the style.
				If result = MsgBoxResult.Yes Then e.Cancel = True
			End If
		End If
	End Sub
	
	''' <summary>
	''' Runs only after FormClosing has allowed the close. Once it runs, the process ends.
	''' </summary>
	Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		'*********************************************************
		'*****  Responds to the Close button being clicked  ******
		'*********************************************************
		
		Try
			
			Cursor.Current = Cursors.WaitCursor
			SaveFormPosition(Me)
			' The polling timer is stopped first so that a late Tick cannot call Close again while
			' shutdown is in progress.
			Timer1.Enabled = False
			Me.Enabled = False
			Me.Refresh()
			Cursor.Current = Cursors.Default
			
			' HotSync is set by Timer1_Tick when it finds the sync progress window. In that case
			' the user is told why the form closed.
			If HotSync = True Then
				Dim eMessage As String
				eMessage = "InfoSafe Plus on the PC must be closed during the hotsync operation." & CR & CR
				eMessage = eMessage & "A hotsync operation has been detected and your data has been saved." & CR & CR
				eMessage = eMessage & "You may restart the software when the hotsync operation is complete."
				result = MsgBox(eMessage, MsgBoxStyle.OKOnly, "Hotsync Detected")
			End If
			
		Catch myex As Exception
			ShowError(myex, "MainForm_FormClosed")
		Finally
			End
		End Try
		
	End Sub

	Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
		VB6.ShowForm(frmAbout, VB6.FormShowConstants.Modal, Me)
	End Sub
	
	Public Sub mnuAddNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAddNew.Click
		cmdNew_Click(cmdNew, New System.EventArgs())
	End Sub
	
	Public Sub mnuBackup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBackup.Click
		backup_common()
	End Sub
	
	''' <summary>
	''' Opens the shared master-list dialog in category mode. The combos are then reloaded so that
	''' edited categories appear.
	''' </summary>
	Public Sub mnuCat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCat.Click
		
		Try
			
			'** Editing categories in the master list **
			activeDB = "cat"
			VB6.ShowForm(frmMasterCat, VB6.FormShowConstants.Modal, Me)
			' Disposing the default form instance means the next menu click opens a fresh dialog.
			frmMasterCat.Dispose()
			
			'** Reload main form categories **
			cboHold = True ' Do not allow combo to trigger
			LoadCombos()
			' ChangeMode("Clear") runs only when no edit is pending, so unsaved form contents
			' survive the reload.
			If cmdNewSave.Visible = False Then ChangeMode("Clear")
			cboCat.Focus()
			cboHold = False
			If cboFilter.Text = "" Then cboFilter.Text = "All Categories"
			
		Catch myex As Exception
			ShowError(myex, "mnuCat_Click (activeDB=" & activeDB & ")")
		End Try
		
	End Sub
	
	''' <summary>
	''' Copying needs at least one data row, since row 0 is the header. The clipboard is cleared and
	''' then filled with the text from CopyClipText.
	''' </summary>
	Public Sub mnuCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopy.Click
		Dim result As Integer
		Try
			Dim eMessage As String
			If gridMain.Rows.Count < 2 Then Exit Sub
			My.Computer.Clipboard.Clear()
			My.Computer.Clipboard.SetText(CopyClipText())
			eMessage = "The record (" & txtValue0.Text & ") has been copied to the clipboard." & CR & CR
			eMessage = eMessage & "You can now open your word processor or email software and paste the record."
			result = MsgBox(eMessage, MsgBoxStyle.OKOnly, "Copy Complete")
		Catch myex As Exception
			ShowError(myex, "mnuCopy_Click")
		End Try
	End Sub
	
	Public Sub mnuDnldUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDnldUpdate.Click
		OpenWebSite(Me.Handle.ToInt32, "www.vendor.example/infosafe/download.html")
	End Sub
	
	Public Sub mnuDupe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDupe.Click
		cmDupe_Click(cmDupe, New System.EventArgs())
	End Sub
	
	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		Me.Close()
	End Sub
	
	Public Sub mnuExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExport.Click
		
		Try
			
			'** Has a record been selected? **
			If gridMain.Rows.Selected.Count < 1 Then
				result = MsgBox("No records were selected.  Please select one or more records to export.", MsgBoxStyle.OKOnly, "Unable to Export")
				Exit Sub
			End If
			
			Dim CrntItem As String
			CrntItem = CStr(gridMain.GetData(gridMain.RowSel, 0))
			
			frmReady = False
			VB6.ShowForm(frmExport, VB6.FormShowConstants.Modal, Me)
			
		Catch myex As Exception
			ShowError(myex, "mnuExport_Click")
		Finally
			' The Finally block clears the edit mode and re-enables the form whether the export
			' dialog succeeded or threw.
			ChangeMode("Clear")
			ptMode = ""
			frmReady = True
		End Try
	End Sub
	
	Public Sub mnuImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport.Click
		
		Try
			
			VB6.ShowForm(frmImport, VB6.FormShowConstants.Modal, Me)
			' After an import, the combos and the full list are reloaded so the imported records
			' and categories show up.
			LoadCombos()
			cmdListAll_Click(eventSender, eventArgs)
			
		Catch myex As Exception
			ShowError(myex, "mnuImport_Click")
		End Try
		
	End Sub
	
	Public Sub mnuListAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuListAll.Click
		cmdListAll_Click(cmdListAll, New System.EventArgs())
	End Sub
	
	Public Sub mnuManual_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManual.Click
		
		Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
		
	End Sub
	
	Public Sub mnuPassword_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPassword.Click
		frmSetPassword.ShowDialog()
		frmSetPassword.Dispose()
	End Sub
	
	Public Sub mnuPreferences_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPreferences.Click
		frmPreferences.ShowDialog()
		frmPreferences.Dispose()
	End Sub
	
	Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
		
		Try
			
			If gridMain.Rows.Count < 2 Then Exit Sub
			frmPrintOptions.ShowDialog()
			ChangeMode("Clear")
			
		Catch myex As Exception
			ShowError(myex, "mnuPrint_Click")
		End Try
		
	End Sub
	
	Public Sub mnuPurchase_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPurchase.Click
		OpenWebSite(Me.Handle.ToInt32, "http://www.vendor.example/infosafe/")
	End Sub
	
	Public Sub mnuRegister_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRegister.Click
		frmRegister.ShowDialog()
	End Sub
	
	Public Sub mnuRestore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRestore.Click
		restore_common()
	End Sub
	
	Public Sub mnuSaveAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveAll.Click
		' Saving runs only while the save button is visible, that is, while an add or edit is
		' pending.
		If cmdNewSave.Visible Then cmdNewSave_Click(cmdNewSave, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Shows the search dialog and turns its results into the SQL condition stored in Criteria,
	''' then reloads the list.
	''' </summary>
	Public Sub mnuSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSearch.Click
		
		Try
			
			Dim frm As New frmSearch
			VB6.ShowForm(frm, VB6.FormShowConstants.Modal, Me)
			cboHold = True
			cboFilter.SelectedIndex = 0
			cboHold = False
			
			' On cancel the handler exits before Criteria is rebuilt, so the previous criteria
			' stay in effect.
			If SearchOperator = "cancel" Then Exit Sub
			
			Dim i As Integer
			i = 0
			' The first condition is always built. Quotes in the search text are doubled, so
			' searching Title for o'k with Contains gives "[Title] Like '%o''k%'".
			If SearchType(0) = "Contains" Then
				Criteria = "[" & SearchField(0) & "] Like '%" & Replace(SearchText(0), "'", "''") & "%'"
			ElseIf SearchType(0) = "Does Not Contain" Then 
				Criteria = "[" & SearchField(0) & "] Not Like '%" & Replace(SearchText(0), "'", "''") & "%'"
			Else
				Criteria = "[" & SearchField(0) & "] = '" & Replace(SearchText(0), "'", "''") & "'"
			End If
			' Conditions 1 and 2 are added only when their text is non-empty. SearchOperator is
			' inserted between conditions exactly as stored, so it must include its own
			' surrounding spaces.
			For i = 1 To 2
				If SearchText(i) <> "" Then
					If SearchType(i) = "Contains" Then
						Criteria = Criteria & SearchOperator & "[" & SearchField(i) & "] Like '%" & Replace(SearchText(i), "'", "''") & "%'"
					ElseIf SearchType(i) = "Does Not Contain" Then 
						Criteria = Criteria & SearchOperator & "[" & SearchField(i) & "] Not Like '%" & Replace(SearchText(i), "'", "''") & "%'"
					Else
						Criteria = Criteria & SearchOperator & "[" & SearchField(i) & "] = '" & Replace(SearchText(i), "'", "''") & "'"
					End If
				End If
			Next i
			' The combined condition is wrapped as "AND (...)" so that it can be appended to an
			' existing WHERE clause. The whole result stays in Criteria for ShowRecords.
			If Criteria <> "" Then Criteria = "AND (" & Criteria & ")"
			ShowRecords()
			
		Catch myex As Exception
			ShowError(myex, "mnuSearch_Click")
		End Try
		
	End Sub

    ''' <summary>
    ''' Uses the same master-list dialog as the category editor. activeDB set to "field" selects the
    ''' field-name list instead.
    ''' </summary>
    Public Sub mnuField_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuField.Click

        Try

            '** Editing field names in the master list **
            activeDB = "field"
            VB6.ShowForm(frmMasterCat, VB6.FormShowConstants.Modal, Me)

            '** Reload main form field names **
            cboHold = True ' Do not allow combo to trigger
            LoadCombos()
            If cmdNewSave.Visible = False Then ChangeMode("Clear")
            cboHold = False

        Catch myex As Exception
            ShowError(myex, "mnuField_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Selects every data row, skipping header row 0. Any grid error raised while rows change
    ''' selection is ignored.
    ''' </summary>
    Public Sub mnuSelectAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelectAll.Click

        '** This prevents an error displaying selected record when unselecting **
        On Error Resume Next

        '** Turn off idle timing functionality and enable cursor to change position once ***
        '** Otherwise, list will jump to bottom when first entered row is unselected **
        no_list = True

        Dim u As Integer
        For u = 1 To (gridMain.Rows.Count - 1)
            gridMain.Rows(u).Selected = True
        Next u

        '** Enable idle timer based functionality **
        no_list = False

    End Sub
	
	Public Sub mnuWebsite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWebsite.Click
		OpenWebSite(Me.Handle.ToInt32, "www.vendor.example/infosafe/")
	End Sub
	
	''' <summary>
	''' On each tick, the timer checks for an open window titled "Hotsync Progress" and then checks
	''' whether the system has been idle longer than the lock interval.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		
		Dim result As Integer
		' FindWindow returns a nonzero handle when a top-level window with that title exists.
		result = FindWindow(vbNullString, "Hotsync Progress")
		If result <> 0 Then
			HotSync = True
			Timer1.Enabled = False
			' HotSync is set before Close, so FormClosing skips the unsaved-changes prompt and
			' FormClosed shows the sync message.
			Me.Close()
		End If
		
		
		' ** Check to determine if idle timer shoud lock the screen **
		If ZylIdleTimer.IdleTimer.GetSystemIdleTime() > cmpIdleTimer.SystemInterval Then
			Timer1.Enabled = False
			start_timer()
		End If
		
	End Sub
	
	''' <summary>
	''' Enter moves focus and returns 0. Callers treat 0 as handled, so the key press does not
	''' reach the text box.
	''' </summary>
	Private Function HandleEnterKey(ByVal KeyAscii As Integer, ByVal NextControl As Control) As Integer
		If KeyAscii = Keys.Enter Then
			KeyAscii = 0
			NextControl.Focus()
		End If
		HandleEnterKey = KeyAscii
	End Function

    ''' <summary>
    ''' last_obj records which value box last had focus.
    ''' </summary>
    Private Sub txtValue0_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue0.GotFocus
        last_obj = txtValue0
    End Sub
    Private Sub txtValue1_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue1.GotFocus
        last_obj = txtValue1
    End Sub
    Private Sub txtValue2_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue2.GotFocus
        last_obj = txtValue2
    End Sub
    Private Sub txtValue3_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue3.GotFocus
        last_obj = txtValue3
    End Sub
    Private Sub txtValue4_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue4.GotFocus
        last_obj = txtValue4
    End Sub
    Private Sub txtValue5_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue5.GotFocus
        last_obj = txtValue5
    End Sub
    Private Sub txtValue6_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue6.GotFocus
        last_obj = txtValue6
    End Sub
    Private Sub txtValue7_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue7.GotFocus
        last_obj = txtValue7
    End Sub
    Private Sub txtValue8_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue8.GotFocus
        last_obj = txtValue8
    End Sub
    Private Sub txtValue9_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtValue9.GotFocus
        last_obj = txtValue9
    End Sub

    ''' <summary>
    ''' Enter moves focus down the chain of value boxes (0 to 1, 1 to 2, and so on). The key is then
    ''' marked handled so the text box does not receive it.
    ''' </summary>
    Private Sub txtValue0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtValue0.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = HandleEnterKey(KeyAscii, txtValue1)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub txtValue1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtValue1.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = HandleEnterKey(KeyAscii, txtValue2)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub txtValue2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtValue2.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = HandleEnterKey(KeyAscii, txtValue3)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub txtValue3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtValue3.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = HandleEnterKey(KeyAscii, txtValue4)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub txtValue4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtValue4.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = HandleEnterKey(KeyAscii, txtValue5)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub txtValue5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtValue5.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = HandleEnterKey(KeyAscii, txtValue6)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub txtValue6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtValue6.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = HandleEnterKey(KeyAscii, txtValue7)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
            Exit Sub
        End If
    End Sub
End Class
