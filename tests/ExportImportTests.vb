' CSV export of the selected records, the export dialog's kept choices, and the import of that file.
Public Class ExportImportTests
    <Fact>
    Public Sub SelectedRecordExportsAndImportsBackIntoItsCategory()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        StartMainForm()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "isp-" & Guid.NewGuid().ToString("N") & ".csv")
        Dim fields As Object() = {"Field 1 Data", "Category", "Field 2 Data"}
        Dim export As InfoSafePlus.frmExport = Forms.frmExport
        export.Show()
        export.lblFilename.Text = csv
        export.optCSV.Checked = True
        export.lstFieldsSelected.Items.Clear()
        export.lstFieldsSelected.Items.AddRange(fields)
        export.optDLtab.Checked = True
        export.optExportSelected.Checked = True
        Answering(Sub() export.cmdExport.PerformClick())

        Forms.frmExport = Nothing
        Forms.frmExport.Show()
        Assert.True(Forms.frmExport.optDLtab.Checked)
        Assert.True(Forms.frmExport.optExportSelected.Checked)
        Forms.frmExport = Nothing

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
        Answering(Sub() import.cmdImport.PerformClick())

        Assert.Equal(New String() {"Alpha"}, RecordValues("Value0"))
        Assert.Equal(New String() {"Bank Accounts"}, RecordValues("Category"))
        Assert.Equal("Account Number", Module1.decode(RecordValues("Label1").Single()))
        Assert.Equal("12345", Module1.decode(RecordValues("Value1").Single()))
    End Sub
End Class
