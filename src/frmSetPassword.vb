Option Strict Off
Option Explicit On

Friend Class frmSetPassword
	Inherits System.Windows.Forms.Form
	
	
    Private Sub cmdPasswordOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPasswordOK.Click
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try

            'Saves the new Password

            Dim key As Integer, KeyType As Short, key11, key12, key13, key14, key15 As String
            Dim key0, key1, key2, key3, key4, key5, key20, key21, key22, key23, key24, key25, key26, key27, key28, key29, key30, key31, key32, key33, key34 As String

            key0 = ""
            key1 = ""
            key2 = ""
            key3 = ""
            key4 = ""
            key5 = ""
            key11 = ""
            key12 = ""
            key13 = ""
            key14 = ""
            key15 = ""

            key20 = ""
            key21 = ""
            key22 = ""
            key23 = ""
            key24 = ""
            key25 = ""
            key26 = ""
            key27 = ""
            key28 = ""
            key29 = ""
            key30 = ""
            key31 = ""
            key32 = ""
            key33 = ""
            key34 = ""

            If txtNewPW1.Text <> txtNewPW0.Text Then
                result = MsgBox("New Password and Confirm New do not match. Please try again.", MsgBoxStyle.OkOnly, "Password Mismatch")
                txtNewPW1.Text = ""
                txtNewPW0.Text = ""
                txtNewPW0.Focus()
                Exit Sub
            End If
            If txtCurrPW.Text <> currPW Then
                result = MsgBox("The current password is incorrect. Please try again.", MsgBoxStyle.OkOnly, "Password Mismatch")
                txtCurrPW.Text = ""
                txtCurrPW.Focus()
                Exit Sub
            End If

            currPW = txtNewPW1.Text
            build_array_overlay(currPW)
            'Change the master PW field in InfoSafePrefs table
            save_pref("InfoSafePrefs", pw_fKey, "", encode("f8Xei94jWpb95nDzlJ(+Gwqx3UqsmGC38ZpfELl"))

            cmd.CommandText = "SELECT * FROM InfoSafeMain WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"
            rs = cmd.ExecuteReader
            If rs.HasRows Then
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Do While rs.Read
                    key = rs.GetInt32(0)
                    KeyType = rs.GetInt16(1)

                    key11 = rs.GetString(2)
                    key12 = rs.GetString(3)
                    key13 = rs.GetString(4)

                    build_array_overlay(txtCurrPW.Text)
                    key24 = decode(rs.GetString(5))
                    key25 = decode(rs.GetString(6))
                    key26 = decode(rs.GetString(7))
                    key27 = decode(rs.GetString(8))
                    key28 = decode(rs.GetString(9))


                    key0 = decode(rs.GetString(10))

                    key1 = decode(rs.GetString(11))
                    key2 = decode(rs.GetString(12))
                    key3 = decode(rs.GetString(13))
                    key4 = decode(rs.GetString(14))
                    key5 = decode(rs.GetString(15))

                    'userdefined fields
                    key20 = decode(rs.GetString(16))
                    key21 = decode(rs.GetString(17))
                    key22 = decode(rs.GetString(18))
                    key23 = decode(rs.GetString(19))
                    key30 = decode(rs.GetString(20))

                    'userdefined fields - date fields
                    key29 = decode(rs.GetString(21))
                    key31 = decode(rs.GetString(22))

                    key14 = decode(rs.GetString(23))
                    ' The last four columns may be null, as ShowFields allows; a null one reads as
                    ' empty instead of stopping the loop with the password already switched.
                    key15 = decode(rs.GetValue(24).ToString)
                    key32 = decode(rs.GetValue(25).ToString)
                    key33 = decode(rs.GetValue(26).ToString)
                    key34 = decode(rs.GetValue(27).ToString)

                    If KeyType = 0 Then KeyType = 4

                    build_array_overlay(currPW)

                    'build SQL statement

                    save_record("update", key, KeyType, _
                        key11, key12, key13, key24, _
                        key25, key26, key27, key28, _
                        key0, key1, key2, key3, key4, _
                        key5, key20, key21, key22, _
                        key23, key30, key29, key31, _
                        key14, key15, key32, key33, key34)

                Loop
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
            rs.Close()

            If txtNewPW1.Text = "" Then
                result = MsgBox("The password has been CLEARED.", MsgBoxStyle.OkOnly, "Password Cleared")
            Else
                result = MsgBox("The new password has been saved.", MsgBoxStyle.OkOnly, "Password Saved")
            End If

        Catch exc As Exception
            ShowError(exc, "cmdPasswordOK_Click")
            ' The reader on the shared connection is not left open after a failure.
            If rs IsNot Nothing Then rs.Close()
        End Try
        ' Closed here, not in a Finally: a refusal above leaves by Exit Sub and keeps the dialog
        ' open for the user to try again.
        Me.Close()

    End Sub
End Class
