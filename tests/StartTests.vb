' The start: MainForm_Load against a fresh data folder.
Public Class StartTests
    <Fact>
    Public Sub StartListsTheRecordsOfTheDataFolder()
        Dim dir As String = FreshDataFolder()
        CommonMod.dataPath = dir
        CommonMod.setup_conn()
        Module1.build_array_overlay("")
        Module1.save_record("add", 0, 0, "my bank", "My Bank", "Bank Accounts", "Bank", "Account Number", "12345", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
        CommonMod.con.Close()

        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Assert.Equal("Listing All: 1 records", main._StatusBar1_Panel1.Text)
        Assert.Equal(2, main.gridMain.Rows.Count)
        Assert.Equal("My Bank", main.gridMain.GetData(1, 0))
        Assert.Equal("Bank Accounts", main.gridMain.GetData(1, 1))
        Assert.Equal("Listing All: 1 records", main._StatusBar1_Panel1.Text)
        Assert.Contains("Unfiled", main.cboCat.Items.Cast(Of Object).Select(Function(o) o.ToString()))
    End Sub
End Class
