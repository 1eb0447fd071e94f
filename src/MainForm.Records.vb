' Lists, searches, shows, adds, copies, deletes and cancels edits of InfoSafeMain records on the
' main form. ShowRecords reads every row whose REC_STATUS is not 2 and may narrow them in SQL by
' the category filter, in code by one or two search terms, or both. It fills the grid with text,
' category and key. ShowRecords, the delete handler and the cancel handler pass a grid row's key
' from column 2 to ShowFields, which loads that row into the edit controls. The shared frmReady
' flag is cleared while code fills controls, so cboCat_TextChanged does not treat those changes as
' user edits. ChangeMode and ptMode track add, edit or idle state and show or hide the Save and
' Cancel buttons.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft
Imports System.Text
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Mode is only read, though it is passed ByRef. "Add" and "Edit" show the Save and Cancel
	''' buttons and mark status panel 1. Any other value, such as "Clear", hides the buttons and
	''' blanks the panel.
	''' </summary>
	Public Sub ChangeMode(ByRef Mode As String)
        ' ptMode latches at "Add": once set, later Edit or Clear calls leave it alone until it is
        ' assigned directly, as the cancel and delete handlers do. An add or edit on an empty
        ' table also sets it to "Add".
        If ptMode <> "Add" Then ptMode = Mode
		If Mode = "Add" Or Mode = "Edit" Then
			cmdNewCancel.Visible = True
			cmdNewSave.Visible = True
			StatusBar1.Items.Item(1).Text = "EDIT MODE"
			'check if db empty
			If count_records("InfoSafeMain") = 0 Then ptMode = "Add"
		Else
			cmdNewCancel.Visible = False
			cmdNewSave.Visible = False
			StatusBar1.Items.Item(1).Text = ""
		End If
	End Sub
	''' <summary>
	''' Loads one InfoSafeMain row into the controls by column position: 0 to txtID, 1 to txtStatus,
	''' 2 to txtKey, 3 to txtValue0, 4 to cboCat, and label/value pairs from column 5 on. An empty
	''' key clears the fields without a query. When no row matches, every control keeps its current
	''' text. Errors go to ShowError.
	''' </summary>
	Public Sub ShowFields(ByVal Key As String)
		Try
			
			Dim rs As OleDb.OleDbDataReader
			If Key = "" Then
				clearFields()
				Exit Sub
			End If
			' Single quotes in the key are doubled so it fits inside the quoted SQL literal. The
			' reader is closed at the end so the shared cmd can run again.
			cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE [Key]='" & Replace(Key, "'", "''") & "'"
			rs = cmd.ExecuteReader()
			If rs.HasRows Then
				rs.Read()
				txtID.Text = rs.GetInt32(0)
				txtStatus.Text = rs.GetInt16(1)
				txtKey.Text = rs.GetString(2)
				txtValue0.Text = rs.GetString(3)
				cboCat.Text = rs.GetString(4)
                ' Columns 5 to 27 pass through decode before display, while columns 2 to 4 are
                ' shown as stored.
                cboField0.Text = decode(rs.GetString(5))
                cboField1.Text = decode(rs.GetString(6))
                txtValue1.Text = decode(rs.GetString(7))
                cboField2.Text = decode(rs.GetString(8))
                txtValue2.Text = decode(rs.GetString(9))
                cboField3.Text = decode(rs.GetString(10))
                txtValue3.Text = decode(rs.GetString(11))
                cboField4.Text = decode(rs.GetString(12))
                txtValue4.Text = decode(rs.GetString(13))
                cboField5.Text = decode(rs.GetString(14))
                txtValue5.Text = decode(rs.GetString(15))
                cboField6.Text = decode(rs.GetString(16))
                txtValue6.Text = decode(rs.GetString(17))
                cboField7.Text = decode(rs.GetString(18))
                txtValue7.Text = decode(rs.GetString(19))
                cboField8.Text = decode(rs.GetString(20))
                txtValue8.Text = decode(rs.GetString(21))
                cboField9.Text = decode(rs.GetString(22))
                txtValue9.Text = decode(rs.GetString(23))
                ' Columns 24 to 27 may hold DBNull, and when they do the matching control keeps
                ' whatever text it had.
                If Not rs.GetValue(24) Is DBNull.Value Then cboField10.Text = decode(rs.GetString(24))
                If Not rs.GetValue(25) Is DBNull.Value Then txtValue10.Text = decode(rs.GetString(25))
                If Not rs.GetValue(26) Is DBNull.Value Then cboField11.Text = decode(rs.GetString(26))
                If Not rs.GetValue(27) Is DBNull.Value Then txtValue11.Text = decode(rs.GetString(27))
                ' SaveOldVars runs only after a row has been found and loaded.
                SaveOldVars()


            End If
            rs.Close()
            Exit Sub
		Catch excep As Exception
			ShowError(excep, "ShowFields")
		End Try
	End Sub

    ''' <summary>
    ''' Tests one search term against one row, with index 0 or 1 choosing the term in SearchText,
    ''' SearchField and SearchType. For "Category" only the category is tested. Otherwise the
    ''' category, field0 as stored and field1 to field19 after decode are tested, and a hit in any
    ''' one is enough. "Equals" needs whole-text equality after lowercasing, and any other type is a
    ''' contains test. Example: findText "ban" against category "Bank" gives "bank".IndexOf("ban") =
    ''' 0, so contains matches but Equals does not.
    ''' </summary>
    Private Function searchSingle(ByVal index As Integer, ByVal Category As String, ByVal field0 As String, ByVal field1 As String, ByVal field2 As String, ByVal field3 As String, _
      ByVal field4 As String, ByVal field5 As String, ByVal field6 As String, ByVal field7 As String, ByVal field8 As String, ByVal field9 As String, _
      ByVal field10 As String, ByVal field11 As String, ByVal field12 As String, ByVal field13 As String, ByVal field14 As String, ByVal field15 As String, ByVal field16 As String, ByVal field17 As String, ByVal field18 As String, ByVal field19 As String) As Boolean
        Dim findText As String
        Dim doit As Boolean = False
        findText = SearchText(index)
        If SearchField(index) = "Category" Then
            If SearchType(index) = "Equals" Then
                If Category.ToLower() = findText Then doit = True
            Else
                If (Category.ToLower().IndexOf(findText)) >= 0 Then doit = True
            End If
        Else
            If SearchType(index) = "Equals" Then
                ' findText is compared with lowercased text, so a match here needs findText
                ' already in lower case, as in the Category branch above.
                If Category.ToLower() = findText Or field0.ToLower() = findText Or decode(field1).ToLower() = findText Or decode(field2).ToLower() = findText Or decode(field3).ToLower() = findText Or decode(field4).ToLower() = findText Or decode(field5).ToLower() = findText Or decode(field6).ToLower() = findText _
                Or decode(field7).ToLower() = findText Or decode(field8).ToLower() = findText Or decode(field9).ToLower() = findText Or decode(field10).ToLower() = findText Or decode(field11).ToLower() = findText Or decode(field12).ToLower() = findText Or decode(field13).ToLower() = findText _
                Or decode(field14).ToLower() = findText Or decode(field15).ToLower() = findText Or decode(field16).ToLower() = findText Or decode(field17).ToLower() = findText Or decode(field18).ToLower() = findText Or decode(field19).ToLower() = findText Then doit = True
            Else
                If (Category.ToLower().IndexOf(findText)) >= 0 Or (field0.ToLower().IndexOf(findText)) >= 0 Or (decode(field1).ToLower().IndexOf(findText)) >= 0 Or (decode(field2).ToLower().IndexOf(findText)) >= 0 Or (decode(field3).ToLower().IndexOf(findText)) >= 0 Or (decode(field4).ToLower().IndexOf(findText)) >= 0 Or (decode(field5).ToLower().IndexOf(findText)) >= 0 Or (decode(field6).ToLower().IndexOf(findText)) >= 0 Or _
                                (decode(field7).ToLower().IndexOf(findText)) >= 0 Or (decode(field8).ToLower().IndexOf(findText)) >= 0 Or (decode(field9).ToLower().IndexOf(findText)) >= 0 Or (decode(field10).ToLower().IndexOf(findText)) >= 0 Or (decode(field11).ToLower().IndexOf(findText)) >= 0 Or (decode(field12).ToLower().IndexOf(findText)) >= 0 Or (decode(field13).ToLower().IndexOf(findText)) >= 0 Or _
                                (decode(field14).ToLower().IndexOf(findText)) >= 0 Or (decode(field15).ToLower().IndexOf(findText)) >= 0 Or (decode(field16).ToLower().IndexOf(findText)) >= 0 Or (decode(field17).ToLower().IndexOf(findText)) >= 0 Or (decode(field18).ToLower().IndexOf(findText)) >= 0 Or (decode(field19).ToLower().IndexOf(findText)) >= 0 Then doit = True
            End If
        End If
        Return doit
    End Function
    Public Sub ShowRecords()
        Try
            Dim rs As OleDb.OleDbDataReader
            Dim were As String
            Dim dosearch As Boolean
            ' Setting Rows.Count to 1 drops every data row and keeps only the header row, so
            ' records start at row 1.
            gridMain.Rows.Count = 1
            Cursor.Current = Cursors.WaitCursor
            ' With frmReady false, cboCat_TextChanged exits at once when ShowFields fills cboCat.
            ' The Finally block restores it and re-enables the form on every path, including Exit
            ' Sub and errors.
            Me.Enabled = False
            frmReady = False
            gridMain.Redraw = False
            were = "" 'whether doing search
            dosearch = False
            ' A filter above index 0 narrows rows in SQL by exact category. Search terms are
            ' tested per row in the loop below, so when both are set, both apply.
            If cboFilter.SelectedIndex > 0 Then
                were = "AND Category = '" & Replace(cboFilter.Items.Item(cboFilter.SelectedIndex).ToString, "'", "''") & "'"
                'and search text is later
            ElseIf Criteria <> "" Then
                'do search
                were = ""
            Else
                were = ""
            End If
            ''do listing or search
            clearFields()
            ' Rows with REC_STATUS 2 are left out, and rows come back sorted by key, which sets
            ' the grid order.
            cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE REC_STATUS <> 2 " & were & " ORDER BY [Key] ASC"
            rs = cmd.ExecuteReader()
            If rs.HasRows Then
                Do While rs.Read()
                    'search here
                    If Criteria <> "" Then
                        dosearch = False

                        'search each row
                        If SearchOperator = " OR " Then 'at least one is true
                            ' The second term is tested only when it has text: an empty text
                            ' is found in anything. Only columns 3 to 23 are passed, so the
                            ' last four label/value columns are never searched.
                            If searchSingle(0, rs(4).ToString, rs(3).ToString, rs(5).ToString, rs(6).ToString, rs(7).ToString, rs(8).ToString, rs(9).ToString, rs(10).ToString, rs(11).ToString, rs(12).ToString, rs(13).ToString, rs(14).ToString, rs(15).ToString, rs(16).ToString, rs(17).ToString, rs(18).ToString, _
                    rs(19).ToString, rs(20).ToString, rs(21).ToString, rs(22).ToString, rs(23).ToString) Or (SearchText(1) <> "" AndAlso searchSingle(1, rs(4).ToString, rs(3).ToString, rs(5).ToString, rs(6).ToString, rs(7).ToString, rs(8).ToString, rs(9).ToString, rs(10).ToString, rs(11).ToString, rs(12).ToString, rs(13).ToString, rs(14).ToString, rs(15).ToString, rs(16).ToString, rs(17).ToString, rs(18).ToString, _
                     rs(19).ToString, rs(20).ToString, rs(21).ToString, rs(22).ToString, rs(23).ToString)) Then dosearch = True
                        Else  'both must be true
                            ' And evaluates both calls. In contains mode an empty second text
                            ' gives IndexOf = 0 for every field, so the test reduces to the first
                            ' term.
                            If searchSingle(0, rs(4).ToString, rs(3).ToString, rs(5).ToString, rs(6).ToString, rs(7).ToString, rs(8).ToString, rs(9).ToString, rs(10).ToString, rs(11).ToString, rs(12).ToString, rs(13).ToString, rs(14).ToString, rs(15).ToString, rs(16).ToString, rs(17).ToString, rs(18).ToString, _
                    rs(19).ToString, rs(20).ToString, rs(21).ToString, rs(22).ToString, rs(23).ToString) And searchSingle(1, rs(4).ToString, rs(3).ToString, rs(5).ToString, rs(6).ToString, rs(7).ToString, rs(8).ToString, rs(9).ToString, rs(10).ToString, rs(11).ToString, rs(12).ToString, rs(13).ToString, rs(14).ToString, rs(15).ToString, rs(16).ToString, rs(17).ToString, rs(18).ToString, _
                     rs(19).ToString, rs(20).ToString, rs(21).ToString, rs(22).ToString, rs(23).ToString) Then dosearch = True
                        End If
                    Else
                        'no search, add all
                        dosearch = True
                    End If
                    If dosearch = True Then
                        ' Grid column 0 gets column 3 (the txtValue0 text), column 1 the category
                        ' and column 2 the key, which other code reads back to find the record.
                        gridMain.AddItem(rs(3))
                        gridMain.SetData(gridMain.Rows.Count - 1, 1, rs(4), True)
                        gridMain.SetData(gridMain.Rows.Count - 1, 2, rs(2), True)
                    End If

                Loop
            End If
            rs.Close()
            ''listing all, search, or filter

            If cboFilter.SelectedIndex > 0 Then
                StatusBar1.Items.Item(0).Text = "Filter Results: "
            ElseIf Criteria <> "" Then
                StatusBar1.Items.Item(0).Text = "Search Results: "
            Else
                StatusBar1.Items.Item(0).Text = "Listing All: "
            End If
            ' The count is Rows.Count - 1 because the header row is not a record.
            StatusBar1.Items.Item(0).Text = StatusBar1.Items.Item(0).Text & Trim(Str(gridMain.Rows.Count - 1)) & " records"
            gridMain.Redraw = True
            ' The first listed row is selected and loaded so the fields match the grid.
            ' ChangeMode("Clear") follows so that loading leaves the form out of edit mode.
            If gridMain.Rows.Count > 1 Then
                gridMain.Row = 1
                gridMain.RowSel = 1
                ShowFields(gridMain.GetData(1, 2))
            End If
            ChangeMode("Clear")
            ' The message and relist happen only for a search with no filter chosen.
            ' cmdListAll_Click clears Criteria before calling ShowRecords again, so this nests
            ' only one level deep.
            If gridMain.Rows.Count <= 1 Then
                If cboFilter.SelectedIndex = 0 And Criteria <> "" Then
                    result = MsgBox("No records were found matching this search.", MsgBoxStyle.OKOnly, "None Found")
                    cmdListAll_Click(cmdListAll, New System.EventArgs())
                End If
            End If
            Exit Sub
        Catch excep As Exception
            ShowError(excep, "ShowRecords")
        Finally
            Cursor.Current = Cursors.Default
            Me.Enabled = True
            Me.Refresh()
            frmReady = True
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the category within maxCatLength. It then fills the label combos cboField0 to
    ''' cboField11 from columns 4 to 15 of the InfoSafeCat row whose key is CreateKey of the text.
    ''' Value boxes are untouched, and with no matching category the labels stay as they were. It
    ''' does nothing while cboHold is set or frmReady is false.
    ''' </summary>
    Private Sub cboCat_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCat.TextChanged
        Try
            Dim s As OleDb.OleDbCommand
            Dim rs As OleDb.OleDbDataReader
            If cboHold = True Or Not frmReady Then Exit Sub
            If Len(cboCat.Text) > maxCatLength Then
                Beep()
                ' Assigning Text here raises TextChanged again. The nested call sees the shortened
                ' text, passes the length check and does the lookup, and then this call goes on
                ' and repeats it.
                cboCat.Text = cboCat.Text.Substring(0, maxCatLength)
                cboCat.SelectionStart = maxCatLength
            End If
            ' Any difference from the CatString snapshot counts as an edit.
            If CatString <> cboCat.Text And frmReady = True Then ChangeMode("Edit")
            s = New OleDb.OleDbCommand
            s.Connection = con
            s.CommandText = "SELECT * FROM InfoSafeCat WHERE REC_STATUS <> 2 AND [Key]='" & Replace(CreateKey(cboCat.Text), "'", "''") & "' ORDER BY [Key] ASC"
            rs = s.ExecuteReader()
            If rs.HasRows Then
                rs.Read()
                cboField0.Text = rs(4).ToString
                cboField1.Text = rs(5).ToString
                cboField2.Text = rs(6).ToString
                cboField3.Text = rs(7).ToString
                cboField4.Text = rs(8).ToString
                cboField5.Text = rs(9).ToString
                cboField6.Text = rs(10).ToString
                cboField7.Text = rs(11).ToString
                cboField8.Text = rs(12).ToString
                cboField9.Text = rs(13).ToString
                cboField10.Text = rs(14).ToString
                cboField11.Text = rs(15).ToString
            End If
            rs.Close()

        Catch excep As Exception
            ShowError(excep, "cboCat_TextChanged")

        End Try
    End Sub

    ''' <summary>
    ''' Routes picks from the list through the same handler, so choosing and typing a category
    ''' behave alike.
    ''' </summary>
    Private Sub cboCat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCat.SelectedIndexChanged
        cboCat_TextChanged(cboCat, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Enter moves focus to txtValue0 and is swallowed by setting KeyChar to Chr(0) and Handled to
    ''' True. Any other key is written back unchanged.
    ''' </summary>
    Private Sub cboCat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCat.KeyPress
        Dim KeyCode As Integer = Asc(eventArgs.KeyChar)
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            KeyCode = 0
            txtValue0.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyCode)
        If KeyCode = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Changing the filter clears Criteria, so the listing is filter-only. Focus returns to the
    ''' filter only while Save is hidden, that is, outside add or edit mode.
    ''' </summary>
    Private Sub cboFilter_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFilter.TextChanged
        If cboHold Then Exit Sub
        Criteria = ""
        ShowRecords()
        If frmReady And cmdNewSave.Visible = False Then cboFilter.Focus()
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        cboFilter_TextChanged(cboFilter, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Deletes every selected grid row in two passes, database first and then grid, after a
    ''' confirmation worded by the selection count.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        Dim i As Integer
        Dim TotalCount As Integer
        Dim SelCount As Integer
        Dim Key As String
        Dim lastDeleted As Integer
        Dim removed As Integer
        Dim nextRow As Integer
        Try
            SelCount = gridMain.Rows.Selected.Count
            TotalCount = gridMain.Rows.Count
            removed = 0
            If TotalCount = 0 Then Exit Sub
            If SelCount > 1 Then
                result = MsgBox(SelCount & " records have been selected. Do you want to delete ALL selected records?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm Delete")
            Else
                result = MsgBox("Do you really want to delete this record?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm Delete")
            End If
            If result = MsgBoxResult.No Then Exit Sub
            frmReady = False
            Cursor.Current = Cursors.WaitCursor
            Me.Enabled = False
            Me.Refresh()
            Application.DoEvents()
            'remove db entries
            For i = 1 To gridMain.Rows.Count - 1
                If gridMain.Rows.Item(i).Selected Then
                    lastDeleted = i 'last focus
                    Key = gridMain.GetData(i, 2)
                    delete_record(Key, "InfoSafeMain")
                    removed += 1 'total deleted
                    If removed = SelCount Then Exit For
                End If
            Next i
            'now remove grid entries
            removed = 0
            ' VB fixes the For end bound when the loop starts, so after removals it is past the
            ' grid's end. Stopping when removed reaches SelCount keeps i within the rows still
            ' present.
            For i = 1 To gridMain.Rows.Count - 1
                If gridMain.Rows.Item(i).Selected Then
                    gridMain.RemoveItem(i)
                    i -= 1 'since array shifts left
                    removed += 1
                    If removed = SelCount Then Exit For
                End If
            Next i
            ' ptMode is reset directly because ChangeMode("Clear") in Finally would leave an "Add"
            ' value in place.
            ptMode = ""
            If Criteria = "" Then
                StatusBar1.Items.Item(0).Text = "Listing All: "
            Else
                StatusBar1.Items.Item(0).Text = "Search Results: "
            End If
            StatusBar1.Items.Item(0).Text = StatusBar1.Items.Item(0).Text & "(" & Trim(Str(gridMain.Rows.Count - 1)) & " records)"
            frmReady = True
            ' After SelCount rows at or before lastDeleted are removed, the row that followed
            ' lastDeleted moves up to lastDeleted - SelCount + 1. With rows 2 and 6 selected,
            ' lastDeleted is 6 and nextRow is 5, which is where old row 7 now sits.
            nextRow = lastDeleted - SelCount + 1
            ' Example: a header plus 3 rows, with row 3 deleted. nextRow is 3, Rows.Count is now
            ' 3, so the ElseIf selects row 2, and Math.Min(3, 2) loads row 2 below.
            If nextRow <= gridMain.Rows.Count - 1 And gridMain.Rows.Count > 1 Then
                gridMain.Rows.Item(nextRow).Selected = True
            ElseIf nextRow > gridMain.Rows.Count - 1 And gridMain.Rows.Count > 0 Then
                gridMain.Rows.Item(gridMain.Rows.Count - 1).Selected = True
            End If
            ShowFields(gridMain.GetData(Math.Min(nextRow, gridMain.Rows.Count - 1), 2))
            Exit Sub
        Catch excep As Exception
            ShowError(excep, "cmdDelete_Click")
        Finally
            Cursor.Current = Cursors.Default
            Me.Enabled = True
            ' Finally also runs after the early Exit Sub when the user answers No, so declining
            ' still ends in Clear mode with the buttons hidden.
            ChangeMode("Clear")
            Me.Refresh()
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the shown record. A pending add or edit is saved first when Save is visible, then
    ''' cmdNew_Click with makeDupe set keeps the field contents and starts a new record. makeDupe is
    ''' reset here as well because cmdNew_Click can leave early on the record limit before clearing
    ''' it.
    ''' </summary>
    Private Sub cmDupe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmDupe.Click
        makeDupe = True
        If cmdNewSave.Visible Then cmdNewSave_Click(cmdNewSave, New System.EventArgs())
        cmdNew_Click(cmdNew, New System.EventArgs())
        makeDupe = False
        result = MsgBox("A copy of the record has been made.  Please make any desired changes and click Save.", MsgBoxStyle.OKOnly, "Record Copied")
    End Sub

    Private Sub cmdListAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdListAll.Click
        Try
            Criteria = ""
            ShowRecords()
            Exit Sub
        Catch excep As Exception
            ShowError(excep, "cmdListAll_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new record with txtID "0", txtStatus "8" and an empty key. frmReady stays false
    ''' while the fields are set up.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Dim i As Integer
        Try
            frmReady = False
            i = cboCat.SelectedIndex
            If InstallType = "Palm" Then
                ' The limit applies only when InstallType is "Palm", and only once the count
                ' already exceeds dbLimit.
                If count_records("InfoSafeMain") > dbLimit Then
                    result = MsgBox("You may not have more than " & Str(dbLimit) & " recipes.  This is a synchronization limit.", MsgBoxStyle.OKOnly, "Database Limit")
                    frmReady = True
                    Exit Sub
                End If
            End If
            txtID.Text = "0"
            txtStatus.Text = "8"
            txtKey.Text = ""
            ' A plain new record clears the fields and calls SaveOldVars.
            If Not makeDupe Then
                clearFields()
                SaveOldVars()
            Else
                ' For a copy the current fields are kept and only the title is marked. With
                ' CatString empty, any non-empty category counts as a change in cboCat_TextChanged.
                txtValue0.Text = txtValue0.Text & " - Copy"
                CatString = ""
            End If
            makeDupe = False
            ChangeMode("Add")
            ptMode = "Add"
            ' frmReady is set true before the index is cleared and restored. Clearing to -1 first
            ' makes SelectedIndexChanged fire even when i equals the old index, so
            ' cboCat_TextChanged runs fully and reloads the labels for that category. The index is
            ' restored only when the list has more than one item, and an i of -1 leaves the combo
            ' empty.
            frmReady = True
            cboCat.SelectedIndex = -1
            If cboCat.Items.Count > 1 Then
                cboCat.SelectedIndex = i
            End If
            cboCat.Focus()
            Exit Sub
        Catch excep As Exception
            ShowError(excep, "cmdNew_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Leaves add or edit mode without saving and puts back the previous grid selection.
    ''' </summary>
    Private Sub cmdNewCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewCancel.Click
        Dim intIndex As Integer
        Try
            intIndex = gridMain.RowSel
            ' An add or an edit is undone by reloading the selected grid row; with no row listed
            ' the fields are cleared.
            If intIndex > 0 And gridMain.Rows.Count > 1 Then
                ShowFields(gridMain.GetData(gridMain.RowSel, 2))
            Else
                clearFields()
            End If
            ' ChangeMode does not overwrite ptMode while it is "Add", so ptMode is reset directly
            ' afterwards.
            ChangeMode("Clear")
            ptMode = ""
            ' The saved row index is selected again after its fields are reloaded, so grid and
            ' fields stay in step.
            If intIndex > 0 And gridMain.Rows.Count > 1 Then
                gridMain.Rows.Item(intIndex).Selected = True
                gridMain.RowSel = intIndex
            End If
        Catch excep As Exception
            ShowError(excep, "cmdNewCancel_Click")
        End Try
    End Sub
End Class
