' The evaluation's end as check_exp_date reads it back from the settings file at a start.
Public Class TrialTests
    <Fact>
    Public Sub EvaluationEndsOnItsStoredDateYearIncluded()
        FreshDataFolder()
        StartMainForm()
        Dim results As New List(Of String)
        ' A month ahead a year ago: in December, January of this year.
        For Each ending As Date In {Today.AddDays(14).AddYears(-1), Today.AddDays(14), Today.AddDays(-1), Today.AddMonths(1).AddYears(-1), Today.AddMonths(1)}
            CommonMod.WriteINI("Main", "Parameter1", CommonMod.date_encode(ending.ToString("MM'/'dd'/'yyyy")), CommonMod.INIfile)
            Dim asked As String = "open"
            Answering(AddressOf CommonMod.check_exp_date,
                      Sub(f)
                          If Not TypeOf f Is InfoSafePlus.frmRegister Then Return
                          asked = "register"
                          f.Close()
                      End Sub)
            results.Add(asked & " " & CommonMod.expired)
        Next

        Assert.Equal({"register 1", "open 0", "register 1", "register 1", "open 0"}, results)
        Assert.Equal("1", Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\InfoSafe").GetValue("option_e"))
    End Sub
End Class
