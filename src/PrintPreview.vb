Imports System.Data.OleDb
Imports C1.Win.C1Preview
''' <summary>
''' Builds a printable preview of InfoSafeMain records in a C1PrintDocument when the form loads. The
''' load handler sets the font size and a page footer, then picks the records from the options on
''' frmPrintOptions. These are either every record matching Criteria whose REC_STATUS is not 2, or
''' only the rows selected in MainForm's grid. Each record is read through the shared reader dr and
''' handed to print_record_list, which adds one row to the shared table rt, or to
''' print_record_details, which adds a separate table per record. The shared counter ctr serves as
''' the next list row in list mode and as a count of records already printed in detail mode.
''' </summary>
Public Class PrintPreview

    ''' <summary>
    ''' The print methods read the current row of this reader, so they must only be called after a
    ''' successful Read.
    ''' </summary>
    Dim dr As OleDbDataReader
    Dim ctr As Integer
    ''' <summary>
    ''' Row 0 holds the column headings, so record rows start at index 1.
    ''' </summary>
    Dim rt As New C1.C1Preview.RenderTable  'used for record list

    Private Sub PrintPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim fontSize As Single

        Dim fontSizeText As String

        Try

            C1PrintDocument1.Clear()

            fontSizeText = ReadINI("Main", "print_fontsize", "10", INIfile)
            fontSize = 10
            ' Values of 5 or less, or text Val reads as 0, keep the default. "12" gives 12, and
            ' "4" stays at 10.
            If Val(fontSizeText) > 5 Then fontSize = CSng(fontSizeText)
            C1PrintDocument1.Style.FontSize = fontSize

            C1PrintDocument1.PageLayouts.Default = New C1.C1Preview.PageLayout()
            'Create a page footer
            Dim foot As New C1.C1Preview.RenderTable()

            'Specify the text for the footer
            'Setting text on the top left cell gives the date.
            foot.Cells(0, 0).Text = Format(Now, "MMM d, yyyy")
            foot.Cells(0, 1).Text = "InfoSafe Plus"
            ' The preview engine replaces [PageNo] and [PageCount] with the real numbers when the
            ' document is generated.
            foot.Cells(0, 2).Text = "Page [PageNo] of [PageCount]"

            'Set alignments so that the text appears nicely
            CType(foot.Cols(0), C1.C1Preview.TableVector).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            CType(foot.Cols(1), C1.C1Preview.TableVector).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            CType(foot.Cols(2), C1.C1Preview.TableVector).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

            'Finally, assign the footer to the page footer layout
            C1PrintDocument1.PageLayouts.Default.PageFooter = foot


            'defines current count for print record list option

            ctr = 0

            ' Emptying the body first stops a repeated load from appending to the earlier output.
            C1PrintDocument1.Body.Children.Clear()
            If frmPrintOptions.optPrintList.Checked = True Then
                Dim p As New C1.C1Preview.RenderParagraph(C1.C1Preview.AlignHorzEnum.Center)
                p.Content.AddText("Record List - InfoSafe Plus" & vbCrLf & vbCrLf)
                p.Style.FontBold = True
                C1PrintDocument1.Body.Children.Add(p)
                C1PrintDocument1.Body.Children.Add(rt)
                ' The heading row follows the order of the selected field list, which
                ' print_record_list also uses for each record's cells.
                For i = 0 To frmPrintCols.lstFieldsSelected.Items.Count - 1
                    rt.Cells(0, i).Text = frmPrintCols.lstFieldsSelected.Items(i).ToString
                Next
                '
                rt.RowGroups(0, 1).PageHeader = True 'this allows header on every page
                '
                CType(rt.Rows(0), C1.C1Preview.TableVector).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", Color.Black)
            End If

            If frmPrintOptions.optPrintAll.Checked = True Then
                ' With no Criteria the sort falls back to key order. Criteria is appended straight
                ' after the status test, so a non-empty value has to continue that WHERE clause.
                If Criteria = "" Then : SearchSort = "[Key] ASC" : End If
                cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE REC_STATUS <> 2 " & Criteria & " ORDER BY " & SearchSort
                dr = cmd.ExecuteReader
                If dr.HasRows = True Then
                    Do While dr.Read = True
                        If frmPrintOptions.optPrintList.Checked = True Then
                            print_record_list()
                        Else
                            print_record_details()
                        End If
                    Loop
                End If
                dr.Close()
            ElseIf frmPrintOptions.optPrintSelected.Checked = True Then
                ' The loop starts at 1 to skip grid row 0. Column 2 of each selected row supplies
                ' the key used to look the record up.
                For i = 1 To MainForm.gridMain.Rows.Count - 1
                    If MainForm.gridMain.Rows(i).Selected = True Then
                        Dim k As String = MainForm.gridMain.GetData(i, 2)
                        cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE [REC_STATUS]<>2 AND [Key]=?"
                        cmd.Parameters.Clear()
                        ' If(k, "") turns a missing key into an empty string, so the parameter is
                        ' never Nothing.
                        cmd.Parameters.AddWithValue("@Key", If(k, ""))
                        dr = cmd.ExecuteReader
                        If dr.HasRows = True Then
                            dr.Read()
                            If frmPrintOptions.optPrintList.Checked = True Then
                                print_record_list()
                            Else
                                print_record_details()
                            End If
                        End If
                        dr.Close()
                        ' Clearing the parameters means later queries on the shared command don't
                        ' carry this key along.
                        cmd.Parameters.Clear()
                    End If
                Next
            End If

            ' Generate runs once, after every record's content has been added to the body.
            C1PrintDocument1.Generate()
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            ' The reader is closed on error because an open reader would block further use of the
            ' shared command's connection.
            If dr IsNot Nothing Then dr.Close()
            ShowError(ex, "PrintPreview_Load")
        End Try
    End Sub

    Public Sub print_record_list()
        '
        Dim i, j As Integer

        Dim s As String = ""

        Dim numCols As Integer
        '
        ctr = ctr + 1

        ' The columns array is indexed 0 to 30, which caps the selected fields at 31.
        numCols = frmPrintCols.lstFieldsSelected.Items.Count

        Dim columns(1, 30) As String ' 30 fields max

        ' put the listbox data up into a 2D array for easy manipulation
        For i = 0 To numCols - 1
            columns(0, i) = frmPrintCols.lstFieldsSelected.Items(i).ToString
        Next

        ' now get the lbl names
        Dim numfields As Integer
        For j = 0 To numCols - 1
            ' DBFields(0, 0) holds the field count. Rows are searched for a display label in
            ' column 0, and the matching database column name is taken from column 1.
            numfields = Val(DBFields(0, 0))
            For i = 0 To numfields
                If columns(0, j) = DBFields(i, 0) Then
                    columns(1, j) = DBFields(i, 1)
                    Exit For
                End If
            Next
        Next

        ' now put it all together
        For i = 0 To numCols - 1
            s = dr.GetValue(dr.GetOrdinal(columns(1, i))).ToString() ' a null column prints empty
            ' Every column except Category and Value0 is passed through decode before printing.
            If columns(1, i) <> "Category" And columns(1, i) <> "Value0" Then s = decode(s)
            rt.Cells(ctr, i).Text = s
        Next
        ' ctr was already incremented, so the optional underline goes under the row just filled.
        If frmPrintCols.chkRowUL.Checked Then CType(rt.Rows(ctr), C1.C1Preview.TableVector).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.2mm", Color.Black)

    End Sub

    ''' <summary>
    ''' Returns "label value" plus a newline for the given pair of column ordinals. It returns an
    ''' empty string when either column is null or the value is empty. Ordinals above 4 are decoded,
    ''' so a pair like 6 and 7 has both sides decoded.
    ''' </summary>
    Public Function print_line(ByVal lbl As Integer, ByVal vl As Integer) As String

        Dim s As String = ""
        Dim s1 As String = ""
        Dim s2 As String = ""

        If dr.Item(lbl) IsNot DBNull.Value And dr.Item(vl) IsNot DBNull.Value Then
            If vl > 4 Then
                s = decode(dr.GetString(vl))
            Else
                s = dr.GetString(vl)
            End If
            '
            If s.Length > 0 Then
                If lbl > 4 Then
                    s1 = decode(dr.GetString(lbl))
                Else
                    s1 = dr.GetString(lbl)
                End If
                s2 = s1 & " " & s & vbNewLine
            End If
        End If

        Return s2

    End Function

    Public Sub print_record_details()

        Try

            Dim i As Integer

            ' This local table shadows the shared list table, so each record gets its own table.
            Dim rt As New C1.C1Preview.RenderTable


            ' A separator goes only before the second and later records. It is either a page break
            ' or a blank line, a 0.5 mm black rule and another blank line.
            If ctr > 0 Then
                If frmPrintOptions.chkNewPage.Checked = True Then
                    rt.BreakBefore = C1.C1Preview.BreakEnum.Page
                Else
                    Dim p As New C1.C1Preview.RenderParagraph()
                    p.Content.AddText(vbNewLine)
                    C1PrintDocument1.Body.Children.Add(p)
                    Dim rbrkl As New C1.C1Preview.RenderLine(C1PrintDocument1)
                    rbrkl.Width = C1PrintDocument1.PageLayout.PageSettings.Width
                    rbrkl.Height = "0.5mm"
                    Dim rbrk As New C1.C1Preview.RenderArea
                    rbrk.Style.BackColor = Color.Black
                    rbrk.Children.Add(rbrkl)
                    C1PrintDocument1.Body.Children.Add(rbrk)
                    Dim p2 As New C1.C1Preview.RenderParagraph()
                    p2.Content.AddText(vbNewLine)
                    C1PrintDocument1.Body.Children.Add(p2)
                End If
            End If

            ' Rows 0 and 1 come from ordinals 4, 5 and 3, and only ordinal 5 is decoded.
            rt.Cells(0, 0).Text = "Category:"
            rt.Cells(0, 1).Text = dr.GetString(4)
            rt.Cells(1, 0).Text = decode(dr.GetString(5))
            rt.Cells(1, 1).Text = dr.GetString(3)

            ' Fields
            For i = 6 To 26 Step 2
                If dr.Item(i) IsNot DBNull.Value And dr.Item(i + 1) IsNot DBNull.Value Then
                    If dr.GetString(i + 1).Length > 0 Then
                        rt.Cells(CInt(i / 2 - 1), 0).Text = decode(dr.GetString(i))
                        rt.Cells(CInt(i / 2 - 1), 1).Text = decode(dr.GetString(i + 1))
                    End If
                End If
            Next

            ' The first column is auto-sized so the label column takes only the width it needs.
            CType(rt.Cols(0), C1.C1Preview.TableVector).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            C1PrintDocument1.Body.Children.Add(rt)

            ctr = ctr + 1

        Catch ex As Exception
            ' An error is reported for this record only, and the caller's loop goes on to the next
            ' one.
            ShowError(ex, "print_record_details")
        End Try

    End Sub


End Class
