' Add, edit, cancel and search in the main window, through its own buttons and menus.
Public Class RecordEditTests
    <Fact>
    Public Sub NewAndCopyWithATitleInUseGetTheirOwnKeysAndDeleteTakesTheSavedOne()
        SaveRecords(FreshDataFolder(), "Gmail")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        ' Each click that can raise a prompt runs through Answering; here Answering is given no
        ' handler for the forms that appear.
        Answering(Sub() main.cmdNew.PerformClick())
        main.txtValue0.Text = "Gmail"
        Answering(Sub() main.cmdNewSave.PerformClick())
        ' The copy is made from the record just saved and is then given the same title, so the
        ' title is already in use by two records.
        Answering(Sub() main.mnuDupe.PerformClick())
        main.txtValue0.Text = "Gmail"
        Answering(Sub() main.cmdNewSave.PerformClick())

        Assert.Equal({"Gmail", "Gmail", "Gmail"}, RecordValues("Value0"))
        ' All three records carry the title "Gmail", but each must still get a key of its own.
        Assert.Equal(3, RecordValues("[Key]").Distinct().Count())
        Answering(Sub() main.cmdDelete.PerformClick())
        ' The two keys left are "gmail" from the seed and "gmail00" from the first new record, so
        ' the delete took the copy saved last.
        Assert.Equal({"gmail", "gmail00"}, RecordValues("[Key]"))
    End Sub

    <Fact>
    Public Sub RetitledRecordStaysTheListsCursorRowForItsNextSaveAndCancel()
        SaveRecords(FreshDataFolder(), "Alpha Bank", "Beta Bank", "Gamma Bank")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' Row 0 is the header, so row 3 is "Gamma Bank".
        main.gridMain.Row = 3

        main.txtValue0.Text = "Gamma Bank Gold"
        Answering(Sub() main.cmdNewSave.PerformClick())
        ' The second save must update the retitled record in place, not add a record under its old
        ' title.
        main.cboCat.Text = "Credit Cards"
        Answering(Sub() main.cmdNewSave.PerformClick())
        main.txtValue1.Text = "999"
        main.cmdNewCancel.PerformClick()

        Assert.Equal("Gamma Bank Gold", main.txtValue0.Text)
        ' Only the third row shows the new category, so the retitled record kept row 3 and no row
        ' was added.
        Assert.Equal({"Bank Accounts", "Bank Accounts", "Credit Cards"}, Enumerable.Range(1, 3).Select(Function(r) main.gridMain.GetData(r, 1)))
        ' The cursor stays on row 3, and only that row is selected.
        Assert.Equal({3, 1}, {main.gridMain.Row, main.gridMain.Rows.Selected.Count})
        Assert.True(main.gridMain.Rows(3).Selected)
    End Sub

    <Fact>
    Public Sub CancelAfterAnEditShowsTheSavedRecordAgain()
        SaveRecords(FreshDataFolder(), "My Bank")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        main.txtValue1.Text = "999"
        main.cmdNewCancel.PerformClick()

        ' "12345" is the Value1 that SaveRecords stored, so cancel threw away the unsaved "999".
        Assert.Equal("12345", main.txtValue1.Text)
        Assert.False(main.cmdNewSave.Visible)
    End Sub

    <Fact>
    Public Sub RowClickedAfterNewIsEditedInPlace()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Answering(Sub() main.cmdNew.PerformClick())
        ' Clicking a row after New makes that row's record the one being edited.
        main.gridMain.Row = 2
        main.txtValue1.Text = "999"
        Answering(Sub() main.cmdNewSave.PerformClick())

        Assert.Equal({"Alpha", "Beta"}, RecordValues("Value0"))
        ' Value1 is stored encoded, so it is decoded first. Index 1 is Beta's row in RecordValues.
        Assert.Equal("999", Module1.decode(RecordValues("Value1")(1)))
    End Sub

    <Fact>
    Public Sub CategoryChangedTwiceKeepsOneIndexEntryAndShowsInTheList()
        SaveRecords(FreshDataFolder(), "Amex")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        For Each cat As String In {"Credit Cards", "Web Logins"}
            main.cboCat.Text = cat
            Answering(Sub() main.cmdNewSave.PerformClick())
        Next

        Assert.Equal("Web Logins", main.gridMain.GetData(1, 1))
        ' The index key is the category and the title, lowercased and joined by "~". The earlier
        ' "credit cards~amex" entry was replaced, not left beside it.
        Assert.Equal({"web logins~amex"}, RecordValues("[Key]", "InfoSafeCatX"))
    End Sub

    <Fact>
    Public Sub SearchFindsACategoryAndOneTermWithOrFindsOnlyItsRecordsAndTextWithAnApostrophe()
        SaveRecords(FreshDataFolder(), "Joe's Amex", "Bank")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' The category is set with SQL so that exactly one record, Joe's, is filed under Credit
        ' Cards.
        CommonMod.cmd.CommandText = "UPDATE InfoSafeMain SET Category='Credit Cards' WHERE Value0 LIKE 'Joe%'"
        CommonMod.cmd.ExecuteNonQuery()

        ' Each search gives one term with the second term empty under Or. The third term checks
        ' that an apostrophe in the search text is handled.
        For Each search As String() In {New String() {"Category", "Equals", "Credit Cards"}, New String() {"Any Field", "Contains", "amex"}, New String() {"Any Field", "Contains", "Joe's"}}
            Answering(Sub() main.mnuSearch.PerformClick(),
                      Sub(f)
                          Dim dialog As InfoSafePlus.frmSearch = TryCast(f, InfoSafePlus.frmSearch)
                          If dialog Is Nothing Then Return
                          dialog.cboSearch0.Text = search(0)
                          dialog.cboType0.Text = search(1)
                          dialog.cboText0.Text = search(2)
                          dialog.cboText1.Text = ""
                          dialog.optOr.Checked = True
                          dialog.cmdOK.PerformClick()
                      End Sub)

            Assert.Equal("Search Results: 1 records", main._StatusBar1_Panel1.Text)
            Assert.Equal("Joe's Amex", main.gridMain.GetData(1, 0))
        Next
    End Sub
End Class
