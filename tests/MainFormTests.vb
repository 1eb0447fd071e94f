' The record jobs of the main window, through its own handlers.
Public Class MainFormTests
    <Fact>
    Public Sub PasswordIsAskedAgainAfterAWrongOneAndTheFirstRecordReadsAsSaved()
        ' The record is written with no password set, so the password is set afterwards through
        ' the program's own dialog.
        SaveRecords(FreshDataFolder(), "My Bank")
        StartMainForm()
        Dim setPassword As New InfoSafePlus.frmSetPassword()
        setPassword.Show()
        setPassword.txtNewPW0.Text = "secret"
        setPassword.txtNewPW1.Text = "secret"
        ' Answering accepts any message box the password dialog shows. It leaves the password
        ' stored for the next start.
        Answering(Sub() setPassword.cmdPasswordOK.PerformClick())

        ' The counter is reset after the earlier start, so only the prompts of the start below are
        ' counted. Each prompt takes the next password from the queue.
        PasswordPrompts = 0
        Passwords.Enqueue("wrong")
        Passwords.Enqueue("secret")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        ' Two prompts show that "wrong" was rejected and the prompt came back, where "secret" was
        ' accepted.
        Assert.Equal(2, PasswordPrompts)
        ' The first record is loaded into the boxes at start, with its value decoded: the database
        ' holds Value1 encoded.
        Assert.Equal("Account Number", main.cboField1.Text)
        Assert.Equal("12345", main.txtValue1.Text)
    End Sub

    <Fact>
    Public Sub RecordEditedAfterAStartAndAfterItsOwnSaveIsChangedInPlace()
        SaveRecords(FreshDataFolder(), "My Bank")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        ' Title, category and a field change before the first save, and only the field changes
        ' before the second. Both saves must update the one record the start loaded.
        main.txtValue0.Text = "My Big Bank"
        main.cboCat.Text = "Unfiled"
        main.txtValue1.Text = "999"
        Answering(Sub() main.cmdNewSave.PerformClick())
        main.txtValue1.Text = "1000"
        Answering(Sub() main.cmdNewSave.PerformClick())

        ' One row in each column shows that neither save added a record. The record was changed in
        ' place, even though its title changed.
        Assert.Equal(New String() {"My Big Bank"}, RecordValues("Value0"))
        Assert.Equal(New String() {"Unfiled"}, RecordValues("Category"))
        ' Values are stored encoded, so they are decoded here before comparing.
        Assert.Equal(New String() {"1000"}, RecordValues("Value1").Select(Function(v) Module1.decode(v)))
    End Sub

    <Fact>
    Public Sub DuplicateMenuCopiesTheRecordAndSaveAllSavesIt()
        SaveRecords(FreshDataFolder(), "My Bank")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        ' Duplicate only adds the copy to the form. The assertion expects Save All to write it to
        ' the database.
        Answering(Sub() main.mnuDupe.PerformClick())
        Answering(Sub() main.mnuSaveAll.PerformClick())

        ' RecordValues orders by Key, so the original comes before its copy.
        Assert.Equal(New String() {"My Bank", "My Bank - Copy"}, RecordValues("Value0"))
    End Sub
End Class

