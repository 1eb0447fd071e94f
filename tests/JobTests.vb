' The list jobs of the main window: the category filter, Select All and Copy Record.
Public Class ListTests
    <Fact>
    Public Sub FilterListsOnlyTheRecordsOfTheChosenCategory()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' Beta moves to Credit Cards
        Module1.save_record("update", 0, 0, "beta", "Beta", "Credit Cards", "Card Name", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

        main.cboFilter.SelectedIndex = main.cboFilter.FindStringExact("Credit Cards")
        ' The status bar counts the records that match the filter.
        Assert.Equal("Filter Results: 1 records", main._StatusBar1_Panel1.Text)
        ' Row 0 holds no record, so 2 rows mean the single match, with Beta in row 1.
        Assert.Equal(2, main.gridMain.Rows.Count)
        Assert.Equal("Beta", main.gridMain.GetData(1, 0))

        ' Index 0 lists every category again, and the status shows both records.
        main.cboFilter.SelectedIndex = 0
        Assert.Equal("Listing All: 2 records", main._StatusBar1_Panel1.Text)
    End Sub

    <Fact>
    Public Sub SelectAllSelectsEveryRecordAndCopyPutsTheShownOneOnTheClipboard()
        SaveRecords(FreshDataFolder(), "Alpha", "Beta")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        main.mnuSelectAll.PerformClick()
        Answering(Sub() main.mnuCopy.PerformClick())

        ' Select All selects both record rows.
        Assert.Equal(2, main.gridMain.Rows.Selected.Count)
        ' The copy holds the shown record as text: first the category, then the title label with
        ' its value, then each label and value, one per line.
        Assert.StartsWith("Category: Bank Accounts" & vbCrLf & "Bank " & main.txtValue0.Text & vbCrLf & "Account Number 12345" & vbCrLf, Clipboard.GetText())
    End Sub
End Class

' Edit > Change Password and the lock after idle time.
Public Class PasswordTests
    ' Edit > Change Password, filled in as a user would.
    Private Shared Sub ChangePassword(ByVal main As InfoSafePlus.MainForm, ByVal current As String, ByVal newPassword As String)
        Answering(Sub() main.mnuPassword.PerformClick(),
                  Sub(f)
                      Dim dialog As InfoSafePlus.frmSetPassword = TryCast(f, InfoSafePlus.frmSetPassword)
                      If dialog Is Nothing Then Return
                      ' Setting Text replaces anything the boxes held.
                      dialog.txtCurrPW.Text = current
                      dialog.txtNewPW0.Text = newPassword
                      dialog.txtNewPW1.Text = newPassword
                      dialog.cmdPasswordOK.PerformClick()
                      If dialog.Visible Then dialog.Close() ' a refused change given up with the close box
                  End Sub)
    End Sub

    <Fact>
    Public Sub ChangePasswordReencodesTheRecordsRefusesAWrongOldOneAndClears()
        ' The records are saved before any password is set.
        SaveRecords(FreshDataFolder(), "My Bank")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ' as a record of an older data file holds them: the last label and value are null
        CommonMod.cmd.CommandText = "UPDATE InfoSafeMain SET Label11=NULL, Value11=NULL"
        CommonMod.cmd.ExecuteNonQuery()
        ' Setting a password from none re-encodes the records. This includes the row whose last
        ' label and value are null.
        ChangePassword(main, "", "secret")
        ' Queued for the password prompt at the next start.
        Passwords.Enqueue("secret")
        main = StartMainForm()
        ' The value decodes to 12345 under the new password, so the re-encoding kept it.
        Assert.Equal("12345", main.txtValue1.Text)

        ChangePassword(main, "wrong", "other")
        ' A wrong current password is refused, and the password in use stays "secret".
        Assert.Equal("secret", Module1.currPW)

        ' Setting an empty password should stop the prompt at start.
        ChangePassword(main, "secret", "")
        PasswordPrompts = 0
        Passwords.Enqueue("secret") ' answers the prompt that should not come
        main = StartMainForm()
        Passwords.Clear()
        ' No prompt came, and the records still read back after going from "secret" to no
        ' password.
        Assert.Equal(0, PasswordPrompts)
        Assert.Equal("12345", main.txtValue1.Text)
    End Sub

    <Fact>
    Public Sub IdleTimeHidesTheWindowAndAsksThePasswordUntilItIsTyped()
        SaveRecords(FreshDataFolder(), "My Bank")
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        ChangePassword(main, "", "secret")
        Dim prompt As InfoSafePlus.frmPassword = Forms.frmPassword
        Dim seen As New List(Of String)
        AddHandler main.VisibleChanged, Sub() seen.Add(If(main.Visible, "shown", "hidden"))
        AddHandler prompt.VisibleChanged, Sub() If prompt.Visible Then seen.Add(prompt.lblPassword.Text)
        PasswordPrompts = 0
        ' The first answer is wrong and the second is right, so the prompt must come twice before
        ' the window is shown again.
        Passwords.Enqueue("wrong")
        Passwords.Enqueue("secret")

        ' One millisecond of idle time is enough to lock at once.
        main.cmpIdleTimer.SystemInterval = 1
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Answering(Sub()
                      ' Pumps messages until both answers are used and the window is visible
                      ' again, or 10 s have passed.
                      While (PasswordPrompts < 2 OrElse Not main.Visible) AndAlso waited.ElapsedMilliseconds < 10000
                          Application.DoEvents()
                          Threading.Thread.Sleep(10)
                      End While
                  End Sub)
        ' After unlocking, the lock timer must be running again. It is stopped here so it cannot
        ' lock again after the test.
        Dim restarted As Boolean = main.Timer1.Enabled
        main.Timer1.Enabled = False
        Passwords.Clear()

        Dim locked As String = "InfoSafe Plus is locked. Enter your password:"
        ' Remove drops only the first match. For example, "locked, hidden, locked, shown" becomes
        ' "hidden, locked, shown", which is the expected order.
        seen.Remove(locked) ' the first prompt may come while the window is being hidden
        Assert.Equal(New String() {"hidden", locked, "shown"}, seen)
        Assert.True(restarted)
        Assert.Equal("secret", Module1.currPW)
    End Sub
End Class

' The Help menu: registration and the About window.
Public Class HelpMenuTests
    <Fact>
    Public Sub RegisterRefusesANameAndCodeThatDoNotMatch()
        FreshDataFolder()
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Answering(Sub() main.mnuRegister.PerformClick(),
                  Sub(f)
                      Dim register As InfoSafePlus.frmRegister = TryCast(f, InfoSafePlus.frmRegister)
                      If register Is Nothing Then Return
                      register.txtID.Text = "Some Body"
                      register.txtCode.Text = "00001" ' no name has this code
                      register.cmdCodeOK.PerformClick()
                  End Sub)

        ' A refused code writes no registration row, leaves the program unregistered, keeps the
        ' Register menu and keeps the evaluation title.
        Assert.Equal(0, CommonMod.count_records("InfoSafeReg"))
        Assert.False(CommonMod.registered)
        Assert.True(main.mnuRegister.Available)
        Assert.EndsWith("(Evaluation Version)", main.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramInformationAndCopiesIt()
        Dim dir As String = FreshDataFolder()
        Dim main As InfoSafePlus.MainForm = StartMainForm()
        Dim info As String = Nothing

        Answering(Sub() main.mnuAbout.PerformClick(),
                  Sub(f)
                      Dim about As InfoSafePlus.frmAbout = TryCast(f, InfoSafePlus.frmAbout)
                      If about Is Nothing Then Return
                      info = about.txtInfo.Text
                      about.btnCopyInfo.PerformClick()
                      about.cmdOK.PerformClick()
                  End Sub)

        ' The About text starts with the application, version, registration state and platform
        ' lines, in that order.
        Assert.StartsWith("Application: InfoSafe Plus" & vbCrLf & "Version: 6.5.1" & vbCrLf & "** UNREGISTERED VERSION **" & vbCrLf & "Platform: Windows PC Only" & vbCrLf, info)
        ' The data path line shows the folder the test opened.
        Assert.Contains("Data Path: " & dir & vbCrLf, info)
        ' Copy Info puts exactly the shown text on the clipboard.
        Assert.Equal(info, Clipboard.GetText())
    End Sub
End Class
