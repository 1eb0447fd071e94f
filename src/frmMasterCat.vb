' Maintains a master list of either categories or fields, chosen by the shared activeDB value, in
' the database table that lookup_table_name returns for it. frmMasterCat_Load sets up the form for
' the chosen list and calls load_list, which fills gridMaster: the name in column 0, up to twelve
' field names in hidden columns 1–12 for categories, the key in column 13 and REC_STATUS in column
' 14. Edit and copy move a grid row into the text and combo boxes, and cmdAdd_Click writes them
' back as an add or an update, reloads the grid and reselects the saved name. Deletes and clears
' either remove rows or set REC_STATUS to 2, depending on InstallType and each row's status. The
' queries here run on the shared cmd, except in cmdDelete_Click, which builds its own command on
' con.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Friend Class frmMasterCat
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Rebuilds the grid from the table, skipping rows whose REC_STATUS is 2, because the delete
    ''' paths write 2 instead of removing the row. Rows come ordered by Key, so the grid order
    ''' follows keys, not names.
    ''' </summary>
    Public Sub load_list()
        ' Setting the row count to 1 keeps only the fixed header row and drops every entry before
        ' the reload.
        Dim rdr As OleDb.OleDbDataReader
        '
        gridMaster.Rows.Count = 1
        '
        cmd.CommandText = "SELECT * FROM " & lookup_table_name(activeDB) & " WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"
        ' The reader must be closed before the shared command runs anything else.
        rdr = cmd.ExecuteReader
        '
        If rdr.HasRows Then
            Do While rdr.Read
                With gridMaster
                    ' AddItem puts the name from table column 3 into grid column 0 of a new last
                    ' row; the SetData calls below then fill that same row through Rows.Count - 1.
                    .AddItem(CStr(rdr.Item(3)))
                    ' Only categories carry the twelve field-name columns (table columns 4–15 go
                    ' to grid columns 1–12). For fields, those grid cells stay unset.
                    If activeDB = "cat" Then
                        .SetData(.Rows.Count - 1, 1, rdr.Item(4), True)
                        .SetData(.Rows.Count - 1, 2, rdr.Item(5), True)
                        .SetData(.Rows.Count - 1, 3, rdr.Item(6), True)
                        .SetData(.Rows.Count - 1, 4, rdr.Item(7), True)
                        .SetData(.Rows.Count - 1, 5, rdr.Item(8), True)
                        .SetData(.Rows.Count - 1, 6, rdr.Item(9), True)
                        .SetData(.Rows.Count - 1, 7, rdr.Item(10), True)
                        .SetData(.Rows.Count - 1, 8, rdr.Item(11), True)
                        .SetData(.Rows.Count - 1, 9, rdr.Item(12), True)
                        .SetData(.Rows.Count - 1, 10, rdr.Item(13), True)
                        .SetData(.Rows.Count - 1, 11, rdr.Item(14), True)
                        .SetData(.Rows.Count - 1, 12, rdr.Item(15), True)
                    End If
                    ' Table column 2 is the key that edits, deletes and the duplicate check look
                    ' up in grid column 13. Table column 1 is the status, read later into
                    ' lblStatus.
                    .SetData(.Rows.Count - 1, 13, rdr.Item(2), True)
                    .SetData(.Rows.Count - 1, 14, rdr.Item(1), True)
                End With
            Loop
        End If
        ' Selecting row 1 puts the first entry under the cursor whenever the list is not empty.
        ' The header is row 0.
        rdr.Close()
        '
        If gridMaster.Rows.Count > 1 Then gridMaster.RowSel = 1
        '
    End Sub
	
    ''' <summary>
    ''' Removes or marks the row whose Key equals tempkey. A row at status 8, or any row on a "Win"
    ''' install, is deleted outright; otherwise it is kept with REC_STATUS 2 so load_list hides it.
    ''' If no row matches, nothing changes. Errors are shown through ShowError and not rethrown, so
    ''' a caller such as cmdAdd_Click goes on with its save.
    ''' </summary>
    Public Sub delete_master(ByVal tempkey As String)
        Dim rdr As OleDb.OleDbDataReader
        Dim ret As Integer
        '
        Try
            ' Single quotes are doubled because the key is placed inside a quoted SQL literal; a
            ' key like O'Neil becomes O''Neil.
            tempkey = Replace(tempkey, "'", "''")
            cmd.CommandText = "SELECT * FROM " & lookup_table_name(activeDB) & " WHERE [" & "Key" & "]='" & tempkey & "'"
            rdr = cmd.ExecuteReader
            '
            If rdr.HasRows Then
                rdr.Read()
                ' Column 1 is read as a 16-bit integer status. VB's Or evaluates both sides, which
                ' is harmless here.
                If rdr.GetInt16(1) = 8 Or InstallType = "Win" Then
                    cmd.CommandText = "DELETE FROM " & lookup_table_name(activeDB) & " WHERE [" & "Key" & "]='" & tempkey & "'"
                Else
                    cmd.CommandText = "UPDATE " & lookup_table_name(activeDB) & " SET [REC_STATUS]='2' WHERE [" & "Key" & "]='" & tempkey & "'"
                End If
                ' The reader is closed before the same command object runs the DELETE or UPDATE.
                rdr.Close()
                ret = cmd.ExecuteNonQuery()
            Else
                rdr.Close()
            End If
            '
        Catch ex As Exception
            ShowError(ex, "delete_master")
        End Try
    End Sub
	
    ''' <summary>
    ''' Saves the form's contents. The button's text selects the mode: "&amp;Add" (set by
    ''' cmdClear_Click) inserts, any other text (cmdEdit_Click sets "Update") edits the entry whose
    ''' original key is in lblKey. A rename is done as a delete of the old key followed by an add
    ''' under the new key; an unchanged key is saved in place as an update.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdAdd.Click
        Dim key As String
        Dim tempcat As String
        Dim tempstat As Short
        Dim newStatus As Short
        Dim temppos As Integer
		Try
			
			' An empty name is ignored with no message.
			If txtCat.Text = "" Then Exit Sub
			
			tempstat = 0
			' lblStatus holds the status of the row being edited; it is only read in the update
			' branch.
			If Not lblStatus.Text = "" Then tempstat = CShort(lblStatus.Text)
			newStatus = 0
			
			tempcat = txtCat.Text
			key = ""
			' The key is derived from the name by CreateKey, so comparing it with lblKey shows
			' whether the edit changed the key.
			key = CreateKey(txtCat.Text)
			
			If Not cmdAdd.Text = "&Add" Then
				If Not key = lblKey.Text Then
					' A key that another listed entry has would not be added, so the edited entry is
					' kept and nothing is saved, rather than deleted for an add that cannot happen.
					If gridMaster.FindRow(key, 1, 13, True) > 0 Then Exit Sub
					' The old entry goes through delete_master's rules, so on a non-"Win" install
					' it may remain in the table with status 2 while the renamed entry is added
					' with status 8.
					delete_master(lblKey.Text)
					If Not InstallType = "Win" Then newStatus = 8
					If activeDB = "field" Then
						save_master_field("add", newStatus, key, tempcat)
					ElseIf activeDB = "cat" Then 
                        save_master_cat("add", newStatus, key, tempcat, cboField1.Text, cboField2.Text, cboField3.Text, cboField4.Text, cboField5.Text, cboField6.Text, cboField7.Text, cboField8.Text, cboField9.Text, cboField10.Text, cboField11.Text, cboField12.Text)
					End If
				Else
					If Not InstallType = "Win" Then
						' An updated row gets status 4, but a row still at 8 keeps 8. On "Win"
						' installs newStatus stays 0.
						If tempstat <> 8 Then
							newStatus = 4
						Else
							newStatus = 8
						End If
					End If
					If activeDB = "field" Then
						save_master_field("update", newStatus, key, tempcat)
					ElseIf activeDB = "cat" Then 
                        save_master_cat("update", newStatus, key, tempcat, cboField1.Text, cboField2.Text, cboField3.Text, cboField4.Text, cboField5.Text, cboField6.Text, cboField7.Text, cboField8.Text, cboField9.Text, cboField10.Text, cboField11.Text, cboField12.Text)
					End If
				End If
			Else
				' Limits apply only when adding. Rows.Count - 1 is the number of entries: with 3
				' entries the grid has 4 rows, so the add is refused once 3 reaches the maximum.
				Select Case activeDB
					Case "cat"
						If gridMaster.Rows.Count - 1 >= maxMasterCat Then
							result = MsgBox("The maximum number of Categories is " & Format(maxMasterCat, "0") & ".", MsgBoxStyle.OkOnly, "Maximum Categories")
							Exit Sub
						End If
					Case "field"
						If gridMaster.Rows.Count - 1 >= maxMasterField Then
							result = MsgBox("The maximum number of Fields is " & Format(maxMasterField, "0") & ".", MsgBoxStyle.OkOnly, "Maximum Fields")
							Exit Sub
						End If
				End Select
				
				If Not InstallType = "Win" Then newStatus = 8
				If activeDB = "field" Then
					save_master_field("add", newStatus, key, tempcat)
                ElseIf activeDB = "cat" Then
                    save_master_cat("add", newStatus, key, tempcat, cboField1.Text, cboField2.Text, cboField3.Text, cboField4.Text, cboField5.Text, cboField6.Text, cboField7.Text, cboField8.Text, cboField9.Text, cboField10.Text, cboField11.Text, cboField12.Text)
				End If
			End If
			
			' After any save the grid is reloaded from the table and the form returns to Add mode.
			' The saved entry is then found by its name in column 0, case-sensitive from row 1;
			' FindRow returns -1 when it is absent, leaving the selection on the header row.
			load_list()
			cmdClear_Click(eventSender, eventArgs)
			temppos = gridMaster.FindRow(tempcat, 1, 0, True)
			If temppos > 0 Then
				gridMaster.RowSel = temppos
				gridMaster.Row = temppos
			Else
				gridMaster.RowSel = 0
			End If
			
		Catch ex As Exception
			ShowError(ex, "cmdAdd_Click")
			FileClose(1)
		End Try
	End Sub
	
    ''' <summary>
    ''' Deletes the selected entry from both the table and the grid, using the same status rules as
    ''' delete_master, but on its own command object, and without the confirmation the clear-list
    ''' menu asks for.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles menuDelete.Click
        Dim rdr As OleDb.OleDbDataReader
        Dim cmd2 As New OleDb.OleDbCommand
        Dim tempkey As String
        Dim ret As Integer
        Dim tempitem As Integer
		Try
			
			' Row 0 is the header, so a selection below 1 means no entry is chosen.
			If gridMaster.RowSel < 1 Then Exit Sub
			
			' The key comes from hidden grid column 13, with quotes doubled for the SQL literal.
			tempkey = Replace(gridMaster.GetData(gridMaster.RowSel, 13), "'", "''")
			cmd2.Connection = con
			cmd2.CommandText = "SELECT * FROM " & lookup_table_name(activeDB) & " WHERE [" & "Key" & "]='" & tempkey & "'"
			rdr = cmd2.ExecuteReader
			'
			If rdr.HasRows Then
				rdr.Read()
				If rdr.GetInt16(1) = 8 Or InstallType = "Win" Then
					cmd2.CommandText = "DELETE FROM " & lookup_table_name(activeDB) & " WHERE [" & "Key" & "]='" & tempkey & "'"
				Else
					cmd2.CommandText = "UPDATE " & lookup_table_name(activeDB) & " SET [REC_STATUS]='2' WHERE [" & "Key" & "]='" & tempkey & "'"
				End If
				rdr.Close()
				ret = cmd2.ExecuteNonQuery()
			Else
				rdr.Close()
			End If
			
			tempitem = gridMaster.RowSel ' use the DISPLAY - position in grid
			' The grid row is removed even when no table row matched the key.
			gridMaster.Rows.Remove(tempitem)
			
			' The selection stays at the same position, which now holds the next entry. With 4
			' entries (5 rows), deleting row 2 leaves 4 rows and keeps row 2 selected; deleting
			' row 4 leaves 4 rows, so 4 is not below the count and row 3, the new last entry, is
			' selected.
			If tempitem < gridMaster.Rows.Count Then
				gridMaster.RowSel = tempitem
			Else
				If gridMaster.Rows.Count > 1 Then gridMaster.RowSel = gridMaster.Rows.Count - 1
			End If
			
		Catch ex As Exception
			ShowError(ex, "cmdDelete_Click")
		End Try
	End Sub
	
    ''' <summary>
    ''' Loads the selected grid row into the form and switches the save button to "Update". lblKey
    ''' keeps the original key, which cmdAdd_Click compares with the key of the edited name to
    ''' detect a rename. lblStatus keeps the row's status for the update.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles menuEdit.Click
        Try
            '
            If gridMaster.RowSel < 1 Then Exit Sub
            '
            ' Cleared first, so that a NULL column, which is skipped below since converting DBNull
            ' to a string throws, leaves its box empty and not with the previous row's name.
            cmdClear_Click(eventSender, eventArgs)
            txtCat.Text = gridMaster.GetData(gridMaster.RowSel, 0)
            If gridMaster.GetData(gridMaster.RowSel, 1) IsNot DBNull.Value Then
                cboField1.Text = gridMaster.GetData(gridMaster.RowSel, 1)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 2) IsNot DBNull.Value Then
                cboField2.Text = gridMaster.GetData(gridMaster.RowSel, 2)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 3) IsNot DBNull.Value Then
                cboField3.Text = gridMaster.GetData(gridMaster.RowSel, 3)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 4) IsNot DBNull.Value Then
                cboField4.Text = gridMaster.GetData(gridMaster.RowSel, 4)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 5) IsNot DBNull.Value Then
                cboField5.Text = gridMaster.GetData(gridMaster.RowSel, 5)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 6) IsNot DBNull.Value Then
                cboField6.Text = gridMaster.GetData(gridMaster.RowSel, 6)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 7) IsNot DBNull.Value Then
                cboField7.Text = gridMaster.GetData(gridMaster.RowSel, 7)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 8) IsNot DBNull.Value Then
                cboField8.Text = gridMaster.GetData(gridMaster.RowSel, 8)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 9) IsNot DBNull.Value Then
                cboField9.Text = gridMaster.GetData(gridMaster.RowSel, 9)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 10) IsNot DBNull.Value Then
                cboField10.Text = gridMaster.GetData(gridMaster.RowSel, 10)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 11) IsNot DBNull.Value Then
                cboField11.Text = gridMaster.GetData(gridMaster.RowSel, 11)
            End If
            If gridMaster.GetData(gridMaster.RowSel, 12) IsNot DBNull.Value Then
                cboField12.Text = gridMaster.GetData(gridMaster.RowSel, 12)
            End If
            ' Key and status are copied without a DBNull check, so they are expected to be present
            ' on every listed row.
            lblKey.Text = gridMaster.GetData(gridMaster.RowSel, 13)
            lblStatus.Text = gridMaster.GetData(gridMaster.RowSel, 14)
            cmdAdd.Text = "Update"
            txtCat.Focus()
            '
        Catch ex As Exception
            '
            ShowError(ex, "cmdEdit_Click")
            '
        End Try
    End Sub
	
    ''' <summary>
    ''' Returns the form to Add mode by emptying the name and field boxes and restoring the
    ''' "&amp;Add" caption that cmdAdd_Click tests. lblKey and lblStatus are left as they were; the
    ''' add path does not read them.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClear.Click
        txtCat.Text = ""
        cboField1.Text = ""
        cboField2.Text = ""
        cboField3.Text = ""
        cboField4.Text = ""
        cboField5.Text = ""
        cboField6.Text = ""
        cboField7.Text = ""
        cboField8.Text = ""
        cboField9.Text = ""
        cboField10.Text = ""
        cboField11.Text = ""
        cboField12.Text = ""
        cmdAdd.Text = "&Add"
        txtCat.Focus()
    End Sub
	
    ''' <summary>
    ''' Only closes the form; every add, update and delete has already been written to the table.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click
        Me.Close()
    End Sub
	
    ''' <summary>
    ''' Sets up the form for the list named by activeDB: "cat" gets the category limits, the copy
    ''' button, and twelve field combos. Each combo offers the name (column 3) of every
    ''' InfoSafeField row not at status 2. Any other value gets the field limits with the combos
    ''' hidden. The grid then shows only the name column.
    ''' </summary>
    Private Sub frmMasterCat_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim rdr As OleDb.OleDbDataReader
        Try
            Select Case activeDB
                Case "cat"
                    txtCat.MaxLength = maxCatLength
                    lblNew.Text = "New Category:"
                    btnCopyCat.Visible = True
                    ' The combos are filled before load_list runs because both use the shared cmd,
                    ' and this reader is closed first.
                    cmd.CommandText = "SELECT * FROM InfoSafeField WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"
                    rdr = cmd.ExecuteReader
                    If rdr.HasRows Then
                        Do While rdr.Read
                            cboField1.Items.Add(rdr.Item(3))
                            cboField2.Items.Add(rdr.Item(3))
                            cboField3.Items.Add(rdr.Item(3))
                            cboField4.Items.Add(rdr.Item(3))
                            cboField5.Items.Add(rdr.Item(3))
                            cboField6.Items.Add(rdr.Item(3))
                            cboField7.Items.Add(rdr.Item(3))
                            cboField8.Items.Add(rdr.Item(3))
                            cboField9.Items.Add(rdr.Item(3))
                            cboField10.Items.Add(rdr.Item(3))
                            cboField11.Items.Add(rdr.Item(3))
                            cboField12.Items.Add(rdr.Item(3))
                        Loop
                    End If
                    rdr.Close()
                    Me.Text = "Edit Category Master List"
                    lblField1.Visible = True
                    cboField1.Visible = True
                    lblField2.Visible = True
                    cboField2.Visible = True
                    lblField3.Visible = True
                    cboField3.Visible = True
                    lblField4.Visible = True
                    cboField4.Visible = True
                    lblField5.Visible = True
                    cboField5.Visible = True
                    lblField6.Visible = True
                    cboField6.Visible = True
                    lblField7.Visible = True
                    cboField7.Visible = True
                    lblField8.Visible = True
                    cboField8.Visible = True
                    lblField9.Visible = True
                    cboField9.Visible = True
                    lblField10.Visible = True
                    cboField10.Visible = True
                    lblField11.Visible = True
                    cboField11.Visible = True
                    lblField12.Visible = True
                    cboField12.Visible = True
                Case Else
                    txtCat.MaxLength = maxFieldLength
                    lblNew.Text = "Field Name:"
                    btnCopyCat.Visible = False
                    Me.Text = "Edit Field Master List"
                    lblField1.Visible = False
                    cboField1.Visible = False
                    lblField2.Visible = False
                    cboField2.Visible = False
                    lblField3.Visible = False
                    cboField3.Visible = False
                    lblField4.Visible = False
                    cboField4.Visible = False
                    lblField5.Visible = False
                    cboField5.Visible = False
                    lblField6.Visible = False
                    cboField6.Visible = False
                    lblField7.Visible = False
                    cboField7.Visible = False
                    lblField8.Visible = False
                    cboField8.Visible = False
                    lblField9.Visible = False
                    cboField9.Visible = False
                    lblField10.Visible = False
                    cboField10.Visible = False
                    lblField11.Visible = False
                    cboField11.Visible = False
                    lblField12.Visible = False
                    cboField12.Visible = False
            End Select
            ' The header cell is set after load_list, which keeps row 0. Removing "New " turns
            ' "New Category:" into "Category:", while "Field Name:" is unchanged.
            load_list()
            gridMaster.SetData(0, 0, Replace(lblNew.Text, "New ", ""))
            With gridMaster
                ' Columns 1–14 are hidden but still hold the field names, key and status that
                ' edit, copy and delete read back.
                .Cols(0).Width = gridMaster.Width
                .Cols(1).Visible = False
                .Cols(2).Visible = False
                .Cols(3).Visible = False
                .Cols(4).Visible = False
                .Cols(5).Visible = False
                .Cols(6).Visible = False
                .Cols(7).Visible = False
                .Cols(8).Visible = False
                .Cols(9).Visible = False
                .Cols(10).Visible = False
                .Cols(11).Visible = False
                .Cols(12).Visible = False
                .Cols(13).Visible = False
                .Cols(14).Visible = False
            End With
            cmdClear_Click(eventSender, eventArgs)
        Catch ex As Exception
            ShowError(ex, "frmMasterCat_Load")
        End Try
    End Sub
	
    ''' <summary>
    ''' Enter in the name box moves on to the first field combo when editing categories; for fields
    ''' it saves at once through cmdAdd_Click. Marking the event handled keeps the Enter key from
    ''' reaching the text box.
    ''' </summary>
    Private Sub txtCat_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles txtCat.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        '
        If KeyAscii = Keys.Enter Then
            If activeDB = "cat" Then
                cboField1.Focus()
            Else
                cmdAdd_Click(eventSender, eventArgs)
            End If
            KeyAscii = 0
            eventArgs.Handled = True
        End If
    End Sub
	
    ''' <summary>
    ''' Empties the whole list after a Yes/No confirmation and does nothing when it is already
    ''' empty.
    ''' </summary>
    Private Sub mnuClearList_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuClearList.Click

        Dim ret As Integer
        Dim msg As String
        '
        Try
            '
            If gridMaster.Rows.Count = 1 Then Exit Sub
            '
            msg = "Do you want to CLEAR this Master List?" & CR & CR & "This will delete ALL entries."
            '
            If MsgBox(msg, MsgBoxStyle.YesNo, "Clear Master List") = MsgBoxResult.Yes Then
                ' The grid is emptied before the table changes are made.
                gridMaster.Rows.Count = 1
                '
                If InstallType <> "Win" Then
                    '
                    cmd.CommandText = "DELETE FROM " & lookup_table_name(activeDB) & "  WHERE [REC_STATUS]=8"
                    ' The DELETE of status-8 rows must come before the UPDATE: run the other way
                    ' round, those rows would already be at 2 and would be kept instead of
                    ' removed.
                    ret = cmd.ExecuteNonQuery
                    '
                    cmd.CommandText = "UPDATE " & lookup_table_name(activeDB) & "  SET [REC_STATUS]=2 WHERE [REC_STATUS]<>2"
                    ret = cmd.ExecuteNonQuery
                    '
                Else
                    '
                    cmd.CommandText = "DELETE FROM " & lookup_table_name(activeDB)
                    ret = cmd.ExecuteNonQuery
                    '
                End If
                '
            End If
            '
        Catch ex As Exception
            '
            ShowError(ex, "mnuClearList_Click")
            '
        End Try
        '
    End Sub

    ''' <summary>
    ''' Clears first so the form is in Add mode, then prefills a renamed copy; saving it creates a
    ''' new entry. A NULL field column copies as an empty box (DBNull's text is empty). MaxLength
    ''' only limits typing, so the name plus " - Copy" can exceed 25 characters.
    ''' </summary>
    Private Sub btnCopyCat_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles btnCopyCat.Click
        '
        Try
            '
            If gridMaster.RowSel < 1 Then Exit Sub
            '
            cmdClear_Click(eventSender, eventArgs)
            '
            txtCat.Text = gridMaster.GetData(gridMaster.RowSel, 0) & " - Copy"
            ' ToString avoids the DBNull check used in cmdEdit_Click, since it turns a NULL column
            ' into an empty string; an unset cell from a field list would throw here, but the copy
            ' button is only shown for categories.
            cboField1.Text = gridMaster.GetData(gridMaster.RowSel, 1).ToString()
            cboField2.Text = gridMaster.GetData(gridMaster.RowSel, 2).ToString()
            cboField3.Text = gridMaster.GetData(gridMaster.RowSel, 3).ToString()
            cboField4.Text = gridMaster.GetData(gridMaster.RowSel, 4).ToString()
            cboField5.Text = gridMaster.GetData(gridMaster.RowSel, 5).ToString()
            cboField6.Text = gridMaster.GetData(gridMaster.RowSel, 6).ToString()
            cboField7.Text = gridMaster.GetData(gridMaster.RowSel, 7).ToString()
            cboField8.Text = gridMaster.GetData(gridMaster.RowSel, 8).ToString()
            cboField9.Text = gridMaster.GetData(gridMaster.RowSel, 9).ToString()
            cboField10.Text = gridMaster.GetData(gridMaster.RowSel, 10).ToString()
            cboField11.Text = gridMaster.GetData(gridMaster.RowSel, 11).ToString()
            cboField12.Text = gridMaster.GetData(gridMaster.RowSel, 12).ToString()
            txtCat.Focus()
            '
        Catch ex As Exception
            '
            ShowError(ex, "btnCopyCat_Click")
            '
        End Try
    End Sub

End Class
