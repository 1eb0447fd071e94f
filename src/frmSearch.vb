Friend Class frmSearch

	Public Sub cboSearch_Changed(ByRef cntl As ComboBox, _
											ByVal field As String)
	
		cntl.Items.Clear()
		
		Select Case field
			Case "Category"
				FillCombo(cntl, field)
		End Select
		
	End Sub
	
	Public Sub FillCombo(ByRef cntl As ComboBox, _
										  ByVal field As String)

		Dim rs As OleDb.OleDbDataReader
		Dim tblName As String
		
		Try
			
			tblName = "InfoSafeCat"
			cmd.CommandText = "SELECT * FROM " & tblName & " WHERE REC_STATUS <> 2" & " ORDER BY [Key] ASC"
			rs = cmd.ExecuteReader()
			If rs.HasRows Then
				Do While rs.Read
					' Column 3 of SELECT * is taken by position, so this depends on the table's
					' column order.
					cntl.Items.Add(rs.Item(3))
				Loop
			End If
			
			rs.Close()

		Catch ex As Exception
			ShowError(ex, "FillCombo")
		End Try

	End Sub
	
	Public Sub reset_form()
		cboType0.SelectedIndex = 0
		cboType1.SelectedIndex = 0
		cboType2.SelectedIndex = 0
		
		cboSearch0.SelectedIndex = 0
		' Setting SelectedIndex raises TextChanged, which reloads the category list into the
		' paired text box. This runs before the texts are cleared below.
		cboSearch1.SelectedIndex = 1
		cboSearch2.SelectedIndex = 2
		
		cboSort.SelectedIndex = 0

		cboText0.Text = ""
		cboText1.Text = ""
		cboText2.Text = ""
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' "cancel" is the value the caller checks to skip the search.
		SearchOperator = "cancel"
		Close()
		Dispose()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		Try
			
			' Set the search variables - the first several lines take the user input as typed:
			' the rows are compared one by one after decoding, and the caller doubles any
			' apostrophe where it writes the text into an SQL string, so a quote stays a quote.
			SearchText(0) = Trim(cboText0.Text).ToLower()
			SearchField(0) = cboSearch0.Text
			SearchType(0) = cboType0.Text
			SearchText(1) = Trim(cboText1.Text).ToLower()
			SearchField(1) = cboSearch1.Text
			SearchType(1) = cboType1.Text

			' Two passes move nonempty text forward so that SearchText(0) is filled whenever any
			' text was entered, e.g. empty first and "abc" second gives "abc" first. The j + 1
			' index reaches 2, so the arrays need at least three slots.
			Dim i, j As Short
			For i = 0 To 1
				For j = 0 To 1
					If SearchText(j) = "" Then
						SearchText(j) = SearchText(j + 1)
						SearchText(j + 1) = ""
						SearchField(j) = SearchField(j + 1)
						SearchType(j) = SearchType(j + 1)
					End If
				Next j
			Next i
			
			' The Finally block still closes the dialog here, and no search runs.
			If SearchText(0) = "" Then
				MsgBox("No text to search for was entered.  Try again.", MsgBoxStyle.Exclamation, "Search")
				SearchOperator = "cancel"
			Else
				If optAnd.Checked = True Then
					SearchOperator = " AND "
				Else
					SearchOperator = " OR "
				End If
				' cboSort holds only "Key" and is hidden, so this gives "Key ASC".
				SearchSort = cboSort.Text & " ASC"
			End If
			
		Catch ex As Exception
			ShowError(ex, "cmdOK_Click")
		Finally
			' Tidy up no matter what happens
			Close()
			Dispose()
		End Try

	End Sub

	Private Sub frmSearch_Load(ByVal sender As Object, _
											 ByVal e As System.EventArgs) Handles MyBase.Load

		' Defaults are set first so that saved criteria only override filled slots.
		reset_form() ' set the defaults
		
		' the search variables are zero length strings to start
		' so if someone clicks there twice, it'll work
		If SearchField(0) = vbNullString Then SearchField(0) = ""
		If SearchField(1) = vbNullString Then SearchField(1) = ""
		If SearchField(2) = vbNullString Then SearchField(2) = ""
		
		If SearchField(0) <> "" Then cboSearch0.Text = SearchField(0)
		If SearchType(0) <> "" Then cboType0.Text = SearchType(0)
		If SearchText(0) <> "" Then cboText0.Text = SearchText(0)
		If SearchField(1) <> "" Then cboSearch1.Text = SearchField(1)
		If SearchType(1) <> "" Then cboType1.Text = SearchType(1)
		If SearchText(1) <> "" Then cboText1.Text = SearchText(1)
		If SearchField(2) <> "" Then cboSearch2.Text = SearchField(2)
		If SearchType(2) <> "" Then cboType2.Text = SearchType(2)
		If SearchText(2) <> "" Then cboText2.Text = SearchText(2)
		
	End Sub

	Private Sub cboSearch0_Change(ByVal eventsender As Object, _
											  ByVal eventArgs As System.EventArgs) Handles cboSearch0.TextChanged

		cboSearch_Changed(cboText0, cboSearch0.Text)

	End Sub

	Private Sub cboSearch1_Change(ByVal eventsender As Object, _
											  ByVal eventArgs As System.EventArgs) Handles cboSearch1.TextChanged

		cboSearch_Changed(cboText1, cboSearch1.Text)

	End Sub

	Private Sub cboSearch2_Change(ByVal eventsender As Object, _
											  ByVal eventArgs As System.EventArgs) Handles cboSearch2.TextChanged
		
		cboSearch_Changed(cboText2, cboSearch2.Text)

	End Sub


	Private Sub cmdReset_Click(ByVal sender As Object, _
										  ByVal e As System.EventArgs) Handles cmdReset.Click

		reset_form()
	End Sub
End Class