' Delete, print and backup of the records listed.
Public Class RecordListTests
    <Fact>
    Public Sub DeleteRemovesTheSelectedRecordsOnly()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta", "Gamma")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        ' The assertions expect two of the three records to be deleted. The row marked here is
        ' Gamma; Alpha is the other one deleted, and Beta, the unmarked one, is what stays and is
        ' then shown.
        main.gridMain.Rows(3).Selected = True
        Answering(Sub() main.cmdDelete.PerformClick())

        Assert.Equal(New String() {"Beta"}, RecordValues("Value0"))
        ' Row 1, column 0 is the first listed record's title after the delete.
        Assert.Equal("Beta", main.gridMain.GetData(1, 0))
        Assert.Equal("Beta", main.txtValue0.Text)
    End Sub

    <Fact>
    Public Sub PrintDetailsShowsEachRecordDecodedOnItsOwnPage()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        StartMainForm()
        ' The choices go on the default instance of the options form, which the preview built
        ' below reads.
        Forms.frmPrintOptions.optPrintAll.Checked = True
        Forms.frmPrintOptions.optPrintDetails.Checked = True
        Forms.frmPrintOptions.chkNewPage.Checked = True

        ' Setting a My.Forms instance to Nothing disposes it, so the next access builds a new
        ' preview that uses these options.
        Forms.PrintPreview = Nothing
        Forms.PrintPreview.Show()
        Dim pages As List(Of String) = Forms.PrintPreview.C1PrintDocument1.Pages

        ' One page for each of the two records, because a new page was asked for each record.
        Assert.Equal(2, pages.Count)
        Assert.Contains("Alpha", pages(0))
        Assert.Contains("Account Number", pages(0))
        Assert.Contains("12345", pages(0))
        Assert.Contains("Bank Accounts", pages(1))
        ' The footer counts pages over the whole print, so the second page reads "2 of 2".
        Assert.Contains("Page 2 of 2", pages(1))
    End Sub

    <Fact>
    Public Sub PrintListShowsEveryRecordWithAColumnLeftNull()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        StartMainForm()
        ' The connection the start opened is reused to null a label and a value of one record. The
        ' list must still print that record with the other.
        CommonMod.cmd.CommandText = "UPDATE InfoSafeMain SET Label11=NULL, Value11=NULL WHERE [Key]='alpha'"
        CommonMod.cmd.ExecuteNonQuery()
        Forms.frmPrintOptions.optPrintAll.Checked = True
        Forms.frmPrintOptions.optPrintList.Checked = True
        ' A new column form is made so that earlier selections don't carry over. Then three
        ' columns are chosen.
        Forms.frmPrintCols = Nothing
        Forms.frmPrintCols.lstFieldsSelected.Items.AddRange({"Field 1 Data", "Field 12 Data", "Field 2 Data"})

        Forms.PrintPreview = Nothing
        ' Answering is used here, unlike the details print, so that any message box shown while
        ' the preview is built is accepted.
        Answering(Sub() Forms.PrintPreview.Show())
        Dim page As String = String.Join(vbCrLf, Forms.PrintPreview.C1PrintDocument1.Pages)

        Assert.Contains("Alpha", page)
        Assert.Contains("Beta", page)
        Assert.Contains("12345", page)
    End Sub

    <Fact>
    Public Sub BackupZipsTheDatabaseIntoTheBackupFolder()
        SaveRecords(FreshDataFolder(), "Alpha")
        StartMainForm()
        ' A unique folder each run means Single below finds only this backup's zip.
        CommonMod.backupPath = Path.Combine(Path.GetTempPath(), "isp-backup-" & Guid.NewGuid().ToString("N")) & "/"

        Answering(AddressOf CommonMod.backup_common)

        ' Single fails if the backup wrote no zip, or more than one.
        Dim zip As String = Directory.GetFiles(CommonMod.backupPath, "InfoSafe-*.zip").Single()
        Using archive As System.IO.Compression.ZipArchive = System.IO.Compression.ZipFile.OpenRead(zip)
            ' The archive must hold the database under its own file name.
            Assert.Contains("InfoSafePlus.mdb", archive.Entries.Select(Function(e) e.FullName))
        End Using

        ' A backup folder that can't be made (below a file) is told as a failure only.
        CommonMod.backupPath = zip & "/sub/"
        ' A folder path below an existing file can't be created. MessagesAnswered collects the
        ' text of each message box answered during the step.
        Dim told As List(Of String) = MessagesAnswered(AddressOf CommonMod.backup_common)
        Assert.Contains(told, Function(m) m.StartsWith("Can't create backup file"))
        Assert.DoesNotContain(told, Function(m) m.StartsWith("Database backup complete"))
    End Sub

    <Fact>
    Public Sub RestoreReplacesTheDataWithTheBackupAndClosesTheProgram()
        SaveRecords(FreshDataFolder(), "Alpha")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        CommonMod.backupPath = Path.Combine(Path.GetTempPath(), "isp-backup-" & Guid.NewGuid().ToString("N")) & "/"
        ' The backup is taken through the menu, while the data folder still holds Alpha.
        Answering(Sub() main.mnuBackup.PerformClick())
        Dim zip As String = Directory.GetFiles(CommonMod.backupPath, "InfoSafe-*.zip").Single()
        ' A new data folder, named with "\" as the program names its own
        Dim dir As String = FreshDataFolder().TrimEnd("/"c) & "\"
        ' The next start reads data_path here, so it opens the fresh folder, whose database holds
        ' no records.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\QuareNo\InfoSafe").SetValue("data_path", dir)
        main = StartMainForm()

        ' The drive step acts only on the window titled Open. It puts the zip's path in the first
        ' box of exactly type ComboBox whose text doesn't begin with "Zip", then presses Open.
        Answering(Sub() main.mnuRestore.PerformClick(),
                  Sub(f)
                      If f.Text <> "Open" Then Return
                      f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.StartsWith("Zip")).Text = zip
                      f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                  End Sub)

        ' The restore ends by closing the main window.
        Assert.True(main.IsDisposed)
        ' The connection is opened again, because closing the program left the test without one.
        CommonMod.setup_conn()
        ' Alpha can only come from the backup, since the fresh folder started without records.
        Assert.Equal(New String() {"Alpha"}, RecordValues("Value0"))
    End Sub

    <Fact>
    Public Sub PrintOptionsReopenWithTheLastChoices()
        SaveRecords(FreshDataFolder(), "Alpha")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' The same drive step handles both windows: it closes the preview that printing opens and
        ' fills in the options dialog.
        Answering(Sub() main.mnuPrint.PerformClick(),
                  Sub(f)
                      If TypeOf f Is InfoSafePlus.PrintPreview Then f.Close()
                      Dim options As InfoSafePlus.frmPrintOptions = TryCast(f, InfoSafePlus.frmPrintOptions)
                      If options Is Nothing Then Return
                      options.optPrintSelected.Checked = True
                      options.chkNewPage.Checked = True
                      options.optPrintDetails.Checked = True
                      options.txtFontSize.Text = "12"
                      ' Pressing Print with these choices is the path under test for keeping them.
                      options.cmdPrint.PerformClick()
                  End Sub)

        ' The dialog is a new one now, as after a new start: its choices come from the settings file.
        Dim kept As String = Nothing
        Answering(Sub() main.mnuPrint.PerformClick(),
                  Sub(f)
                      Dim options As InfoSafePlus.frmPrintOptions = TryCast(f, InfoSafePlus.frmPrintOptions)
                      If options Is Nothing Then Return
                      ' Booleans turn into "True" or "False" when joined to strings, which is the
                      ' form the assertion compares.
                      kept = options.optPrintSelected.Checked & " " & options.chkNewPage.Checked & " " & options.optPrintDetails.Checked & " " & options.txtFontSize.Text
                      options.Command1.PerformClick()
                  End Sub)

        Assert.Equal("True True True 12", kept)
    End Sub
