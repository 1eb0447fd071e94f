' Exports the main record table to a text file, in one of two layouts. The live layout writes a
' banner and a check-key line, then one tagged "data," line per record, then "field," lines from
' the field table and "category," lines from the category table. The delimited layout writes a
' header of the chosen field names, then one line per record with those fields in the chosen
' order. cmdExport_Click validates the form, saves every choice to the INI file and runs the
' queries. It calls doExport once per row read, and doExport uses the shared reader and the
' label-to-column map that cmdExport_Click fills. frmExport_Load reads the same INI keys back to
' restore the form.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid

Friend Class frmExport
	Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reader shared by cmdExport_Click and doExport; it must be on a current row whenever doExport
    ''' runs.
    ''' </summary>
    Dim dr As OleDb.OleDbDataReader
    ''' <summary>
    ''' Row 0 holds the chosen field labels and row 1 the matching column names, both by position,
    ''' so indexes 0 to 100 limit an export to 101 fields.
    ''' </summary>
    Dim tempFields(1, 100) As String
    Dim NumFieldsToExport As Integer
    ''' <summary>
    ''' Count of records written so far, reset to zero at the start of each export and shown in
    ''' lblNum.
    ''' </summary>
    Dim numtoexport As Integer

    ''' <summary>
    ''' Builds one output line from the reader's current row and returns it without the line break.
    ''' DL is only used by the delimited layout.
    ''' </summary>
    Public Function doExport(ByRef DL As String) As String
        Dim i As Integer
        Dim retstring As String
        Dim fieldtext As String

        If optLive.Checked Then
            fieldtext = "data,"
            ' DBFields(0, 0) holds the field count, so with a count of 12 this reads columns 3
            ' through 14 in table order, whatever fields the user selected.
            For i = 3 To (CInt(DBFields(0, 0)) + 2)
                retstring = dr.GetValue(i).ToString() ' a null column is written empty
                'double quote
                retstring = Replace(retstring, Chr(34), "ESC_DBL_QUOTE")
                'back slash
                retstring = Replace(retstring, Chr(92), "ESC_BACK_SLASH")
                ' Every value is wrapped in quotes and followed by a comma, so the line ends with
                ' a trailing comma.
                fieldtext = fieldtext & Chr(34) & retstring & Chr(34) & ","
            Next i
        Else
            'Export a comma delimited file with values only.
            ' "abcd","wxyz"  ++++ NO MASTER VALUES ++++
            fieldtext = ""
            For i = 0 To (NumFieldsToExport - 1)
                ' tempFields(1, i) must have been filled by cmdExport_Click's header loop. A
                ' label with no match in DBFields gives GetOrdinal no valid column name.
                retstring = dr.GetValue(dr.GetOrdinal(tempFields(1, i))).ToString()
                ' Only the Category and Value0 columns are written as stored; every other column
                ' goes through decode first.
                If tempFields(1, i) <> "Category" And tempFields(1, i) <> "Value0" Then
                    retstring = decode(retstring)
                End If
                ' Carriage returns and line feeds become the two characters \n, which keeps each
                ' record on a single output line.
                retstring = Replace(Replace(retstring, CR, "\n"), vbLf, "\n")
                ' A value is quoted only when it holds the delimiter. With a comma delimiter, a,b
                ' is written as "a,b", and 42 stays bare.
                If InStr(retstring, DL) <> 0 Then
                    'put quotes around the string
                    fieldtext = fieldtext & Chr(34) & retstring & Chr(34) & DL
                Else
                    'just put the field value inside the current field.  No delimeters for numerics
                    fieldtext = fieldtext & retstring & DL
                End If
            Next i
        End If

        doExport = fieldtext

        ' DoEvents lets the form repaint the running count while a long export loop holds the UI
        ' thread.
        numtoexport += 1
        lblNum.Text = Str(numtoexport)
        System.Windows.Forms.Application.DoEvents()
    End Function
    
    ''' <summary>
    ''' Runs the whole export. Later steps depend on earlier ones: validate, save settings, open the
    ''' file, write the header, write the records, write the live extras, then close.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExport.Click
        Dim FNum As Integer
        Try

            Dim DelimChar As String
            Dim outStr As String
            Dim X As Integer
            Dim i As Integer
            Dim response As Integer
            Dim fieldstring As String
            Dim catstring As String

            ' The label's placeholder text is the only sign that no file has been chosen yet.
            If lblFilename.Text = "No Filename Selected" Then
                response = MsgBox("Please select a filename", MsgBoxStyle.OkOnly, "File Not Selected")
                Return
            End If

            'if not export live (FieldToExport) then selected a field to export
            If Not optLive.Checked Then
                ' The field list is only required for the delimited layout, because the live
                ' layout ignores it.
                If (lstFieldsSelected.Items.Count = 0) Then
                    response = MsgBox("Please select a field to export", MsgBoxStyle.OkOnly, "Field Not Selected")
                    Return
                End If
            End If

            If My.Computer.FileSystem.FileExists(lblFilename.Text) Then
                response = MsgBox("The filename already exists.  Would you like to overwrite the current file?", MsgBoxStyle.YesNo, "File Exists")
                If response = MsgBoxResult.No Then Return 'did not overwrite, exit
            End If

            ' FileOpen in Output mode truncates an existing file, which is why the overwrite
            ' question comes first.
            FNum = FreeFile()
            FileOpen(FNum, lblFilename.Text, OpenMode.Output)

            ' Settings are saved before any record is written, so the next load restores them even
            ' if the export later fails.
            result = WriteINI("Main", "ExportFile", lblFilename.Text, INIfile)

            If optDLcomma.Checked Then
                'change this to delim that is active
                result = WriteINI("Main", "ExportType", "comma", INIfile)
            ElseIf optDLtab.Checked Then
                result = WriteINI("Main", "ExportType", "tab", INIfile)
            Else
                ' A custom delimiter is stored as its own text, and frmExport_Load treats any
                ' value other than comma or tab as custom. A custom delimiter typed as the word
                ' comma therefore reloads as the comma option.
                result = WriteINI("Main", "ExportType", txtDelim.Text, INIfile)
            End If

            If optExportAll.Checked Then
                result = WriteINI("Main", "ExportRange", "all", INIfile)
            Else
                result = WriteINI("Main", "ExportRange", "selected", INIfile)
            End If

            If optLive.Checked Then
                result = WriteINI("Main", "ExportFormat", "live", INIfile)
                'write a header file to indicate the time and date of export
                PrintLine(FNum, "** Exported for InfoSafe LIVE! -- " & lblFilename.Text & " on " & Format(Now, "MMM d, yyyy") & "  **")
                ' The second line carries a check key made by encode, which is written the same
                ' way on every export.
                PrintLine(FNum, "InfoSafe LIVE Check Key:" & encode("QuareNo LLC InfoSafe LIVE Check Key"))
            Else
                result = WriteINI("Main", "ExportFormat", "csv", INIfile)

                'write the fields in the order chosen
                '  first half of the fields
                fieldstring = ""
                For i = 0 To (lstFieldsSelected.Items.Count - 1) / 2
                    ' Each name gets a trailing ~~, which frmExport_Load relies on when it splits
                    ' the saved text.
                    fieldstring = fieldstring & lstFieldsSelected.Items.Item(i).ToString & "~~"
                Next i
                result = WriteINI("Main", "ExportFields", fieldstring, INIfile)

                fieldstring = ""
                ' This uses the same rounding as the loop above, so the second half starts exactly
                ' where the first half stopped.
                For i = CInt((lstFieldsSelected.Items.Count - 1) / 2) + 1 To lstFieldsSelected.Items.Count - 1
                    fieldstring = fieldstring & lstFieldsSelected.Items.Item(i).ToString & "~~"
                Next i
                result = WriteINI("Main", "ExportFields2", fieldstring, INIfile)
            End If

            lblExported.Visible = True
            lblNum.Visible = True

            numtoexport = 0

            If optDLtab.Checked Then
                ' Chosen separately from the INI value above, using the same three-way choice:
                ' tab, custom text, or comma by default.
                DelimChar = Chr(9)
            ElseIf optDLcustom.Checked Then
                DelimChar = txtDelim.Text
            Else
                DelimChar = Chr(44)
            End If

            'is it a CSV?
            If optCSV.Checked Then

                'load the header into an array
                NumFieldsToExport = lstFieldsSelected.Items.Count
                For X = 0 To NumFieldsToExport - 1
                    tempFields(0, X) = lstFieldsSelected.Items.Item(X).ToString
                Next

                Dim headerStr As String
                headerStr = ""
                ' and find out what the field key is for the labels
                For X = 0 To NumFieldsToExport - 1
                    'DBfields(0,0)  is the field counter
                    headerStr = headerStr & tempFields(0, X) & DelimChar
                    ' This is a linear search through rows 0 to the count. The first label that
                    ' matches supplies the column name, and doExport later passes that name to
                    ' GetOrdinal.
                    For i = 0 To CInt(DBFields(0, 0))
                        If tempFields(0, X) = DBFields(i, 0) Then
                            'update the key field with the key from DBFields
                            tempFields(1, X) = DBFields(i, 1)
                            Exit For
                        End If
                    Next
                Next

                'print the header
                PrintLine(FNum, headerStr)
            End If

            'we're going to export all records
            If optExportAll.Checked Then

                ' With no search criteria, the sort falls back to Key ascending. Otherwise the
                ' existing SearchSort is kept.
                If Criteria = "" Then SearchSort = "[Key] ASC"

                ' Criteria is appended as is after the REC_STATUS test, so its text must form
                ' valid SQL in that position. Rows whose REC_STATUS is 2 are never exported.
                cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE REC_STATUS <> 2 " & Criteria & " ORDER BY " & SearchSort

                dr = cmd.ExecuteReader

                If dr.HasRows Then

                    Do While dr.Read()
                        ' Each row read becomes one line, and doExport reads the row through the
                        ' shared reader.
                        PrintLine(FNum, doExport(DelimChar))
                    Loop
                End If
                dr.Close()

            Else

                'Look through each id on the grid and export if they are selected
                For X = 1 To MainForm.gridMain.Rows.Count - 1       'moved start to 1 to compinsate for addition of total row to array

                    'if it is selected, export it
                    If MainForm.gridMain.Rows.Item(X).Selected = True Then
                        ' Clearing before every query keeps exactly one value for the single ?
                        ' placeholder.
                        cmd.Parameters.Clear()
                        cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE REC_STATUS <> 2 AND [Key]=?"
                        ' OleDb binds parameters by position, so the @Key name does not matter.
                        ' The key is taken from column 2 of each selected grid row.
                        cmd.Parameters.AddWithValue("@Key", CStr(MainForm.gridMain.GetData(X, 2)))
                        dr = cmd.ExecuteReader

                        If dr.HasRows Then

                            Do While dr.Read()
                                PrintLine(FNum, doExport(DelimChar))
                            Loop

                        End If
                        dr.Close()
                        cmd.Parameters.Clear()
                    End If           'key selected
                Next X

            End If         'export whole range

            'Go through the master field table and print them to the file    'LIVE only
            If optLive.Checked Then
                ' The master field definitions follow the records as quoted "field," lines.
                ' Backslashes are not escaped here, only quotes.
                cmd.CommandText = "SELECT Master FROM InfoSafeField WHERE REC_STATUS <> 2 "

                dr = cmd.ExecuteReader

                If dr.HasRows Then

                    Do While dr.Read()

                        ' A null Master value is written as an empty quoted string rather than
                        ' failing the string assignment.
                        If Not (dr.GetValue(0) Is DBNull.Value) Then
                            outStr = dr.GetValue(0)
                        Else
                            outStr = ""
                        End If

                        fieldstring = "field," & Chr(34) & Replace(outStr, Chr(34), "ESC_DBL_QUOTE") & Chr(34) & ","
                        PrintLine(FNum, fieldstring)

                    Loop

                End If
                dr.Close()

                'Now do the same thing with the categories   'LIVE only
                cmd.CommandText = "SELECT * FROM InfoSafeCat WHERE REC_STATUS <> 2 "

                dr = cmd.ExecuteReader

                If dr.HasRows Then

                    Do While dr.Read()

                        catstring = "category,"

                        ' This reads columns 3 through 15, which gives 13 quoted values per
                        ' category line.
                        For i = 3 To 15
                            If Not (dr.GetValue(i) Is DBNull.Value) Then
                                outStr = dr.GetValue(i)
                            Else
                                outStr = ""
                            End If

                            'remove trailling ":" if present
                            If outStr.EndsWith(":") Then
                                ' Only one trailing colon is removed, so Name:: becomes Name:.
                                outStr = outStr.Substring(0, outStr.Length - 1)
                            End If

                            catstring = catstring & Chr(34) & Replace(outStr, Chr(34), "ESC_DBL_QUOTE") & Chr(34) & ","
                        Next

                        PrintLine(FNum, catstring)

                    Loop

                End If

                dr.Close()


            End If


            ' The file is closed before the completion message, so its contents are complete while
            ' the message shows.
            FileClose(FNum)

            MsgBox("Export Complete", MsgBoxStyle.OkOnly, "Export")

        Catch ex As Exception
            ' On any failure the reader and file are closed and the error reported, and the dialog
            ' then closes below like a successful run.
            If dr IsNot Nothing Then dr.Close()
            FileClose(FNum)
            ShowError(ex, "cmdExport_click")
        End Try
        ' Closed here, not in a Finally: after a validation message or a declined overwrite the
        ' dialog stays open with the user's choices, to be corrected.
        Me.Close()
    End Sub

    Private Sub cmdGetDir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetDir.Click

        'This Sub goes out to the OS and grabs all the info about the directory to export to the main form.
        'It simply returns the directory and filename choosen by the user.

        Try
            Dim exitResult As DialogResult
            ' On Cancel the label keeps its previous file name.
            exitResult = SaveFileDialog1.ShowDialog

            If exitResult = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            lblFilename.Text = SaveFileDialog1.FileName

        Catch ex As Exception

            ShowError(ex, "cmdGetDir_Click")

        End Try
    End Sub

    ''' <summary>
    ''' Swaps the selected item with its neighbour and keeps the moved item selected. When several
    ''' items are selected, only the first one moves.
    ''' </summary>
    Private Sub cmdMove(ByVal nDirection As Integer)

        'Direction is 0 for up, 1 for down

        Try

            Dim tmpstring As String
            Dim tmpIndex As Integer

            If lstFieldsSelected.SelectedIndex = -1 Then
                Exit Sub
            End If

            tmpIndex = lstFieldsSelected.SelectedIndex
            ' The selection is cleared before the swap, so only the moved item ends up selected.
            lstFieldsSelected.SelectedItems.Clear()

            If nDirection = 0 Then          'UP
                ' The first item cannot move up, and the check further down stops the last item
                ' moving down.
                If tmpIndex = 0 Then
                    Exit Sub
                End If
                tmpstring = lstFieldsSelected.Items.Item(tmpIndex).ToString
                lstFieldsSelected.Items.Item(tmpIndex) = lstFieldsSelected.Items.Item(tmpIndex - 1)
                lstFieldsSelected.Items.Item(tmpIndex - 1) = tmpstring
                lstFieldsSelected.SelectedIndex = tmpIndex - 1
            Else                            'DOWN
                If tmpIndex = lstFieldsSelected.Items.Count - 1 Then
                    Exit Sub
                End If
                tmpstring = lstFieldsSelected.Items.Item(tmpIndex).ToString
                lstFieldsSelected.Items.Item(tmpIndex) = lstFieldsSelected.Items.Item(tmpIndex + 1)
                lstFieldsSelected.Items.Item(tmpIndex + 1) = tmpstring
                lstFieldsSelected.SelectedIndex = tmpIndex + 1
            End If

        Catch ex As Exception

            ShowError(ex, "cmdMove")

        End Try

    End Sub

    ''' <summary>
    ''' Fills the available fields, then restores the file name, field order, range, delimiter and
    ''' layout that cmdExport_Click saved to the INI file.
    ''' </summary>
    Private Sub frmExport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try
            Dim i As Integer

            lstFieldsAvailable.Items.Clear()
            lstFieldsAvailable.Items.Add("Category")
            ' This adds Category plus a Label and a Data entry for fields 1 to 12, 25 entries in
            ' all.
            For i = 0 To 11
                lstFieldsAvailable.Items.Add("Field " & Format(i + 1, "#0") & " Label")
                lstFieldsAvailable.Items.Add("Field " & Format(i + 1, "#0") & " Data")
            Next

            'Read INI file to get defaults
            Dim tempINI As String

            'FILENAME
            tempINI = ReadINI("Main", "ExportFile", "", INIfile)
            If tempINI <> "" Then lblFilename.Text = tempINI

            'FIELD ORDER
            lstFieldsSelected.Items.Clear()
            tempINI = ReadINI("Main", "ExportFields", "", INIfile)
            Dim tmp() As String

            If tempINI <> "" Then
                tmp = Split(tempINI, "~~", , CompareMethod.Binary)
                ' Every saved name ends with ~~, so Split leaves an empty last element that this
                ' bound skips.
                For i = 0 To UBound(tmp) - 1
                    lstFieldsSelected.Items.Add((tmp(i)))
                Next
            End If

            tempINI = ReadINI("Main", "ExportFields2", "", INIfile)

            If tempINI <> "" Then
                tmp = Split(tempINI, "~~", , CompareMethod.Binary)
                ' ExportFields2 is appended after ExportFields, which restores the order that
                ' cmdExport_Click saved in two halves.
                For i = 0 To UBound(tmp) - 1
                    lstFieldsSelected.Items.Add((tmp(i)))
                Next
            End If

            'How many to export?
            If ReadINI("Main", "ExportRange", "all", INIfile) = "selected" Then
                optExportSelected.Checked = True
            End If

            'Export TYPE
            Dim TempType As String

            'Overwrite with saved
            TempType = ReadINI("Main", "ExportType", "comma", INIfile)
            If TempType = "comma" Then
                optDLcomma.Checked = True
            ElseIf TempType = "tab" Then
                optDLtab.Checked = True
            Else
                optDLcustom.Checked = True
                txtDelim.Text = TempType
            End If

            'LIVE FORMAT
            TempType = ReadINI("Main", "ExportFormat", "live", INIfile)
            ' Settings are restored before the form is shown, and the field frame state is set
            ' here directly, matching what the option handlers would do.
            If TempType = "live" Then
                optLive.Checked = True
                frmFields.Enabled = False
            Else
                optCSV.Checked = True
                frmFields.Enabled = True
            End If

            'Show User How Many will be exported
            optExportSelected.Text = "Export " & Format(MainForm.gridMain.Rows.Selected.Count, "") & " Selected records"

        Catch ex As Exception
            ShowError(ex, "frmExport_Load")
        End Try
    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click

        Try
            If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub

            Dim i, removedAt As Integer
            ' The For bound is fixed when the loop starts. Stepping i back after each removal
            ' rechecks the item that shifted into that place, and the guard above ends the loop
            ' once i passes the shrunken list.
            For i = 0 To lstFieldsSelected.Items.Count - 1
                If i > lstFieldsSelected.Items.Count - 1 Then Exit For
                If lstFieldsSelected.GetSelected(i) = True Then
                    lstFieldsSelected.Items.RemoveAt(i)
                    removedAt = i
                    i = i - 1
                End If
            Next

            ' The item that moved up into the last removed place is selected, or the last item.
            If lstFieldsSelected.Items.Count > 0 Then
                ' After removing items 2 and 3 from a list of 5, removedAt is 2, and the item that
                ' was fifth is now selected.
                lstFieldsSelected.SetSelected(Math.Min(removedAt, lstFieldsSelected.Items.Count - 1), True)
            End If

        Catch ex As Exception
            ShowError(ex, "cmdRemove_Click")
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click

        Try

            If lstFieldsAvailable.SelectedIndex = -1 Then Exit Sub

            Dim i As Integer
            ' Every selected available field is appended in list order, with no check against the
            ' chosen list, so a field can appear twice.
            For i = 0 To lstFieldsAvailable.Items.Count - 1
                If lstFieldsAvailable.GetSelected(i) = True Then
                    lstFieldsSelected.Items.Add(lstFieldsAvailable.Items.Item(i).ToString)
                End If
            Next

        Catch ex As Exception
            ShowError(ex, "cmdAdd_Click")
        End Try

    End Sub

    Private Sub cmdAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAll.Click

        Try
            ' This replaces any custom order with all available fields in their listed order.
            lstFieldsSelected.Items.Clear()

            Dim i As Integer
            For i = 0 To lstFieldsAvailable.Items.Count - 1
                lstFieldsSelected.Items.Add(lstFieldsAvailable.Items.Item(i).ToString)
            Next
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
        cmdMove(0)
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        cmdMove(1)
    End Sub

    Private Sub optLive_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLive.CheckedChanged
        ' Each handler acts only when its own option becomes checked, because both fire when the
        ' choice switches between them.
        If optLive.Checked Then
            frmFields.Enabled = False
        End If
    End Sub

    Private Sub optCSV_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optCSV.CheckedChanged
        ' The field chooser is enabled only for the delimited layout, the one that reads the
        ' chosen field list.
        If optCSV.Checked Then
            frmFields.Enabled = True
        End If
    End Sub

End Class
