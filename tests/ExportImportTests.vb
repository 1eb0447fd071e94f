' CSV export of the selected records, the export dialog's kept choices, a live export of all, and
' the import of the CSV file. Each record has a column left null.
Public Class ExportImportTests
    <Fact>
    Public Sub SelectedRecordExportsAndImportsBackIntoItsCategory()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        StartMainForm()
        ' "Field 12 Data" is among the exported fields and reads Value11. That column is null
        ' here, so the export has to handle a null field.
        CommonMod.cmd.CommandText = "UPDATE InfoSafeMain SET Label11=NULL, Value11=NULL"
        CommonMod.cmd.ExecuteNonQuery()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "isp-" & Guid.NewGuid().ToString("N") & ".csv")
        Dim fields As Object() = {"Field 1 Data", "Category", "Field 2 Data", "Field 12 Data"}
        Dim export As InfoSafePlus.frmExport = Forms.frmExport
        export.Show()
        export.lblFilename.Text = csv
        export.optCSV.Checked = True
        export.lstFieldsSelected.Items.Clear()
        export.lstFieldsSelected.Items.AddRange(fields)
        export.optDLtab.Checked = True
        export.optExportSelected.Checked = True
        ' Exported with tab delimiters and only the selected record, so a header line and a single
        ' record are written.
        Answering(Sub() export.cmdExport.PerformClick())

        ' The form reference is cleared. The export dialog shown next must still have tab
        ' delimiters and "selected records" checked.
        Forms.frmExport = Nothing
        Forms.frmExport.Show()
        Assert.True(Forms.frmExport.optDLtab.Checked)
        Assert.True(Forms.frmExport.optExportSelected.Checked)
        Forms.frmExport.lblFilename.Text = csv & ".live"
        Forms.frmExport.optLive.Checked = True
        Forms.frmExport.optExportAll.Checked = True
        Answering(Sub() Forms.frmExport.cmdExport.PerformClick())
        ' The live format writes one line starting with "data," per record: 2 here, for Alpha and
        ' Beta.
        Assert.Equal(2, File.ReadAllLines(csv & ".live").Count(Function(l) l.StartsWith("data,")))
        Forms.frmExport = Nothing

        ' A new, empty data folder, so every record counted afterwards comes from the import.
        FreshDataFolder()
        StartMainForm()
        Dim import As InfoSafePlus.frmImport = Forms.frmImport
        import.Show()
        import.optFormatCSV.Checked = True
        import.lblFilename.Text = csv
        import.lstFieldsSelected.Items.Clear()
        import.lstFieldsSelected.Items.AddRange(fields)
        import.optDLtab.Checked = True
        import.chkHeader.Checked = True
        ' The import uses the same field order and delimiter as the export, and chkHeader skips
        ' the header line the export wrote.
        Answering(Sub() import.cmdImport.PerformClick())

        ' Only Alpha comes back, the one record that was selected.
        Assert.Equal(New String() {"Alpha"}, RecordValues("Value0"))
        Assert.Equal(New String() {"Bank Accounts"}, RecordValues("Category"))
        ' Labels and values are stored encoded, so they are decoded before comparison.
        Assert.Equal("Account Number", Module1.decode(RecordValues("Label1").Single()))
        Assert.Equal("12345", Module1.decode(RecordValues("Value1").Single()))
    End Sub

    <Fact>
    Public Sub CsvLineIsImportedOnceWithTheFirstRowAsItsLabels()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "isp-" & Guid.NewGuid().ToString("N") & ".csv")
        ' The trailing empty line must not become a second record.
        File.WriteAllText(csv, "Name,Category,Number" & vbCrLf & "Alpha,Bank Accounts,12345" & vbCrLf & vbCrLf)
        FreshDataFolder()
        StartMainForm()
        Dim import As InfoSafePlus.frmImport = Forms.frmImport
        import.Show()
        import.optFormatCSV.Checked = True
        import.lblFilename.Text = csv
        import.lstFieldsSelected.Items.Clear()
        import.lstFieldsSelected.Items.AddRange(New Object() {"Field 1 Data", "Category", "Field 2 Data"})
        import.optDLcomma.Checked = True
        import.chkHeader.Checked = False
        ' With chkFieldnames the first row is used for labels rather than imported as a record.
        ' Its Category column gives no label.
        import.chkFieldnames.Checked = True
        Answering(Sub() import.cmdImport.PerformClick())

        Assert.Equal(New String() {"Alpha"}, RecordValues("Value0"))
        Assert.Equal(New String() {"Bank Accounts"}, RecordValues("Category"))
        ' "Name" labels the first field and "Number" the second field, whose value is 12345.
        Assert.Equal({"Name", "Number", "12345"}, {"Label0", "Label1", "Value1"}.Select(Function(c) Module1.decode(RecordValues(c).Single())))
    End Sub
End Class

' An older version's main file, written on Windows in code page 1252 with its own password.
Public Class OldVersionImportTests
    <Fact>
    Public Sub OldMainFileImportsItsRecordDecodedWithTheOldPassword()
        Dim dir As String = FreshDataFolder()
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' The values are encoded under "old pw", which stands for an older main file that had its
        ' own password.
        Module1.build_array_overlay("old pw")
        Dim values As New List(Of String)({"Credit Cards", "Card Name", "Name on Card:", "Jörg Müller", "PIN:", "ratio 3:"})
        values.AddRange(Enumerable.Repeat("", 16))
        Dim line As String = "1,0,""amex"",""Amex"",""" & String.Join(""",""", values.Select(Function(v) Module1.encode(v))) & """"
        ' The empty password is restored before the import, so the import must decode the line
        ' with the "old pw" it is told.
        Module1.build_array_overlay("")
        ' The file is written in code page 1252, so "ö" and "ü" are single bytes that the import
        ' must read back correctly.
        File.WriteAllBytes(dir & "InfoSafeMain.cdb", Text.Encoding.GetEncoding(1252).GetBytes("1,0,""þþwifs software parameter1"",""x""" & vbCrLf & line & vbCrLf))

        Answering(Sub() main.mnuImport.PerformClick(),
                  Sub(f)
                      If TypeOf f Is InfoSafePlus.frmImport Then
                          Dim import As InfoSafePlus.frmImport = CType(f, InfoSafePlus.frmImport)
                          import.optFormatOldVersion.Checked = True
                          import.lblFilename.Text = dir & "InfoSafeMain.cdb"
                          import.cmdImport.PerformClick()
                      ElseIf f.GetType() Is GetType(Form) Then ' the password's InputBox
                          f.Controls.OfType(Of TextBox).Single().Text = "old pw"
                          f.AcceptButton.PerformClick()
                      End If
                  End Sub)

        Assert.Equal("Amex", main.txtValue0.Text)
        Assert.Equal("Credit Cards", main.cboCat.Text)
        ' The label's trailing colon is dropped ("Name on Card:" becomes "Name on Card").
        Assert.Equal("Name on Card", main.cboField1.Text)
        Assert.Equal("Jörg Müller", main.txtValue1.Text)
        ' Here too the label loses its colon, but the value "ratio 3:" keeps its own.
        Assert.Equal({"PIN", "ratio 3:"}, {main.cboField2.Text, main.txtValue2.Text})
    End Sub
End Class