End Class

' The master lists of field names and categories.
Public Class MasterListTests
    <Fact>
    Public Sub FieldNameAddedInTheMasterListReachesTheFieldBoxes()
        FreshDataFolder()
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' This is set before the master form is shown, so it works on field names and not on
        ' categories.
        CommonMod.activeDB = "field"
        Dim master As InfoSafePlus.frmMasterCat = Forms.frmMasterCat
        master.Show()
        master.txtCat.Text = "Locker Code"
        Answering(Sub() master.cmdAdd.PerformClick())

        ' A row index above 0 means a data row holds the new name; the call has no other match to
        ' return.
        Assert.True(master.gridMaster.FindRow("Locker Code", 1, 0, False) > 0)
        ' The master form is disposed first, so the field boxes filled by LoadCombos can only get
        ' the name from the database.
        Forms.frmMasterCat = Nothing
        main.LoadCombos()
        Assert.Contains("Locker Code", main.cboField0.Items.Cast(Of Object).Select(Function(o) o.ToString()))
    End Sub

    <Fact>
    Public Sub FieldNameEditedInTheMasterListIsRenamedInPlaceAndKeptWhenGivenAnothersName()
        FreshDataFolder()
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Answering(Sub() main.mnuField.PerformClick(),
                  Sub(f)
                      Dim master As InfoSafePlus.frmMasterCat = TryCast(f, InfoSafePlus.frmMasterCat)
                      If master Is Nothing Then Return
                      ' RowSel picks the row that menuEdit loads into the edit boxes.
                      master.gridMaster.RowSel = master.gridMaster.FindRow("PIN", 1, 0, True)
                      master.menuEdit.PerformClick()
                      master.txtCat.Text = "Pin" ' the same key: the row is updated, not replaced
                      master.cmdAdd.PerformClick()
                      master.gridMaster.RowSel = master.gridMaster.FindRow("Phone", 1, 0, True)
                      master.menuEdit.PerformClick()
                      master.txtCat.Text = "PIN" ' another's key: nothing is saved
                      master.cmdAdd.PerformClick()
                      ' Save is expected to refresh the main window's field boxes, since no
                      ' LoadCombos call follows.
                      master.cmdSave.PerformClick()
                  End Sub)

        Dim names As IEnumerable(Of String) = main.cboField0.Items.Cast(Of Object).Select(Function(o) o.ToString())
        ' Pin replaced PIN, and Phone kept its name because renaming it to an existing key was
        ' refused.
        Assert.Contains("Pin", names)
        Assert.DoesNotContain("PIN", names)
        Assert.Contains("Phone", names)
    End Sub

    <Fact>
    Public Sub CategoryAddedUpdatedCopiedAndDeletedInTheMasterListReachesTheCategoryBox()
        FreshDataFolder()
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Answering(Sub() main.mnuCat.PerformClick(),
                  Sub(f)
                      Dim master As InfoSafePlus.frmMasterCat = TryCast(f, InfoSafePlus.frmMasterCat)
                      If master Is Nothing Then Return
                      master.txtCat.Text = "Gym Locker"
                      master.cboField1.Text = "Title"
                      master.cboField2.Text = "PIN"
                      master.cmdAdd.PerformClick()
                      ' Edit is pressed straight after the add. The second Add then changes field
                      ' 2 of the new category, which the final check reads as Password.
                      master.menuEdit.PerformClick()
                      master.cboField2.Text = "Password"
                      master.cmdAdd.PerformClick()
                      ' Copy followed by Add saves a copy, named with " - Copy" after the
                      ' original. The original is then selected and deleted.
                      master.btnCopyCat.PerformClick()
                      master.cmdAdd.PerformClick()
                      master.gridMaster.RowSel = master.gridMaster.FindRow("Gym Locker", 1, 0, True)
                      master.menuDelete.PerformClick()
                      master.cmdSave.PerformClick()
                  End Sub)

        Dim cats As IEnumerable(Of String) = main.cboCat.Items.Cast(Of Object).Select(Function(o) o.ToString())
        Assert.Contains("Gym Locker - Copy", cats)
        Assert.DoesNotContain("Gym Locker", cats)
        ' A new record with the copied category must take its field names into the field boxes,
        ' updated value included.
        main.mnuAddNew.PerformClick()
        main.cboCat.Text = "Gym Locker - Copy"
        Assert.Equal("Title Password", main.cboField0.Text & " " & main.cboField1.Text)
    End Sub

    <Fact>
    Public Sub CategoryWithNullFieldsIsCopiedAndEditedAfterAnotherWithItsOwnFields()
        FreshDataFolder()
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' as a category of an older list holds them: Fields 5 to 8 null, then Note
        CommonMod.cmd.CommandText = "UPDATE InfoSafeCat SET Field5=NULL, Field6=NULL, Field7=NULL, Field8=NULL WHERE [Key]='web logins'"
        CommonMod.cmd.ExecuteNonQuery()

        Answering(Sub() main.mnuCat.PerformClick(),
                  Sub(f)
                      Dim master As InfoSafePlus.frmMasterCat = TryCast(f, InfoSafePlus.frmMasterCat)
                      If master Is Nothing Then Return
                      ' Web Logins, with nulls in Fields 5 to 8, is copied first.
                      master.gridMaster.RowSel = master.gridMaster.FindRow("Web Logins", 1, 0, True)
                      master.btnCopyCat.PerformClick()
                      master.cmdAdd.PerformClick()
                      ' Bank Accounts, whose fields aren't null, is loaded for editing just before
                      ' Web Logins. Values from the first must not carry over into the second.
                      For Each cat As String In {"Bank Accounts", "Web Logins"}
                          master.gridMaster.RowSel = master.gridMaster.FindRow(cat, 1, 0, True)
                          master.menuEdit.PerformClick()
                      Next
                      master.cmdAdd.PerformClick() ' Update, the name unchanged
                      master.cmdSave.PerformClick()
                  End Sub)

        ' Both categories whose key begins with "web" (the original and its copy) must keep Field5
        ' empty and Note in Field9. ifnull is needed because a null Field5 would make the whole
        ' concatenation null.
        Assert.Equal({",Note", ",Note"}, RecordValues("ifnull(Field5,'') || ',' || Field9", "InfoSafeCat WHERE [Key] LIKE 'web%'"))
    End Sub
End Class
