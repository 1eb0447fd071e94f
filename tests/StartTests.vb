' The start: MainForm_Load against a fresh data folder.
Public Class StartTests
    <Fact>
    Public Sub StartListsTheRecordsOfTheDataFolder()
        SaveRecords(FreshDataFolder(), "My Bank")

        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Assert.Equal("Listing All: 1 records", main._StatusBar1_Panel1.Text)
        ' Two rows are the header row plus the single saved record.
        Assert.Equal(2, main.gridMain.Rows.Count)
        Assert.Equal("My Bank", main.gridMain.GetData(1, 0))
        Assert.Equal("Bank Accounts", main.gridMain.GetData(1, 1))
        ' "Unfiled" is offered as a category even though the one saved record is filed under Bank
        ' Accounts.
        Assert.Contains("Unfiled", main.cboCat.Items.Cast(Of Object).Select(Function(o) o.ToString()))
    End Sub
End Class

' The search rules that ShowRecords applies row by row to the decoded fields.
Public Class SearchTests
    <Fact>
    Public Sub SearchListsOnlyTheRecordsWhoseDecodedFieldsMatch()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' save_record is called outside the form here, so the connection is opened first.
        CommonMod.con.Open()
        Module1.save_record("update", 0, 0, "beta", "Beta", "Bank Accounts", "Bank", "Account Number", "777", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

        ' The search globals are filled directly, then ShowRecords relists the grid from them.
        Module1.SearchText(0) = "777" : Module1.SearchType(0) = "Contains" : Module1.SearchField(0) = "Title"
        Module1.SearchText(1) = "" : Module1.SearchType(1) = "Contains" : Module1.SearchField(1) = "Title"
        Module1.SearchOperator = " AND "
        Module1.Criteria = "AND ([Title] Like '%777%')"
        main.ShowRecords()

        ' Only Beta, the record updated with "777", is expected in the list.
        Assert.Equal("Search Results: 1 records", main._StatusBar1_Panel1.Text)
        Assert.Equal("Beta", main.gridMain.GetData(1, 0))
    End Sub
End Class
