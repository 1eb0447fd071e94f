Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports C1.C1Preview
Imports System.Data.OleDb
Imports System.Threading
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form
	
	Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents cmdListAll As System.Windows.Forms.ToolStripButton
	Friend WithEvents cmdSearch As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents cmdNew As System.Windows.Forms.ToolStripButton
	Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
	Friend WithEvents cmDupe As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents cmdNewSave As System.Windows.Forms.ToolStripButton
	Friend WithEvents cmdNewCancel As System.Windows.Forms.ToolStripButton
	Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents gridMain As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents cmdLink0 As System.Windows.Forms.Button
	Friend WithEvents cmdLink1 As System.Windows.Forms.Button
	Friend WithEvents cmdLink2 As System.Windows.Forms.Button
	Friend WithEvents cmdLink8 As System.Windows.Forms.Button
	Friend WithEvents cmdLink7 As System.Windows.Forms.Button
	Friend WithEvents cmdLink6 As System.Windows.Forms.Button
	Friend WithEvents cmdLink5 As System.Windows.Forms.Button
	Friend WithEvents cmdLink4 As System.Windows.Forms.Button
	Friend WithEvents cmdLink3 As System.Windows.Forms.Button
	Friend WithEvents cmdLink9 As System.Windows.Forms.Button
	Public WithEvents cmpIdleTimer As ZylIdleTimer.IdleTimer
	Public WithEvents txtValue10 As System.Windows.Forms.TextBox
	Public WithEvents txtValue11 As System.Windows.Forms.TextBox
	Public WithEvents cboField10 As System.Windows.Forms.ComboBox
	Public WithEvents cboField11 As System.Windows.Forms.ComboBox
	Friend WithEvents cmdLink10 As System.Windows.Forms.Button
	Friend WithEvents cmdLink11 As System.Windows.Forms.Button
	Friend WithEvents mnuHandheld As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuSyncWM As System.Windows.Forms.ToolStripMenuItem
	
	'called by the Generate password menu item 11/2/05
	Public Sub mnuGenPW_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGenPW.Click
		
		' The box the caret is in now: its LostFocus clears last_obj while the dialog is open.
		Dim box As Control = last_obj
		'call password generator screen 11/2/08
		frmPasswordGen.ShowDialog()
		frmPasswordGen.Dispose()
		
		' pwgen_result is 111 only after OK with a generated password.
		If Not box Is Nothing And pwgen_result = 111 Then
			'put generated password back into text box 11/2/08
			box.Text = My.Computer.Clipboard.GetText()
		End If
	End Sub
	
	''' <summary>
	''' The lock runs only when a password is set. Dividing the interval in milliseconds by 60000
	''' gives minutes, so 300000 shows 5, and CInt rounds 90000 (1.5) up to 2.
	''' </summary>
	Private Sub start_timer()
		
		If currPW <> "" Then
			' The form is hidden and shown from worker threads, and those methods marshal back to
			' the UI thread through Invoke.
			Dim t As New Thread(AddressOf Me.invisible_form)
			t.Start()
			MsgBox("There has been no keyboard or mouse activity for " & CInt(cmpIdleTimer.SystemInterval / 60000) & " minutes.", MsgBoxStyle.OkOnly, "InfoSafe Inactive")
			run_idle_pw_prompt()
			Dim tt As New Thread(AddressOf Me.visible_form)
			tt.Start()
		End If
	End Sub
	
	'was created to avoid cross-threading error 1/20/10
	Private Sub invisible_form()
		' From a worker thread this re-enters on the UI thread; Invoke blocks the worker until the
		' form is hidden.
		If InvokeRequired Then
			Invoke(New MethodInvoker(AddressOf Me.invisible_form))
		Else
			Me.Visible = False
		End If
	End Sub
	
	'was created to avoid cross-threading error 1/20/10
	Private Sub visible_form()
		If InvokeRequired Then
			Invoke(New MethodInvoker(AddressOf Me.visible_form))
		Else
			Me.Visible = True
		End If
	End Sub
	
	'Asks for password to restart after inactive time out 9/14/08
	Private Sub run_idle_pw_prompt()
		
		Try
			Dim oldPW As String
			'save old password
			oldPW = currPW
			'set current password to empty string 
			currPW = ""
			' attempts counts prompts already shown. With delatt = 3 and destatt = 5, prompts 1
			' to 3 appear at once, prompts 4 and 5 wait delsec first, and a sixth pass wipes the
			' data.
			Dim attempts As Integer = 0
			While currPW <> oldPW
				' This marker in currPW means the password screen was cancelled. The program
				' closes, and Timer1 stays off.
				If currPW = "*cancelpw*" Then
					'time to exit the program
					Me.Close()
					Exit Sub
				End If
				
				If attempts >= destatt Then
					' The connection is closed first so the database file is not held open when it
					' is deleted.
					con.Close()
					If My.Computer.FileSystem.DirectoryExists(backupPath) = True Then
						My.Computer.FileSystem.DeleteDirectory(backupPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
					End If
					My.Computer.FileSystem.DeleteFile((dataPath & "InfoSafePlus.mdb"))
					My.Computer.FileSystem.DeleteDirectory(dataPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
					result = MsgBox("Too many failed attempts." & CR & CR & "The data and any backups have been destroyed.", MsgBoxStyle.OkOnly, "Data Destroyed")
					End
				ElseIf attempts >= delatt Then
					subDelay(delsec)
				End If
				' This is set on every pass, before each modal prompt.
				frmPassword.Tag = "locked"
				Call VB6.ShowForm(frmPassword, VB6.FormShowConstants.Modal, Nothing)
				attempts += 1
			End While
			' The idle timer starts again only after the old password has been typed back in.
			Timer1.Enabled = True
		Catch ex As Exception
			
			ShowError(ex, "password_prompt_timeout")
			End
			
		End Try
		
	End Sub
	
	'Asks for password to enter 8/18/08
	Private Sub run_pw_prompt()
		
		Try
			Dim pwCheck, storedCheck As String
			Dim attempts As Integer
			pwCheck = ""
			storedCheck = ""
			attempts = 0
			' currPW starts empty so the first decode runs with an overlay built from an empty
			' password.
			currPW = ""
			pw_correct = 0
			build_array_overlay(currPW)
			storedCheck = get_pref("InfoSafePrefs", pw_fKey)
			' An empty stored value means no password is kept, so the program opens without
			' asking.
			If storedCheck <> "" Then
				pw_correct = 1
				pwCheck = decode(storedCheck)
				attempts = 0
				' The loop ends only when decode(storedCheck) returns this fixed string;
				' storedCheck never changes inside the loop.
				While pwCheck <> "f8Xei94jWpb95nDzlJ(+Gwqx3UqsmGC38ZpfELl"
					
					' Cancelling at startup ends the program at once, while the idle prompt closes
					' the form instead.
					If currPW = "*cancelpw*" Then
						'time to exit the program
						End
					End If
					
					' attempts follows the same limits as in the idle prompt: a delay from
					' delatt failures on, and the wipe at destatt.
					If attempts >= destatt Then
						con.Close()
						If My.Computer.FileSystem.DirectoryExists(backupPath) = True Then
							My.Computer.FileSystem.DeleteDirectory(backupPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
						End If
						My.Computer.FileSystem.DeleteFile((dataPath & "InfoSafePlus.mdb"))
						My.Computer.FileSystem.DeleteDirectory(dataPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
						result = MsgBox("Too many failed attempts." & CR & CR & "The data and any backups have been destroyed.", MsgBoxStyle.OkOnly, "Data Destroyed")
						End
					ElseIf attempts >= delatt Then
						subDelay(delsec)
					End If
					Call VB6.ShowForm(frmPassword, VB6.FormShowConstants.Modal, Me)
					' The overlay is rebuilt from the newly entered password before decoding
					' again, so each check uses the latest entry.
					build_array_overlay(currPW)
					pwCheck = decode(storedCheck)
					attempts = attempts + 1
					
				End While
			End If
		Catch ex As Exception
			
			ShowError(ex, "password_prompt")
			End
			
			
		End Try
		
	End Sub
	
	
	'blank out all of the text boxes so you can enter a new record
	Public Sub clearFields()
		
		cboField0.Text = ""
		txtValue0.Text = ""
		cboField1.Text = ""
		txtValue1.Text = ""
		cboField2.Text = ""
		txtValue2.Text = ""
		cboField3.Text = ""
		txtValue3.Text = ""
		cboField4.Text = ""
		txtValue4.Text = ""
		cboField5.Text = ""
		txtValue5.Text = ""
		cboField6.Text = ""
		txtValue6.Text = ""
		cboField7.Text = ""
		txtValue7.Text = ""
		cboField8.Text = ""
		txtValue8.Text = ""
		cboField9.Text = ""
		txtValue9.Text = ""
		cboField10.Text = ""
		txtValue10.Text = ""
		cboField11.Text = ""
		txtValue11.Text = ""
		cboCat.Text = ""
		txtID.Text = "0"
		txtStatus.Text = "8"
		txtKey.Text = ""
		
		
	End Sub
	
	'Stores Combo Data into variables for later use
	'mainly by cancel button on screen 3/8/10
	Public Sub StoreComboData()
		'store combo data in variables in case switching views 3/8/10
		sr_cat = cboCat.Text
		sr_filter = cboFilter.Text
		sr_fld0 = cboField0.Text
		sr_fld1 = cboField1.Text
		sr_fld2 = cboField2.Text
		sr_fld3 = cboField3.Text
		sr_fld4 = cboField4.Text
		sr_fld5 = cboField5.Text
		sr_fld6 = cboField6.Text
		sr_fld7 = cboField7.Text
		sr_fld8 = cboField8.Text
		sr_fld9 = cboField9.Text
		sr_fld10 = cboField10.Text
		sr_fld11 = cboField11.Text
		
	End Sub
	
	'3/26/10 moved from loadgrid
	Public Sub LoadCombos()
		Try
			Dim rdr_f As OleDbDataReader
			Dim rdr_c As OleDbDataReader
			
			'load list of field names into combo boxes 8/15/08
			cmd.CommandText = "SELECT * FROM InfoSafeField WHERE REC_STATUS <> 2"
			rdr_f = cmd.ExecuteReader
			cboField0.Items.Clear()
			cboField1.Items.Clear()
			cboField2.Items.Clear()
			cboField3.Items.Clear()
			cboField4.Items.Clear()
			cboField5.Items.Clear()
			cboField6.Items.Clear()
			cboField7.Items.Clear()
			cboField8.Items.Clear()
			cboField9.Items.Clear()
			cboField10.Items.Clear()
			cboField11.Items.Clear()
			If rdr_f.HasRows = True Then
				'if any rows were returned
				While rdr_f.Read
					' Column 3 supplies the name shown, and every field box gets the same list.
					cboField0.Items.Add(rdr_f(3))
					cboField1.Items.Add(rdr_f(3))
					cboField2.Items.Add(rdr_f(3))
					cboField3.Items.Add(rdr_f(3))
					cboField4.Items.Add(rdr_f(3))
					cboField5.Items.Add(rdr_f(3))
					cboField6.Items.Add(rdr_f(3))
					cboField7.Items.Add(rdr_f(3))
					cboField8.Items.Add(rdr_f(3))
					cboField9.Items.Add(rdr_f(3))
					cboField10.Items.Add(rdr_f(3))
					cboField11.Items.Add(rdr_f(3))
					
				End While
			End If
			' The reader is closed before cmd runs again, because an OleDb connection allows only
			' one open reader.
			rdr_f.Close()
			
			'load list of categories into combo boxes 8/15/08
			cmd.CommandText = "SELECT * FROM InfoSafeCat WHERE REC_STATUS <> 2"
			rdr_c = cmd.ExecuteReader
			cboCat.Items.Clear()
			cboFilter.Items.Clear()
			' "All Categories" goes in first, so it always sits at index 0, ahead of the real
			' categories.
			cboFilter.Items.Add("All Categories")
			If rdr_c.HasRows = True Then
				'if any rows were returned
				While rdr_c.Read
					cboCat.Items.Add(rdr_c(3))
					cboFilter.Items.Add(rdr_c(3))
					
				End While
			End If
			rdr_c.Close()
			
		Catch ex As Exception
			ShowError(ex, "LoadCombos")
		End Try
	End Sub
	
	'Saves Old Variables for Later Update Checking
	Public Sub SaveOldVars()
		
		ExistingKey = txtKey.Text
		oldValue0 = txtValue0.Text
		oldField0 = cboField0.Text
		oldValue1 = txtValue1.Text
		oldField1 = cboField1.Text
		oldValue2 = txtValue2.Text
		oldField2 = cboField2.Text
		oldValue3 = txtValue3.Text
		oldField3 = cboField3.Text
		oldValue4 = txtValue4.Text
		oldField4 = cboField4.Text
		oldValue5 = txtValue5.Text
		oldField5 = cboField5.Text
		oldValue6 = txtValue6.Text
		oldField6 = cboField6.Text
		oldValue7 = txtValue7.Text
		oldField7 = cboField7.Text
		oldValue8 = txtValue8.Text
		oldField8 = cboField8.Text
		oldValue9 = txtValue9.Text
		oldField9 = cboField9.Text
		oldField10 = cboField10.Text
		oldValue10 = txtValue10.Text
		oldField11 = cboField11.Text
		oldValue11 = txtValue11.Text
		CatString = cboCat.Text
		
	End Sub
	
End Class
