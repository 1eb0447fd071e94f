' Dialogs as the menus open them, each opened more than once.
Public Class DialogTests
    ''' <summary>
    ''' Both print dialogs are driven from the handler that Answering is given. Print Options picks
    ''' list printing. Print Columns records how many fields it offers, keeps what it shows as
    ''' selected, and then sets the selection to one field.
    ''' </summary>
    <Fact>
    Public Sub PrintColumnsReopenWithTheSavedColumnsOnce()
        SaveRecords(FreshDataFolder(), "Alpha")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        Dim available As New List(Of Integer)
        Dim selected As New List(Of String)
        ' Opened twice in one step: the second open finds the dialogs the first one left.
        Answering(Sub()
                      main.mnuPrint.PerformClick()
                      main.mnuPrint.PerformClick()
                  End Sub,
                  Sub(f)
                      If TypeOf f Is InfoSafePlus.frmPrintOptions Then
                          Dim options As InfoSafePlus.frmPrintOptions = CType(f, InfoSafePlus.frmPrintOptions)
                          options.optPrintList.Checked = True
                          options.cmdPrint.PerformClick()
                      ElseIf TypeOf f Is InfoSafePlus.frmPrintCols Then
                          Dim cols As InfoSafePlus.frmPrintCols = CType(f, InfoSafePlus.frmPrintCols)
                          available.Add(cols.lstFieldsAvailable.Items.Count)
                          ' This is overwritten on each open, so after both opens it holds what
                          ' the second open showed: the columns saved by the first.
                          selected = cols.lstFieldsSelected.Items.Cast(Of String).ToList()
                          cols.lstFieldsSelected.Items.Clear()
                          cols.lstFieldsSelected.Items.Add("Field 1 Data")
                          ' Only the first open prints and so saves its columns. The second only
                          ' closes, so nothing is saved twice and its shown selection comes from
                          ' the first open alone.
                          If available.Count = 1 Then cols.cmdPrint.PerformClick() Else cols.Close()
                      ElseIf TypeOf f Is InfoSafePlus.PrintPreview Then
                          f.Close()
                      End If
                  End Sub)

        ' If reopening filled the available list a second time, the second count would read 50
        ' rather than 25.
        Assert.Equal({25, 25}, available)
        ' A single "Field 1 Data" shows that the saved column came back once and was not repeated.
        Assert.Equal({"Field 1 Data"}, selected)
    End Sub

    ''' <summary>
    ''' Each open exports all records of the two-record folder to the same CSV file and then reads
    ''' the count label.
    ''' </summary>
    <Fact>
    Public Sub ExportReopensWithOneFieldListAndCountsOnlyItsOwnRecords()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "isp-" & Guid.NewGuid().ToString("N") & ".csv")
        Dim available As New List(Of Integer)
        Dim counts As New List(Of String)
        Answering(Sub()
                      main.mnuExport.PerformClick()
                      main.mnuExport.PerformClick()
                  End Sub,
                  Sub(f)
                      Dim export As InfoSafePlus.frmExport = TryCast(f, InfoSafePlus.frmExport)
                      If export Is Nothing Then Return
                      available.Add(export.lstFieldsAvailable.Items.Count)
                      export.lblFilename.Text = csv
                      export.optCSV.Checked = True
                      export.lstFieldsSelected.Items.Clear()
                      export.lstFieldsSelected.Items.Add("Field 1 Data")
                      export.optExportAll.Checked = True
                      export.cmdExport.PerformClick()
                      ' Trim drops any spaces around the count the dialog shows.
                      counts.Add(Trim(export.lblNum.Text))
                  End Sub)

        Assert.Equal({25, 25}, available)
        ' The second run shows 2, not 4, so the count covers only that run's records and does not
        ' add to the first run's.
        Assert.Equal({"2", "2"}, counts)
    End Sub

    ''' <summary>
    ''' On the first open the lock is set to 2, and three delays are saved in turn. After each save
    ''' the stored delsec pref is read back, so a refused value shows up as the unchanged empty
    ''' pref.
    ''' </summary>
    <Fact>
    Public Sub PreferencesRefuseAnOutOfRangeOrPartNumberValueKeepingTheDialogOpenAndReopenWithTheStoredOnes()
        SaveRecords(FreshDataFolder(), "Alpha")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        Dim shown As New List(Of String)
        Dim stored As New List(Of String)
        Dim closedOn As New List(Of String)
        Answering(Sub()
                      main.mnuPreferences.PerformClick()
                      main.mnuPreferences.PerformClick()
                  End Sub,
                  Sub(f)
                      Dim prefs As InfoSafePlus.frmPreferences = TryCast(f, InfoSafePlus.frmPreferences)
                      If prefs Is Nothing Then Return
                      shown.Add(prefs.txtDelay.Text)
                      ' The second open only records what the box shows and then cancels.
                      If shown.Count = 2 Then prefs.cmdCancel.PerformClick() : Return
                      ' This is attached on the first open only, so closedOn lists the delay in
                      ' the box each time that dialog closes.
                      AddHandler prefs.FormClosing, Sub() closedOn.Add(prefs.txtDelay.Text)
                      prefs.txtLock.Text = "2"
                      For Each delay As String In {"1", "12abc", "2"} ' each refused one is typed over
                          prefs.txtDelay.Text = delay
                          prefs.cmdSave.PerformClick()
                          stored.Add(CommonMod.get_pref("InfoSafePrefs", "delsec"))
                      Next
                  End Sub)

        ' "1" is refused as out of range and "12abc" as not a whole number. Only "2" is stored.
        Assert.Equal({"", "", "2"}, stored)
        ' The dialog closes only once, after the accepted "2", which shows that a refused value
        ' keeps it open.
        Assert.Equal({"2"}, closedOn)
        ' The first open shows 10 while no delsec is stored; the reopen shows the stored 2.
        Assert.Equal({"10", "2"}, shown)
        Assert.Equal("2", CommonMod.get_pref("InfoSafePrefs", "lock"))
        ' The lock pref counts minutes: "2" gives 2 × 60 × 1000 = 120000 ms on the idle timer.
        Assert.Equal(2 * 60 * 1000, main.cmpIdleTimer.SystemInterval)
    End Sub

    <Fact>
    Public Sub GeneratedPasswordLandsInTheBoxTheCaretWasInAndOKWithoutGenerateLeavesIt()
        ' Each round puts the caret in the second value box and then opens the generator. The
        ' first time it generates and saves; the second time it saves without generating.
        SaveRecords(FreshDataFolder(), "Alpha")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        main.Activate()
        Dim generated As String = ""
        Dim shown As New List(Of String)
        Answering(Sub()
                      For i As Integer = 1 To 2
                          main.txtValue2.Focus()
                          ' Lets the focus change be handled before the menu item runs.
                          Application.DoEvents()
                          main.mnuGenPW.PerformClick()
                      Next
                  End Sub,
                  Sub(f)
                      Dim gen As InfoSafePlus.frmPasswordGen = TryCast(f, InfoSafePlus.frmPasswordGen)
                      If gen Is Nothing Then Return
                      shown.Add(gen.txtPWGen.Text)
                      If shown.Count = 1 Then gen.cmdGenPW.PerformClick() : generated = gen.txtPWGen.Text
                      gen.cmdSave.PerformClick() ' the second time without Generate
                  End Sub)

        ' Both opens start with an empty box, so the first password is not offered again.
        Assert.Equal({"", ""}, shown)
        ' The length matches the template's pwgen_length of "8".
        Assert.Equal(8, generated.Length)
        ' The box still holds the first password, so the second save without Generate wrote
        ' nothing over it.
        Assert.Equal(generated, main.txtValue2.Text)
    End Sub

    <Fact>
    Public Sub ChangePasswordRefusedIsTriedAgainInTheSameDialogAndReopensEmpty()
        SaveRecords(FreshDataFolder(), "Alpha")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        Dim opened As Integer
        Answering(Sub()
                      main.mnuPassword.PerformClick()
                      main.mnuPassword.PerformClick()
                  End Sub,
                  Sub(f)
                      Dim dialog As InfoSafePlus.frmSetPassword = TryCast(f, InfoSafePlus.frmSetPassword)
                      If dialog Is Nothing Then Return
                      opened += 1
                      ' AppendText adds to whatever the boxes already hold. Any text left from the
                      ' first open would be prefixed to "Green7", and the second change would then
                      ' fail.
                      Dim newPassword As String = If(opened = 1, "Green7", "Blue8")
                      ' typed after what the boxes show
                      dialog.txtCurrPW.AppendText(If(opened = 1, "wrong", "Green7"))
                      dialog.txtNewPW0.AppendText(newPassword)
                      dialog.txtNewPW1.AppendText(newPassword)
                      dialog.cmdPasswordOK.PerformClick()
                      If opened = 1 Then dialog.cmdPasswordOK.PerformClick() ' again, the refused box emptied: none is set
                      If dialog.Visible Then dialog.Close() ' as its close box would
                  End Sub)

        Assert.Equal(2, opened)
        ' Reaching "Blue8" needs two things: the retry in the first dialog set "Green7", and the
        ' second dialog opened with empty boxes.
        Assert.Equal("Blue8", Module1.currPW)
    End Sub

    <Fact>
    Public Sub MasterCategoryListReopensWithEachFieldOnceAndClearListEmptiesTheMainWindowsBoxes()
        SaveRecords(FreshDataFolder(), "Alpha")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        Dim fieldLists As New List(Of List(Of String))
        Answering(Sub()
                      main.mnuCat.PerformClick()
                      main.mnuCat.PerformClick()
                  End Sub,
                  Sub(f)
                      ' The Field 12 choices are captured on each open. The second open then
                      ' clears the master list before closing.
                      If Not TypeOf f Is InfoSafePlus.frmMasterCat Then Return
                      Dim cat As InfoSafePlus.frmMasterCat = CType(f, InfoSafePlus.frmMasterCat)
                      fieldLists.Add(cat.cboField12.Items.Cast(Of String).ToList())
                      If fieldLists.Count = 2 Then cat.mnuClearList.PerformClick()
                      f.Close()
                  End Sub)

        Assert.NotEmpty(fieldLists(0))
        ' The list equals its distinct items, so no field appears twice.
        Assert.Equal(fieldLists(0).Distinct(), fieldLists(0))
        Assert.Equal(fieldLists(0), fieldLists(1))
        ' Clearing the master list empties the main window's category box. The filter box keeps
        ' only its "All Categories" entry.
        Assert.Empty(main.cboCat.Items)
        Assert.Equal({"All Categories"}, main.cboFilter.Items.Cast(Of String))
    End Sub
End Class
