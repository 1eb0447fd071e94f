' Imports records into the main table from one of two inputs: a comma- or tab-delimited text file,
' whose column order the user builds in a field list, or a line-based file from the older format,
' read in code page 1252. cmdImport_Click checks the input, stores the choices in the INI file and
' then loops over the file. Each record is built in the shared add_array: StartAdd clears it, dCSV
' parsing or quoted-value slicing fills it, and EndAdd trims, truncates and saves it along with a
' category link. After an old-format import, import_old_DBs offers to load the sibling category
' and field files. frmImport_Load restores the last settings from the INI file, and the format
' radio buttons switch the CSV-only controls on and off through SetFormState.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Data.OleDb
Friend Class frmImport
	Inherits System.Windows.Forms.Form
    'Import Comma delimited text file (dBase format)
	
	
	Private Sub MoveListItem(ByVal moveDirection As Integer)
		Try
			' Swaps the selected entry with its neighbour and keeps the selection on the moved
			' entry. moveDirection 0 moves it up and any other value moves it down. For example,
			' with A,B,C and B selected, moving up gives B,A,C with B at index 0.
			If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub
			Dim selIndex As Integer
			selIndex = lstFieldsSelected.SelectedIndex
			' The selection is cleared first and then set to the new index, so only the moved
			' entry ends up highlighted.
			lstFieldsSelected.SelectedItems.Clear()
			Dim tString As String
			If moveDirection = 0 Then ' move up the list
				If selIndex = 0 Then Exit Sub 'at top of list
				tString = lstFieldsSelected.Items(selIndex).ToString
				' The neighbour is copied into the selected slot before the saved text goes into
				' the neighbour's slot, so neither value is lost.
				lstFieldsSelected.Items(selIndex) = lstFieldsSelected.Items(selIndex - 1)
				lstFieldsSelected.Items(selIndex - 1) = tString
				lstFieldsSelected.SelectedIndex = selIndex - 1
			Else 'moving down now
				If selIndex = lstFieldsSelected.Items.Count - 1 Then Exit Sub 'at bottom of list
				tString = lstFieldsSelected.Items(selIndex).ToString
				lstFieldsSelected.Items(selIndex) = lstFieldsSelected.Items(selIndex + 1)
				lstFieldsSelected.Items(selIndex + 1) = tString
				lstFieldsSelected.SelectedIndex = selIndex + 1
			End If
		Catch ex As Exception
			ShowError(ex, "cmdMove")
		End Try
	End Sub

	''' <summary>
	''' Holds the current raw line from the old-format file or from an old category or field file.
	''' It is declared Object, so with Option Strict Off the string calls on it, such as Substring,
	''' are late-bound.
	''' </summary>
	Dim import_file As Object
    ' The old version's files, written on Windows in code page 1252.
    Dim oldFile As IO.StreamReader
    ''' <summary>
    ''' Becomes "0" at the start of each import_old_DBs run and "8" when InstallType is not "Win".
    ''' It is converted to Short as the status passed to the master save calls.
    ''' </summary>
    Dim import_status As String
	
	'add variables
	Dim add_array(42) As String
	Dim add_order As String
	''' <summary>
	''' Key built from the title in slot 0. EndAdd uses it both for the main save and for the
	''' category link.
	''' </summary>
	Dim add_key As String
	''' <summary>
	''' Counts saved records for the progress label. The old-format loop also uses it to pick out
	''' the first record, and import_old_DBs resets it for each file.
	''' </summary>
	Dim num_imported As Integer
	
	''' <summary>
	''' Starts a new record. In old format each call uses up one line of oldFile, so the main loop
	''' reads one line per pass. Slots 0 to 40 of add_array are then emptied, so values from the
	''' previous record do not carry over.
	''' </summary>
	Public Sub StartAdd(ByVal filen As Int32)
		' In CSV mode nothing is read here, because dCSV has already filled import_line.
		If optFormatOldVersion.Checked = True Then
			'read the next line of the old data file
			import_file = oldFile.ReadLine()
		End If
		'add to array
		add_key = ""
		Dim t1 As Integer
		'initialise variables
		For t1 = 0 To 40
			add_array(t1) = ""
		Next t1
	End Sub
	
	''' <summary>
	''' Finishes the record that sits in add_array. It strips trailing colons from the label slots,
	''' cuts oversized data to the lengths in DBFields and logs every cut in slot 22. It then saves
	''' the record and its category link and updates the progress count.
	''' </summary>
	Public Sub EndAdd()
		'once all data has been transfered into add_array, save the record
		Dim t2 As Integer
		
		' TrimEnd removes every trailing colon, so "Phone::" becomes "Phone". The odd slots 5 to
		' 21 are handled the same way just below.
		If add_array(3) <> "" Then
            add_array(3) = add_array(3).TrimEnd(CChar(":"))
		End If
		For t2 = 5 To 21 Step 2
			If add_array(t2) <> "" Then
                add_array(t2) = add_array(t2).TrimEnd(CChar(":"))
			End If
		Next t2
		'make sure each field is within maximum length
		For t2 = 2 To 18 Step 2
			If add_array(t2) IsNot Nothing AndAlso add_array(t2).Length > CDbl(DBFields(t2 + 1, 2)) Then
				' In this loop t2 stays between 2 and 18, so every cut is logged. The note takes
				' the label from slot t2-1 and keeps the full original text. For example, with a
				' limit of 10, "ABCDEFGHIJKL" becomes "ABCDEFGHIJ" and the note keeps all 12
				' characters.
				If t2 < 22 Then
					add_array(22) &= add_array(t2 - 1) & " was truncated, original data: " & add_array(t2) & ControlChars.CrLf
				End If
				add_array(t2) = add_array(t2).Substring(0, CInt(DBFields(t2 + 1, 2)))
			End If
		Next t2
		' The key is made from the title only after CheckForDupe has run on slot 0, so the key
		' matches the title that is saved.
		add_key = CreateKey(add_array(0))
		' Passes "add", 0, 8, the key and slots 0 to 24 in order. Slot 22 carries any truncation
		' notes built above.
		save_record("add", 0, 8, add_key, add_array(0), add_array(1), add_array(2), add_array(3), add_array(4), add_array(5), add_array(6), add_array(7), add_array(8), add_array(9), add_array(10), add_array(11), add_array(12), add_array(13), add_array(14), add_array(15), add_array(16), add_array(17), add_array(18), add_array(19), add_array(20), add_array(21), add_array(22), add_array(23), add_array(24))
		'next add to InfoSafeCat.cdb
        save_catx(CreateKey(add_array(1)) & "~" & add_key)
		' The count rises only after both saves have returned. Str puts a leading space before
		' positive numbers.
		num_imported += 1
		'show progress
		lblCount.Text = "Records Imported: " & Str(num_imported)
		' Refresh repaints the label at once, because the import loop runs without returning
		' control to the form.
		lblCount.Refresh()
	End Sub
	
	''' <summary>
	''' Removes every selected entry, then selects the entry that moved into the place of the last
	''' one removed, or the last entry if that place is now past the end.
	''' </summary>
	Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
		Dim t3 As Integer
		Dim removedAt As Integer
		Try
            If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub 'nothing selected
			For t3 = 0 To lstFieldsSelected.Items.Count - 1
				' The For bound was fixed when the loop started, so after removals t3 can run past
				' the shortened list. This check stops it.
				If t3 > lstFieldsSelected.Items.Count - 1 Then Exit For ' have gone past end of the array
				If lstFieldsSelected.GetSelected(t3) = True Then
					lstFieldsSelected.Items.RemoveAt(t3)
					removedAt = t3
					' Stepping back re-examines the same index, which now holds the entry that
					' slid up. For example, with A,B,C,D and B,C selected: B is removed at 1, C is
					' then at 1 and is removed, D is kept, and D ends up selected.
					t3 = t3 - 1 'redo this entry - if two selected together
				End If
			Next t3
			'focus next option in list - if past the end then focus last option
			If lstFieldsSelected.Items.Count > 0 Then lstFieldsSelected.SetSelected(Math.Min(removedAt, lstFieldsSelected.Items.Count - 1), True)
		Catch ex As Exception
			ShowError(ex, "cmdRemove_Click")
		End Try
	End Sub
	
	''' <summary>
	''' Appends the text of each selected available entry in list order. Entries already in the
	''' selected list are kept, so the same field can appear twice.
	''' </summary>
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		Dim t4 As Integer
		Try
            If lstFieldsAvailable.SelectedIndex = -1 Then Exit Sub 'nothing selected
			For t4 = 0 To lstFieldsAvailable.Items.Count - 1
				If lstFieldsAvailable.GetSelected(t4) = True Then
					lstFieldsSelected.Items.Add(lstFieldsAvailable.Items(t4).ToString)
				End If
			Next t4
		Catch ex As Exception
			ShowError(ex, "cmdAdd_Click")
		End Try
	End Sub
	
	''' <summary>
	''' Replaces the selected list with every available entry from index 1 on. Index 0 is the
	''' "IGNORE this field" entry that Load adds first, so it is left out.
	''' </summary>
	Private Sub cmdAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAll.Click
		Dim t5 As Integer
		Try
			lstFieldsSelected.Items.Clear()
			For t5 = 1 To lstFieldsAvailable.Items.Count - 1
				lstFieldsSelected.Items.Add(lstFieldsAvailable.Items(t5).ToString)
			Next t5
		Catch ex As Exception
			ShowError(ex, "cmdAll_Click")
		End Try
	End Sub
	
	Private Sub cmdNone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNone.Click
		Try
			lstFieldsSelected.Items.Clear()
		Catch ex As Exception
			ShowError(ex, "cmdNone_Click")
		End Try
	End Sub
	
	Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
		' 0 means up; MoveListItem treats any other value as down.
		MoveListItem(0)
	End Sub
	
	Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
		MoveListItem(1)
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Runs the whole import. It validates the form, saves the settings, then reads records until
	''' the file ends. For old-format files it then offers the category and field files. The Finally
	''' block restores the buttons, and the form closes at the end.
	''' </summary>
	Private Sub cmdImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdImport.Click
		Dim filen As Int32
		Try
            Dim oldPassword As String = ""
            'check for any errors
            If lblFilename.Text = "No file selected" Then
                result = MsgBox("Please select a file.", MsgBoxStyle.OkOnly, "No File Selected")
                Exit Sub
            End If
            If My.Computer.FileSystem.FileExists(lblFilename.Text) = False Then
                result = MsgBox("File not found:" & ControlChars.CrLf & ControlChars.CrLf & lblFilename.Text, MsgBoxStyle.OkOnly, "File Not Found")
                Exit Sub
            End If

            ' Only CSV needs a field order. The old format has a fixed layout, so the list is
            ' ignored.
            If optFormatCSV.Checked = True Then
                If lstFieldsSelected.Items.Count < 1 Then
                    result = MsgBox("No field order specified." & ControlChars.CrLf & ControlChars.CrLf & "Please select the correct fields to import.", MsgBoxStyle.OkOnly, "No Fields Specified")
                    Exit Sub
                End If
            End If

            ' The settings are written before reading begins, so Load restores them next time even
            ' if the import fails.
            result = WriteINI("Main", "ImportFile", lblFilename.Text, INIfile)

            If optFormatCSV.Checked = True Then
                result = WriteINI("Main", "ImportFormat", "CSV", INIfile)
            End If
            If optFormatOldVersion.Checked = True Then
                result = WriteINI("Main", "ImportFormat", "OldVersion", INIfile)
            End If

            If optFormatOldVersion.Checked Then
                'if data file has password
                oldPassword = InputBox("Please enter the password (if any) for the data file being imported.", "Enter Original Password")
            End If

            ' The FreeFile handle is opened only for CSV, where dCSV reads it with LineInput. The
            ' old format reads through the oldFile StreamReader instead.
            filen = FreeFile()
            Dim tx As Integer, ty As Integer
            oldFile = If(optFormatOldVersion.Checked, New IO.StreamReader(lblFilename.Text, System.Text.Encoding.GetEncoding(1252)), Nothing)
            If oldFile Is Nothing Then FileOpen(filen, lblFilename.Text, OpenMode.Input)
            num_imported = 0
            lblCount.Visible = True
            ' The end-of-file test depends on which reader is open. In CSV mode the inner Do loop
            ' reads the whole file, so this loop makes one pass. In old format each pass handles
            ' one line.
            While Not If(oldFile Is Nothing, EOF(filen), oldFile.EndOfStream)
                ' With InstallType "Palm" the record count is checked on each pass: once in total
                ' for CSV, before every line for the old format. The import stops only once the
                ' count is above dbLimit.
                If InstallType = "Palm" Then
                    'stop user from being able to import too many records
                    If count_records("InfoSafeMain") > dbLimit Then
                        result = MsgBox("You may not have more than " & Str(dbLimit) & " records.  This is a synchronization limit.", MsgBoxStyle.OkOnly, "Database Limit")
                        FileClose(filen)
                        Exit Sub
                    End If
                End If
                If optFormatCSV.Checked = True Then
                    Dim tt As Integer = lstFieldsSelected.Items.Count
                    If tt = 0 Then
                        MsgBox("A list of fields has not been selected", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "No Fields Selected")
                        Exit Sub
                    End If
                    'check for Title field
                    Dim t1 As Integer = 0
                    ' The Title field must be among the selected fields. t1 is set to -1 when
                    ' "Field 1 Data" is found.
                    For tx = 0 To tt - 1
                        If lstFieldsSelected.Items(tx).ToString = "Field 1 Data" Then
                            t1 = -1
                            Exit For
                        End If
                    Next tx
                    If t1 = 0 Then
                        MsgBox("The 'Field 1 Data' field is the Title field and must be one of the fields imported.  Please check the fields to be imported and try again.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Required Field")
                        FileClose(filen)
                        Exit Sub
                    End If
                    Dim imp_ord As String

                    Dim imp_ord2 As String, imp_ord3 As String
                    ' Hiding these buttons keeps a second import or a file change from starting
                    ' mid-run. The Finally block shows them again.
                    cmdImport.Visible = False
                    cmdFileName.Visible = False
                    result = WriteINI("Main", "ImportFile", lblFilename.Text, INIfile)
                    imp_ord = ""
                    imp_ord2 = ""
                    imp_ord3 = ""
                    ' The field order is split into three INI values. For example, with tt=7:
                    ' items 0-2, then 3-4, then 5-6. With tt=1 only the first value holds
                    ' anything. Each entry ends in "~~", which Load splits on.
                    For tx = 0 To CInt(Int((tt - 1) / 3))
                        imp_ord = imp_ord & lstFieldsSelected.Items(tx).ToString & "~~"
                    Next tx
                    For tx = CInt(Int((tt - 1) / 3) + 1) To CInt(Int(((tt - 1) * 2) / 3))
                        imp_ord2 = imp_ord2 & lstFieldsSelected.Items(tx).ToString & "~~"
                    Next tx
                    For tx = CInt(Int(((tt - 1) * 2) / 3) + 1) To tt - 1
                        imp_ord3 = imp_ord3 & lstFieldsSelected.Items(tx).ToString & "~~"
                    Next tx
                    result = WriteINI("Main", "ImportFields", imp_ord, INIfile)
                    result = WriteINI("Main", "ImportFields2", imp_ord2, INIfile)
                    result = WriteINI("Main", "ImportFields3", imp_ord3, INIfile)
                    result = WriteINI("Main", "ImportHeaderRow", CStr(chkHeader.CheckState), INIfile)
                    result = WriteINI("Main", "ImportFieldnames", CStr(chkFieldnames.CheckState), INIfile)
                    If optDLtab.Checked = True Then
                        result = WriteINI("Main", "ImportDelim", "tab", INIfile)
                    Else
                        result = WriteINI("Main", "ImportDelim", "comma", INIfile)
                    End If
                    ' import_line is sized tt+1, so dCSV can fill indices 0 to tt-1.
                    Dim import_line(tt + 1) As String, ed As String
                    If optDLcomma.Checked Then
                        ed = ","
                    Else
                        ed = TB
                    End If

                    Dim field_names(30) As String
                    ' If either box is checked, the first line is read as headers. With only
                    ' chkHeader checked it is simply skipped; chkFieldnames also turns the headers
                    ' into labels below.
                    If chkHeader.CheckState = CheckState.Checked Or chkFieldnames.CheckState = CheckState.Checked Then
                        ReDim field_names(tt)
                        dCSV(filen, field_names, tt, ed)
                    End If
                    ' A blank line makes dCSV return False, and no record is saved for it.
                    Do While Not EOF(filen)
                        If dCSV(filen, import_line, tt, ed) Then
                            StartAdd(filen)
                            ' Defaults for a new record: category "Unfiled", title label "Title",
                            ' "Other" on the odd label slots and "Note" on slot 19. Matched
                            ' columns and the category lookup may replace them.
                            add_array(1) = "Unfiled"
                            add_array(2) = "Title"
                            add_array(3) = "Other"
                            add_array(5) = "Other"
                            add_array(7) = "Other"
                            add_array(9) = "Other"
                            add_array(11) = "Other"
                            add_array(13) = "Other"
                            add_array(15) = "Other"
                            add_array(17) = "Other"
                            add_array(19) = "Note"
                            add_array(21) = "Other"
                            add_array(23) = "Other"
                            For tx = 0 To tt - 1
                                ' The category column is found by comparing DBFields(2,0) with
                                ' each selected entry. An over-long value is cut to one less than
                                ' DBFields(2,2); for example, a limit of 16 keeps 15 characters.
                                If DBFields(2, 0) = lstFieldsSelected.Items(tx) Then
                                    add_array(1) = import_line(tx)
                                    If add_array(1).Length > CInt(DBFields(2, 2)) Then
                                        add_array(1) = add_array(1).Substring(0, CInt(DBFields(2, 2) - 1))
                                    End If
                                End If
                            Next tx
                            ' A named category is looked up so that its stored spelling (column 3)
                            ' and its labels (columns 5 to 13) replace the defaults.
                            If add_array(1) <> "Unfiled" And add_array(1) <> "" Then
                                Dim OleDbC As New OleDbCommand
                                OleDbC.Connection = con
                                OleDbC.CommandText = "SELECT * FROM InfoSafeCat WHERE [Key]=?"
                                ' The key is made with CreateKey, the same way EndAdd keys
                                ' records, so a category can match even if its spelling differs.
                                OleDbC.Parameters.AddWithValue("?", CreateKey(add_array(1)))
                                Dim oleReader As OleDbDataReader = OleDbC.ExecuteReader()
                                If oleReader.HasRows Then
                                    oleReader.Read()
                                    'category is in list, import it, but without owner or shared
                                    For tx = 0 To 9
                                        ' Slot 1 takes column 3. Label slots 3, 5, ... 19 take
                                        ' columns 5 to 13.
                                        If tx = 0 Then
                                            add_array(1) = oleReader.GetString(3)
                                        Else
                                            add_array(2 * tx + 1) = oleReader.GetString(4 + tx)
                                        End If
                                    Next tx
                                    oleReader.Close()
                                Else
                                    ' The reader is closed in both branches before any other
                                    ' command runs on con.
                                    oleReader.Close()
                                    'if there is no category, create it?
                                    If count_records("InfoSafeCat") < maxMasterCat Then
                                        ' This is offered only while the master list has fewer
                                        ' than 50 categories. Otherwise the record keeps the
                                        ' category name without adding it.
                                        If MsgBox("The category '" & add_array(1) & "' is not in the Master List of categories." & CR & "Would you like to add this category to the Master List?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Add Category to Master List?") = MsgBoxResult.Yes Then
                                            ' Adds the category with status 8, its key and name,
                                            ' "Title" as the title label and "Other" on the
                                            ' remaining labels.
                                            save_master_cat("add", 8, CreateKey(add_array(1)), add_array(1), "Title", "Other", "Other", "Other", "Other", "Other", "Other", "Other", "Other", "Other", "Other", "Other")
                                        End If
                                    End If
                                End If
                            End If
                            'add the rest in order
                            For tx = 0 To tt - 1
                                ' DBFields(0,0) holds the number of field rows. Each selected
                                ' column is matched by name to row ty+1, and its value goes to
                                ' slot ty.
                                For ty = 0 To CInt(Val(DBFields(0, 0)) - 1)
                                    If DBFields(ty + 1, 0) = lstFieldsSelected.Items(tx) Then
                                        'key field could be here
                                        add_array(ty) = import_line(tx)
                                        If add_array(ty).Length > CInt(DBFields(ty + 1, 2)) Then
                                            add_array(ty).Substring(0, CInt(DBFields(ty + 1, 2) - 1))
                                        End If
                                        ' The header text becomes the label for the matched data slot
                                        ' (slot 0 or an even slot from 4); a category or label column
                                        ' takes none. The title's label is slot 2; every other label is
                                        ' the slot just before its data.
                                        If chkFieldnames.CheckState = CheckState.Checked Then
                                            If ty = 0 Then
                                                add_array(ty + 2) = field_names(tx)
                                                ' A header label longer than maxFieldLength is cut
                                                ' to its first 14 characters.
                                                If add_array(ty + 2).Length > maxFieldLength Then
                                                    add_array(ty + 2) = add_array(ty + 2).Substring(0, 14)
                                                End If
                                            ElseIf ty > 3 And ty Mod 2 = 0 Then
                                                add_array(ty - 1) = field_names(tx)
                                                If add_array(ty - 1).Length > maxFieldLength Then
                                                    add_array(ty - 1) = add_array(ty - 1).Substring(0, 14)
                                                End If
                                            End If
                                        End If
                                    End If
                                Next ty
                            Next tx
                            ' This must run before EndAdd, because EndAdd builds the key from slot
                            ' 0. The title becomes whatever CheckForDupe returns for InfoSafeMain.
                            add_array(0) = CheckForDupe(add_array(0), "InfoSafeMain")
                            EndAdd()
                        End If
                    Loop
                Else
                    'dBase format (old InfoSafe 4.x)
                    If optFormatOldVersion.Checked = True Then
                        '------------------read in data--------------
                        StartAdd(filen)
                        ' Lines that start with "#" or are 3 characters or shorter produce no
                        ' record, though StartAdd has already used them up.
                        If Mid(CStr(import_file), 1, 1) <> "#" And Len(import_file) > 3 Then
                            'data file - not commented in record
                            Dim imp_start As Integer = InStr(CStr(import_file), ",")
                            ' InStr is 1-based and Substring 0-based, so Substring(pos) starts
                            ' just after the matched character. For example, A,B,"C","D" becomes
                            ' B,"C","D" and then, below, C","D".
                            import_file = import_file.Substring(imp_start, import_file.Length - imp_start)
                            imp_start = InStr(CStr(import_file), ",""")
                            import_file = import_file.Substring(imp_start + 1, import_file.Length - imp_start - 1)
                            'now we have record number and key values
                            imp_start = InStr(CStr(import_file), """,""")
                            ' Lines whose remaining text begins with this fixed 26-character
                            ' marker are not imported.
                            If import_file.substring(0, 26) <> "þþwifs software parameter1" Then
                                'get key value - clear off the initial categories record number
                                import_file = import_file.Substring(imp_start + 2, import_file.Length - imp_start - 2)
                                imp_start = InStr(CStr(import_file), """,""")
                                'read in the record data
                                add_array(0) = Replace(import_file.Substring(0, imp_start - 1), """""", """", Compare:=CompareMethod.Text)
                                If add_array(0) Is Nothing Then add_array(0) = "-untitled-"
                                'make sure Title is not a duplicate
                                add_array(0) = CheckForDupe(add_array(0), "InfoSafeMain")
                                ' The slots filled in this loop are decoded while the overlay
                                ' built from the entered old password is active. The overlay is
                                ' rebuilt from currPW right after, before anything is saved.
                                build_array_overlay(oldPassword)
                                ' Each pass skips the separator, finds the next one and decodes
                                ' the value into slots 1 to 21. The title in slot 0 is not
                                ' decoded.
                                For tx = 1 To 21
                                    'skip over numbers and quotes (found between two quotes and a comma)
                                    import_file = import_file.Substring(imp_start + 2, import_file.Length - imp_start - 2)
                                    'look for start of string
                                    imp_start = InStr(CStr(import_file), """,""")
                                    add_array(tx) = Replace(import_file.Substring(0, imp_start - 1), """""", """", Compare:=CompareMethod.Text)
                                    add_array(tx) = decode(add_array(tx))
                                Next tx
                                ' Bare line feeds in slot 20 become CR LF, so multi-line text
                                ' shows its breaks in Windows controls.
                                add_array(20) = Replace(add_array(20), vbLf, vbCrLf)
                                build_array_overlay(currPW)
                                ' Only the first record is shown for checking. Answering No ends
                                ' the import before anything is saved, which protects against a
                                ' wrong password.
                                If num_imported < 1 Then
                                    If MsgBox("Is the following data correct?" & ControlChars.CrLf & ControlChars.CrLf & "Category: " & add_array(1) & ControlChars.CrLf & add_array(2) & " " & add_array(0) & ControlChars.CrLf & add_array(3) & " " & add_array(4) & ControlChars.CrLf & add_array(5) & " " & add_array(6) & ControlChars.CrLf & add_array(7) & " " & add_array(8) & ControlChars.CrLf & "Etc..." & ControlChars.CrLf & ControlChars.CrLf & "If so, then the password entered for the old file" & ControlChars.CrLf & "is correct, and the import will work.", MsgBoxStyle.YesNo, "Verify Data to Import") = MsgBoxResult.No Then
                                        FileClose(filen)
                                        lblCount.Text = "Importing Records: (cancelled)"
                                        Exit Sub
                                    End If
                                End If
                                EndAdd()
                            End If
                        End If
                    End If
                End If
            End While
            lblCount.Text = "Importing Records: " & Str(num_imported) & " (DONE)"
            FileClose(filen)
            If optFormatOldVersion.Checked Then
                'dBase data imported, check for import of CatA & Fields:
                '4.x and older import categories from CatA
                Dim fileprefix As String = Replace(lblFilename.Text, "InfoSafeMain.cdb", "")
                ' Categories are offered first and then fields. Each file asks its own question
                ' and resets the progress count.
                import_old_DBs(fileprefix & "InfoSafeCat.cdb", "Categories", "cat")
                import_old_DBs(fileprefix & "InfoSafeField.cdb", "Fields", "field")
            End If
            Beep()
            If optFormatOldVersion.Checked Then
                MsgBox("Import of old data complete." & ControlChars.CrLf & ControlChars.CrLf & "The old master password was not used." & ControlChars.CrLf & ControlChars.CrLf & "Please set a password from the Edit / Change Password menu item.", MsgBoxStyle.OkOnly, "Import Complete")
            Else
                MsgBox("Import Complete", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Import")
            End If
        Catch ex As Exception
            ShowError(ex, "cmdImport_Click")
            ' filen is closed here too, because the early exits inside the Try do not all close
            ' it.
            FileClose(filen)
        Finally
            ' Every exit from the Try runs this block, including the early Exit Sub after a
            ' validation message, so the password overlay is always reset.
            build_array_overlay(currPW)
            ' Only the old-format StreamReader needs closing here; the CSV handle goes through
            ' FileClose.
            If oldFile IsNot Nothing Then oldFile.Close()
            cmdImport.Visible = True
            cmdFileName.Visible = True
            lblCount.Text = ""
        End Try
        ' Closed here, not in the Finally: after a validation message the dialog stays open with
        ' the user's choices, to be corrected.
        Me.Close()
	End Sub
	
	''' <summary>
	''' Fills the available list with "IGNORE this field", "Category" and a Label and a Data entry
	''' for fields 1 to 12, 26 entries in all. It then restores the last file, field order, header
	''' options and delimiter from the INI file.
	''' </summary>
	Private Sub frmImport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            lstFieldsSelected.Items.Clear()
            lstFieldsAvailable.Items.Clear()
            lstFieldsAvailable.Items.Add("IGNORE this field")
            lstFieldsAvailable.Items.Add("Category")
            Dim t1 As Short
            For t1 = 0 To 11
                lstFieldsAvailable.Items.Add("Field " & Format(t1 + 1, "#0") & " Label")
                lstFieldsAvailable.Items.Add("Field " & Format(t1 + 1, "#0") & " Data")
            Next t1

            Dim filename As String = ReadINI("Main", "ImportFile", "", INIfile)
            If filename <> "" Then lblFilename.Text = filename

            Dim buf As String = ReadINI("Main", "ImportFields", "", INIfile)
            If buf <> "" Then
                ' Each saved entry ends in "~~", so Split leaves an empty last element, which the
                ' loop to UBound-1 drops. For example, "A~~B~~" adds A and B.
                Dim ar() As String = Split(buf, "~~")
                For t1 = 0 To UBound(ar) - 1
                    lstFieldsSelected.Items.Add(ar(t1))
                Next t1
            End If
            buf = ReadINI("Main", "ImportFields2", "", INIfile)
            If buf <> "" Then
                Dim ar() As String = Split(buf, "~~")
                For t1 = 0 To UBound(ar) - 1
                    lstFieldsSelected.Items.Add(ar(t1))
                Next t1
            End If
            buf = ReadINI("Main", "ImportFields3", "", INIfile)
            If buf <> "" Then
                Dim ar() As String = Split(buf, "~~")
                For t1 = 0 To UBound(ar) - 1
                    lstFieldsSelected.Items.Add(ar(t1))
                Next t1
            End If
            ' The stored value is the CheckState number. A missing or non-numeric value gives 0,
            ' which is Unchecked.
            chkHeader.CheckState = CType(Val(ReadINI("Main", "ImportHeaderRow", "0", INIfile)), CheckState)
            chkFieldnames.CheckState = CType(Val(ReadINI("Main", "ImportFieldnames", "0", INIfile)), CheckState)
            Dim tmp As String = ReadINI("Main", "ImportDelim", "comma", INIfile)
            If tmp = "comma" Then
                optDLcomma.Checked = True
            Else
                optDLtab.Checked = True
            End If


            ' The old format is selected first. When import_old_data is set, the path is pointed
            ' at InfoSafeMain.cdb in dataPath, and the method returns before the saved format can
            ' change anything.
            optFormatOldVersion.Checked = True
            If import_old_data = True Then
                MsgBox("The import form will now be shown, please use it to import your old InfoSafe data.", MsgBoxStyle.OkOnly, "Import InfoSafe Data")
                optFormatOldVersion.Checked = True
                lblFilename.Text = dataPath & "InfoSafeMain.cdb"
                Exit Sub
            End If

            ' An unrecognised stored value leaves the old format selected.
            tmp = ReadINI("Main", "ImportFormat", "OldVersion", INIfile)
            If tmp = "CSV" Then
                optFormatCSV.Checked = True
            ElseIf tmp = "OldVersion" Then
                optFormatOldVersion.Checked = True
            End If
        Catch ex As Exception
            ShowError(ex, "frmImport_Load")
        End Try
    End Sub
	
	Private Sub frmImport_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
		Me.Close()
	End Sub
	
	''' <summary>
	''' CSV enables the field lists, ordering buttons, delimiter choices and header boxes, and the
	''' old format disables them all.
	''' </summary>
	Private Sub SetFormState()
		Dim enabled As Boolean
		
		If optFormatCSV.Checked = True Then enabled = True Else enabled = False
        cmdAdd.Enabled = enabled
        cmdRemove.Enabled = enabled
        cmdAll.Enabled = enabled
        cmdNone.Enabled = enabled
        lstFieldsAvailable.Enabled = enabled
        lstFieldsSelected.Enabled = enabled
        cmdUp.Enabled = enabled
        cmdDown.Enabled = enabled
        lblAvailable.Enabled = enabled
        lblSelected.Enabled = enabled
        lblOrder.Enabled = enabled
        optDLcomma.Enabled = enabled
        optDLtab.Enabled = enabled
        chkFieldnames.Enabled = enabled
        chkHeader.Enabled = enabled

    End Sub

    ''' <summary>
    ''' Reads one logical record from filen into ar(0) to ar(num_fields-1) and returns True. For a
    ''' blank line it returns False without touching ar.
    ''' </summary>
    Private Function dCSV(ByRef filen As Int32, ByRef ar() As String, ByRef num_fields As Integer, ByRef sep As String) As Boolean
        'parse CSV files, read back as String()
        'elements delimited by ',' or TAB
        'return False if the line is empty

        Dim bigstr As String
        bigstr = LineInput(filen)
        Dim t1 As Integer

        'may need to append additional lines
        If Len(Trim(bigstr)) < 1 Then
            'last line in a cdb - empty line
            dCSV = False
            Exit Function
        Else
            ' The record goes on to the next lines when its last quote comes right after a comma,
            ' which means a quoted field was opened but not closed. That opening quote is removed.
            Dim t2 As Integer = bigstr.LastIndexOf(CChar(""""))
            If t2 > 2 AndAlso bigstr.Substring(t2 - 1, 2) = ",""" Then
                'remove this quote so that there is now a newline at end of record
                bigstr = bigstr.Remove(t2, 1)
                'this record spans more than one line
                'read lines until trailing quote is found
                Dim still_looking As Boolean = True
                Dim second_line As String = ""
                ' Further lines are added with their quotes removed, joined by CR LF. Reading
                ' stops when a quote at index 2 or later has a comma after it or ends the trimmed
                ' line, or when the file ends.
                While still_looking And Not EOF(filen)
                    second_line = LineInput(filen)

                    If second_line.IndexOf(CChar("""")) > 1 Then
                        If second_line.LastIndexOf(",") > second_line.LastIndexOf(CChar("""")) Then still_looking = False
                        If second_line.LastIndexOf(CChar("""")) = Trim(second_line).Length - 1 Then still_looking = False
                    End If
                    ' A blank line inside the field is kept as an extra line break.
                    If Len(Trim(second_line)) < 1 Then second_line = vbCrLf ' empty line between data
                    bigstr = bigstr & vbCrLf & second_line.Replace("""", "")
                End While
            End If
            ' The added separator gives the last field an end marker, so the search for the next
            ' separator finds it.
            bigstr &= sep

            Dim t As Integer = 0
            For t2 = 0 To num_fields - 1
                ar(t2) = ""
            Next t2
            ' t marks the separator before the current field, or 0 at the start. A field in quotes
            ' runs to the next quote-comma pair, and any other field runs to the next separator.
            ' If no separator is found, t becomes -1 and the remaining fields stay empty.
            For t2 = 0 To num_fields - 1
                If t > -1 Then
                    If ((Mid(bigstr, t + 2, 1) = """" And t > 0 And sep = ",") Or (bigstr.Substring(0, 1) = """" And t = 0 And sep = ",")) Then
                        ' t moves from the separator to the opening quote; t1 is the closing quote.
                        If t > 0 Then t = t + 1
                        ' For example, with "a,b",c, and t=0: t1=4, Mid(bigstr,2,3) gives a,b and
                        ' t becomes 5. The next field then yields c.
                        t1 = bigstr.IndexOf(""",", t + 1)
                        'now t and t1 are the start and end positions of the field, copy it over to ar()
                        ar(t2) = Mid(bigstr, t + 2, t1 - t - 1)
                        'if there are any quotes in the text, take out the second one
                        'CAUTION - could be a double quote in there, so check for that
                        ar(t2) = Replace(ar(t2), """""", """")
                        t = t1 + 1
                    Else
                        t1 = bigstr.IndexOf(sep, t + 1) 'look for separator following our start
                        If t1 > t Then
                            'we have found another separator
                            If t = 0 Then t = -1
                            ar(t2) = Mid(bigstr, t + 2, t1 - t - 1)
                        End If
                        t = t1 'set start point at first char after separator or to EOL
                    End If
                End If
            Next t2
            dCSV = True
        End If
    End Function

    ''' <summary>
    ''' Imports one older category or field file after asking the user. It slices each line like the
    ''' main old-format import and saves a master entry: a name only for fields, or a name and ten
    ''' labels for categories.
    ''' </summary>
    Private Sub import_old_DBs(ByVal fn As String, ByVal filetype As String, ByVal activeDB As String)

        'import info from old databases

        Dim cdb As IO.StreamReader = Nothing, t1 As Integer = -1, tempstr As String = "", tempstr2 As String = "", t As Integer = 0

        Try
            ' The module-wide activeDB is set before any saving, and the save branch below tests
            ' that value.
            CommonMod.activeDB = activeDB

            import_status = CStr(0)
            If My.Computer.FileSystem.FileExists(fn) Then
                result = MsgBox("Old " & filetype & " were found, do you want to import them?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Import " & filetype)

                If result = MsgBoxResult.Yes Then
                    cdb = New IO.StreamReader(fn, System.Text.Encoding.GetEncoding(1252))
                    num_imported = 0
                    lblCount.Visible = True

                    While Not cdb.EndOfStream
                        import_file = cdb.ReadLine()
                        ' Comment lines, lines of 3 characters or fewer and lines with "0x0002"
                        ' starting at character 12 are skipped.
                        If Not (Mid(CStr(import_file), 1, 1) = "#") And Len(import_file) > 3 And Not (Mid(CStr(import_file), 12, 6) = "0x0002") Then
                            'get key info then trim up string
                            t1 = InStr(CStr(import_file), ",")
                            import_file = import_file.Substring(t1, import_file.Length - t1)
                            t1 = InStr(CStr(import_file), ",""")
                            import_file = import_file.Substring(t1 + 1, import_file.Length - t1 - 1)
                            t1 = InStr(CStr(import_file), """,""")
                            ' This skips past the first quoted value, so the text before the next
                            ' separator is the entry's name.
                            import_file = import_file.Substring(t1 + 2, import_file.Length - t1 - 2)
                            t1 = InStr(CStr(import_file), """,""")
                            tempstr = Replace(import_file.Substring(0, t1 - 1), """""", """", Compare:=CompareMethod.Text)
                            If activeDB = "cat" Then
                                ' For categories, the next ten quoted values fill add_array(0) to
                                ' (9). This is safe only because the main import has finished with
                                ' add_array.
                                For t = 0 To 9
                                    import_file = import_file.Substring(t1 + 2, import_file.Length - t1 - 2)
                                    t1 = InStr(CStr(import_file), """,""")
                                    add_array(t) = Replace(import_file.Substring(0, t1 - 1), """""", """", Compare:=CompareMethod.Text)
                                Next t
                            End If
                            tempstr2 = CreateKey(tempstr)
                            If InstallType <> "Win" Then
                                'all Palm files are saved as category 8
                                import_status = CStr(8)
                            End If
                            If CommonMod.activeDB = "field" Then
                                save_master_field("add", CShort(import_status), tempstr2, tempstr)
                            ElseIf CommonMod.activeDB = "cat" Then
                                ' The ten labels go in order, followed by two empty values.
                                save_master_cat("add", CShort(import_status), tempstr2, tempstr, add_array(0), add_array(1), add_array(2), add_array(3), add_array(4), add_array(5), add_array(6), add_array(7), add_array(8), add_array(9), "", "")
                            End If
                            num_imported = num_imported + 1
                            lblCount.Text = "Importing " & filetype & ": " & Str(num_imported)
                            lblCount.Refresh()
                        End If
                    End While
                    cdb.Close()
                    lblCount.Text = "Importing " & filetype & ": " & Str(num_imported) & " (DONE)"
                    lblCount.Refresh()
                End If

            End If
        Catch ex As Exception
            ShowError(ex, "import_old_DBs")
            If cdb IsNot Nothing Then cdb.Close()
        End Try
    End Sub

    Private Sub cmdFileName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileName.Click
        Dim userOpt As DialogResult
        Dim t1 As Integer
        Try
            ' A dot in the label is taken to mean a full file path, so the folder up to and
            ' including the last backslash becomes the starting directory. For example,
            ' C:\Old\a.cdb gives C:\Old\.
            If InStr(lblFilename.Text, ".") > 0 Then
                'directory is given - trim off filename
                OpenFileDialog1.InitialDirectory = lblFilename.Text.Substring(0, InStrRev(lblFilename.Text, "\"))
            End If
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.FilterIndex = 0
            ' Filter 1 is used for the old format and filter 2 for CSV, so the dialog opens on the
            ' matching file type.
            If optFormatOldVersion.Checked = True Then OpenFileDialog1.FilterIndex = 1
            If optFormatCSV.Checked = True Then OpenFileDialog1.FilterIndex = 2

            userOpt = OpenFileDialog1.ShowDialog
            ' Any result other than Cancel is taken as a chosen file.
            If userOpt <> System.Windows.Forms.DialogResult.Cancel Then
                lblFilename.Text = OpenFileDialog1.FileName

                t1 = FreeFile()

                'show the first line of the file as a sample
                FileOpen(t1, lblFilename.Text, OpenMode.Input)
                ' LineInput throws on an empty file. The Catch below closes the file and reports
                ' it, and the label keeps the new file name.
                lblSample.Text = LineInput(t1)

                FileClose(t1)
            End If
        Catch ex As Exception
            ' The handle is closed here as well, so a failed first-line read does not leave the
            ' file open.
            FileClose(t1)
            ShowError(ex, "cmdFileName_Click")
        End Try
    End Sub

    Private Sub optFormatOldVersion_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFormatOldVersion.CheckedChanged
        ' Checking one radio button unchecks the other, and both handlers call SetFormState to
        ' match the controls to the new format.
        SetFormState()
    End Sub

    Private Sub optFormatCSV_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFormatCSV.CheckedChanged
        SetFormState()
    End Sub

End Class
