Option Strict Off
Option Explicit On

Friend Class frmSetPassword
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Runs only when both new-password boxes agree and the current-password box matches currPW. It
    ''' then switches currPW to the new password and rewrites every record whose REC_STATUS is not 2
    ''' through save_record, reading each row under the old password and saving it under the new
    ''' one.
    ''' </summary>
    Private Sub cmdPasswordOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPasswordOK.Click
        ' Starts as Nothing so the Catch block can tell whether a reader was ever opened before
        ' closing it.
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try

            'Saves the new Password

            Dim recId As Integer, recStatus As Short, recKey, title, category, value9, label10 As String
            Dim label3, value3, label4, value4, label5, value5, label6, value6, label7, value7, label0, label1, value1, label2, value2, value8, label8, label9, value10, label11, value11 As String

            ' Every string starts as empty, so each one is assigned before any use, even when the
            ' table returns no rows.
            label3 = ""
            value3 = ""
            label4 = ""
            value4 = ""
            label5 = ""
            value5 = ""
            recKey = ""
            title = ""
            category = ""
            value9 = ""
            label10 = ""

            label6 = ""
            value6 = ""
            label7 = ""
            value7 = ""
            label0 = ""
            label1 = ""
            value1 = ""
            label2 = ""
            value2 = ""
            value8 = ""
            label8 = ""
            label9 = ""
            value10 = ""
            label11 = ""
            value11 = ""

            ' On a mismatch both boxes are cleared and Exit Sub leaves before Me.Close, so the
            ' dialog stays open.
            If txtNewPW1.Text <> txtNewPW0.Text Then
                result = MsgBox("New Password and Confirm New do not match. Please try again.", MsgBoxStyle.OkOnly, "Password Mismatch")
                txtNewPW1.Text = ""
                txtNewPW0.Text = ""
                txtNewPW0.Focus()
                Exit Sub
            End If
            ' This check must come before currPW is overwritten below, because currPW still holds
            ' the old password here.
            If txtCurrPW.Text <> currPW Then
                result = MsgBox("The current password is incorrect. Please try again.", MsgBoxStyle.OkOnly, "Password Mismatch")
                txtCurrPW.Text = ""
                txtCurrPW.Focus()
                Exit Sub
            End If

            ' From here currPW holds the new password, while txtCurrPW.Text still holds the old
            ' one; the loop relies on having both.
            currPW = txtNewPW1.Text
            ' The overlay is rebuilt from the new password before save_pref and before any record
            ' is saved.
            build_array_overlay(currPW)
            'Change the master PW field in InfoSafePrefs table
            save_pref("InfoSafePrefs", pw_fKey, "", encode("f8Xei94jWpb95nDzlJ(+Gwqx3UqsmGC38ZpfELl"))

            ' Rows with REC_STATUS 2 are skipped, and the rest are visited in Key order.
            cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"
            rs = cmd.ExecuteReader
            ' With no rows, nothing is rewritten, but the saved or cleared message still appears
            ' and the form closes.
            If rs.HasRows Then
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Do While rs.Read
                    recId = rs.GetInt32(0)
                    recStatus = rs.GetInt16(1)

                    recKey = rs.GetString(2)
                    title = rs.GetString(3)
                    category = rs.GetString(4)

                    ' The previous row's save left the new-password overlay in place, so the old
                    ' one is restored before decoding. Each row therefore switches the overlay
                    ' twice.
                    build_array_overlay(txtCurrPW.Text)
                    label0 = decode(rs.GetString(5))
                    label1 = decode(rs.GetString(6))
                    value1 = decode(rs.GetString(7))
                    label2 = decode(rs.GetString(8))
                    value2 = decode(rs.GetString(9))


                    label3 = decode(rs.GetString(10))

                    value3 = decode(rs.GetString(11))
                    label4 = decode(rs.GetString(12))
                    value4 = decode(rs.GetString(13))
                    label5 = decode(rs.GetString(14))
                    value5 = decode(rs.GetString(15))

                    'userdefined fields
                    label6 = decode(rs.GetString(16))
                    value6 = decode(rs.GetString(17))
                    label7 = decode(rs.GetString(18))
                    value7 = decode(rs.GetString(19))
                    label8 = decode(rs.GetString(20))

                    value8 = decode(rs.GetString(21))
                    label9 = decode(rs.GetString(22))

                    value9 = decode(rs.GetString(23))
                    ' The last four columns may be null, as ShowFields allows; a null one reads as
                    ' empty instead of stopping the loop with the password already switched.
                    label10 = decode(rs.GetValue(24).ToString)
                    value10 = decode(rs.GetValue(25).ToString)
                    label11 = decode(rs.GetValue(26).ToString)
                    value11 = decode(rs.GetValue(27).ToString)

                    ' A record with status 0 is saved with status 4; every other status is passed
                    ' through unchanged.
                    If recStatus = 0 Then recStatus = 4

                    ' The switch back to the new password must happen after all decodes and before
                    ' save_record.
                    build_array_overlay(currPW)

                    'build SQL statement

                    save_record("update", recId, recStatus, _
                        recKey, title, category, label0, _
                        label1, value1, label2, value2, _
                        label3, value3, label4, value4, label5, _
                        value5, label6, value6, label7, _
                        value7, label8, value8, label9, _
                        value9, label10, value10, label11, value11)

                Loop
            End If
            ' The wait cursor is set only when rows exist, but the reset runs in either case.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            rs.Close()

            ' Both boxes matched, so an empty new password means the password was removed rather
            ' than changed.
            If txtNewPW1.Text = "" Then
                result = MsgBox("The password has been CLEARED.", MsgBoxStyle.OkOnly, "Password Cleared")
            Else
                result = MsgBox("The new password has been saved.", MsgBoxStyle.OkOnly, "Password Saved")
            End If

        Catch exc As Exception
            ' After the error is shown, execution continues past End Try, so the form still
            ' closes, possibly with only some rows rewritten.
            ShowError(exc, "cmdPasswordOK_Click")
            ' The reader on the shared connection is not left open after a failure.
            If rs IsNot Nothing Then rs.Close()
        End Try
        ' Closed here, not in a Finally: a refusal above leaves by Exit Sub and keeps the dialog
        ' open for the user to try again.
        Me.Close()

    End Sub
End Class
