' The start: MainForm_Load against a fresh data folder.
Public Class StartTests
    <Fact>
    Public Sub StartListsTheRecordsOfTheDataFolder()
        SaveRecords(FreshDataFolder(), "My Bank")

        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Assert.Equal("Listing All: 1 records", main._StatusBar1_Panel1.Text)
        Assert.Equal(2, main.gridMain.Rows.Count)
        Assert.Equal("My Bank", main.gridMain.GetData(1, 0))
        Assert.Equal("Bank Accounts", main.gridMain.GetData(1, 1))
        Assert.Contains("Unfiled", main.cboCat.Items.Cast(Of Object).Select(Function(o) o.ToString()))
    End Sub
End Class
