''' <summary>
''' Lets the user build an ordered list of columns to print from a fixed set of field names, saves
''' that list and the row-underline option to the INI file, then opens the print preview. Load fills
''' the available list and restores the saved selection from the same "PrintFields" key that Print
''' writes. Print and Load must therefore agree on the "~~" separator. The add, remove, reorder and
''' clear handlers only change the selected list in memory. Nothing is saved until Print runs.
''' </summary>
Friend Class frmPrintCols
    Inherits System.Windows.Forms.Form

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click

        Dim result As Integer
        ' An empty list returns before the Try block. Nothing is written, and the Finally block
        ' does not run, so the form stays open.
        If lstFieldsSelected.Items.Count = 0 Then
            result = MsgBox("Please select field(s) to print", MsgBoxStyle.OkOnly, "Fields Not Selected")

            Exit Sub
        End If

        Try

            Dim strFieldList As String = ""
            For i As Integer = 0 To lstFieldsSelected.Items.Count - 1
                ' Every name gets a trailing "~~". For example, "Category" and "Field 1 Data"
                ' become "Category~~Field 1 Data~~", and Load depends on that final separator.
                strFieldList = strFieldList & lstFieldsSelected.Items.Item(i).ToString & "~~"
            Next i
            result = WriteINI("Main", "PrintFields", strFieldList, INIfile)

            'Insert row underlines ... tells report generator
            result = WriteINI("Main", "PrintRowUL", Format(chkRowUL.CheckState, ""), INIfile)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            PrintPreview.ShowDialog()
        Catch ex As Exception
            ShowError(ex, "cmdPrint_Click")
        Finally
            ' The form closes after the preview is dismissed, and also after any error.
            Me.Close()
        End Try
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub frmPrintCols_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try

            'Add the categories, 12 label names, and 12 corresponding data names
            lstFieldsAvailable.Items.Clear()
            lstFieldsSelected.Items.Clear()
            lstFieldsAvailable.Items.Add("Category")
            ' Passes 0 to 11 yield "Field 1" to "Field 12", with a Label and a Data entry each.
            ' That gives 25 entries, with "Category" at index 0.
            For i As Integer = 0 To 11
                lstFieldsAvailable.Items.Add("Field " & Format(i + 1, "#0") & " Label")
                lstFieldsAvailable.Items.Add("Field " & Format(i + 1, "#0") & " Data")
            Next i

            'Restore the last saved fields selected
            Dim strFieldList As String = ReadINI("Main", "PrintFields", "", INIfile)
            If Not strFieldList = "" Then
                Dim aryPrintCols() As String = Split(strFieldList, "~~")
                ' Splitting "A~~B~~" gives "A", "B" and an empty last element, so UBound is 2.
                ' Stopping at UBound - 1 drops the empty element. A saved string without the
                ' trailing separator would lose its last name here.
                For i As Integer = 0 To UBound(aryPrintCols) - 1
                    lstFieldsSelected.Items.Add(aryPrintCols(i))
                Next i
            End If

            'Get whether underlines are checked or not
            chkRowUL.CheckState = Val(ReadINI("Main", "PrintRowUL", "0", INIfile))

        Catch ex As Exception
            ShowError(ex, "frmPrintCols_Load")
        End Try

    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
        Try
            If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub
            Dim removedAt As Integer

            'Start at the first index, and cycle through until the list box ends
            For i As Integer = 0 To lstFieldsSelected.Items.Count - 1

                'Check to see if you're at the end of the list box
                If i > lstFieldsSelected.Items.Count - 1 Then
                    Exit For
                End If
                If lstFieldsSelected.GetSelected(i) = True Then
                    lstFieldsSelected.Items.RemoveAt(i)
                    removedAt = i
                    ' Stepping back re-tests the index that the next item slid into. For example,
                    ' with indices 1 and 2 selected in four items, removing 1 moves the old item 2
                    ' to 1. The loop returns to 1 and removes it too, leaving removedAt = 1.
                    i = i - 1
                End If
            Next i

            'Select the item that moved up into the last removed place; if that is past the end of the list box and the list is not empty, select the last item
            If lstFieldsSelected.Items.Count > 0 Then
                ' Math.Min clamps the index when the removed items were at the end of the list.
                lstFieldsSelected.SetSelected(Math.Min(removedAt, lstFieldsSelected.Items.Count - 1), True)
            End If


        Catch ex As Exception
            ShowError(ex, "cmdRemove_Click")
        End Try

    End Sub

    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        Try
            If lstFieldsAvailable.SelectedIndex = -1 Then Exit Sub
            ' Every highlighted name is appended in available-list order. A name already in the
            ' selected list is added again.
            For i As Integer = 0 To lstFieldsAvailable.Items.Count - 1
                If lstFieldsAvailable.GetSelected(i) = True Then
                    lstFieldsSelected.Items.Add(lstFieldsAvailable.Items.Item(i).ToString)
                End If
            Next i
        Catch ex As Exception
            ShowError(ex, "cmdAdd_Click")
        End Try

    End Sub

	Private Sub cmdAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAll.Click

		Try
			lstFieldsSelected.Items.Clear()
			' Starting at 1 skips "Category", and the existing selection is replaced rather than
			' extended.
			For i As Integer = 1 To lstFieldsAvailable.Items.Count - 1
				lstFieldsSelected.Items.Add(lstFieldsAvailable.Items.Item(i).ToString)
			Next i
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

    ''' <summary>
    ''' An intDirection of 0 swaps the item with the one above it. Any other value swaps it with the
    ''' one below.
    ''' </summary>
    Private Sub cmdMove(ByVal intDirection As Integer)

        Try
            If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub

            Dim intSelected As Integer = lstFieldsSelected.SelectedIndex
            ' The index is saved before clearing, because clearing resets SelectedIndex. Only the
            ' moved item ends up selected.
            lstFieldsSelected.SelectedItems.Clear()

            Dim strTemp As String
            If intDirection = 0 Then
                If intSelected = 0 Then
                    Exit Sub
                Else
                    strTemp = lstFieldsSelected.Items.Item(intSelected).ToString
                    ' Swapping with the neighbour and then selecting its slot lets repeated clicks
                    ' keep moving the same item.
                    lstFieldsSelected.Items(intSelected) = lstFieldsSelected.Items.Item(intSelected - 1)
                    lstFieldsSelected.Items(intSelected - 1) = strTemp
                    lstFieldsSelected.SelectedIndex = intSelected - 1
                End If
            Else
                If intSelected = lstFieldsSelected.Items.Count - 1 Then
                    Exit Sub
                Else
                    strTemp = lstFieldsSelected.Items.Item(intSelected).ToString
                    lstFieldsSelected.Items(intSelected) = lstFieldsSelected.Items.Item(intSelected + 1)
                    lstFieldsSelected.Items(intSelected + 1) = strTemp
                    lstFieldsSelected.SelectedIndex = intSelected + 1
                End If
            End If

        Catch ex As Exception
            ShowError(ex, "cmdMove")
        End Try

    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click

        Call cmdMove(0)

    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click

        Call cmdMove(1)

    End Sub

End Class
