' The record jobs of the main window, through its own handlers.
Public Class MainFormTests
    <Fact>
    Public Sub PasswordIsAskedAgainAfterAWrongOneAndTheFirstRecordReadsAsSaved()
        SaveBankRecord(FreshDataFolder())
        StartMainForm()
        Dim setPassword As New InfoSafePlus.frmSetPassword()
        setPassword.Show()
        setPassword.txtNewPW0.Text = "secret"
        setPassword.txtNewPW1.Text = "secret"
        Answering(Sub() setPassword.cmdPasswordOK.PerformClick())

        PasswordPrompts = 0
        Passwords.Enqueue("wrong")
        Passwords.Enqueue("secret")
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Assert.Equal(2, PasswordPrompts)
        Assert.Equal("Account Number", main.cboField1.Text)
        Assert.Equal("12345", main.txtValue1.Text)
    End Sub

    <Fact>
    Public Sub RecordEditedAfterAStartAndAfterItsOwnSaveIsChangedInPlace()
        SaveBankRecord(FreshDataFolder())
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        main.txtValue0.Text = "My Big Bank"
        main.cboCat.Text = "Unfiled"
        main.txtValue1.Text = "999"
        Answering(Sub() main.cmdNewSave.PerformClick())
        main.txtValue1.Text = "1000"
        Answering(Sub() main.cmdNewSave.PerformClick())

        Assert.Equal(New String() {"My Big Bank"}, RecordValues("Value0"))
        Assert.Equal(New String() {"Unfiled"}, RecordValues("Category"))
        Assert.Equal(New String() {"1000"}, RecordValues("Value1").Select(Function(v) Module1.decode(v)))
    End Sub

    <Fact>
    Public Sub DuplicateMenuCopiesTheRecordAndSaveAllSavesIt()
        SaveBankRecord(FreshDataFolder())
        Dim main As InfoSafePlus.MainForm = StartMainForm()

        Answering(Sub() main.mnuDupe.PerformClick())
        Answering(Sub() main.mnuSaveAll.PerformClick())

        Assert.Equal(New String() {"My Bank", "My Bank - Copy"}, RecordValues("Value0"))
    End Sub
End Class
