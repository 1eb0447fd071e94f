''' <summary>
''' Checks an entered ID and registration code through check_reg_code, which shares the module-level
''' codeKey, registered and expired values with this form. On a match it saves the code and hides
''' the register and purchase menus on MainForm. It also removes the evaluation suffix from
''' MainForm's title. On a miss it retries with codeKey lowered by 5 and then by 10, to tell a code
''' for an older version apart from a wrong one. Load picks the ID label from InstallType before any
''' click.
''' </summary>
Friend Class frmRegister
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set in Load and reused in the mismatch message, so the user sees the same field name there.
    ''' </summary>
    Dim lineName As String
    Private Sub cmdCodeOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCodeOK.Click
        Try
            Dim ID As String
            Dim code As String

            ID = txtID.Text
            code = txtCode.Text

            ' Success is read only from the shared registered flag that this call is expected to
            ' set.
            Call check_reg_code(ID, code)

            If registered = True Then
                Call save_reg_code(ID, code, "InfoSafeReg")
                MainForm.mnuRegister.Visible = False
                MainForm.mnuPurchase.Visible = False
                MainForm.Text = Replace(MainForm.Text, " (Evaluation Version)", " ")
                result = MsgBox("Thank you for registering!", MsgBoxStyle.OkOnly, "Registration Complete")
                Exit Sub
            Else        'check for an older cost
                ' Both retries subtract from the saved original, not from the previous try: a key
                ' of 100 tests 95, then 90.
                codeKey_orig = codeKey
                codeKey = codeKey_orig - 5
                Call check_reg_code(ID, code)
                If registered = True Then
                    result = MsgBox("This code is for an older version." & CR & CR & "Please upgrade at quareno.example.", MsgBoxStyle.OkOnly, "Registration Code Error")
                Else
                    codeKey = codeKey_orig - 10
                    Call check_reg_code(ID, code)
                    If registered = True Then
                        result = MsgBox("This code is for an older version." & CR & CR & "Please upgrade at quareno.example.", MsgBoxStyle.OkOnly, "Registration Code Error")
                    Else
                        result = MsgBox("The " & lineName & " and Registration Code did not match." & CR & CR & _
                                        "Please try entering the information again." & CR & CR & _
                                        "If you continue to have problems, please visit www.quareno.example for support.", MsgBoxStyle.OkOnly, "Registration Code Error")
                    End If
                End If
            End If
            If expired = 1 Then
                End
            End If
            ' Restores the key and clears the flag, so a retry that matched an older code doesn't
            ' leave registration set or the key lowered.
            codeKey = codeKey_orig
            registered = False
        Catch ex As Exception
            Call ShowError(ex, "cmdCodeOK_Click")
            If expired = 1 Then End
        Finally
            ' Runs on every path that reaches it, including the Exit Sub after a successful
            ' registration.
            Me.Close()
        End Try
    End Sub
	Private Sub frmRegister_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "Register " & My.Application.Info.Title

        ' Any other install type falls back to the generic "Name" label.
        Select Case InstallType
            Case "WM"
                lineName = "Device Owner Name"
            Case "Palm"
                lineName = "Palm Hotsync ID"
            Case "BB"
                lineName = "Device PIN"
            Case Else
                lineName = "Name"
        End Select

        lblName.Text = lineName & ":"
        lblText.Text = "After purchasing, you were provided with a registration code (5 digits), which matches the " & _
            lineName & " under which the order was placed. Please enter the " & lineName & _
            " and Registration Code below to enable the full version:"
	End Sub
End Class
