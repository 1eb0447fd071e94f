' Reads length and character-class preferences into the controls on load, snapshots them, clears
' the clipboard and sets pwgen_result to 999. Generate builds a random password from the checked
' classes, shows it and copies it to the clipboard. Save writes each preference and closes the
' form, and Cancel closes it with pwgen_result left at 999.
Option Strict Off
Option Explicit On
Friend Class frmPasswordGen
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' These fields hold the values as loaded, so cmdSave_Click can pass save_pref both the old and
	''' the current value.
	''' </summary>
	Private szOLDlength As String
    Private szOLDlower As String
    Private szOLDupper As String
    Private szOLDnumbers As String
    Private szOLDpunct As String
    Private Shared ReadOnly secureRng As New System.Security.Cryptography.RNGCryptoServiceProvider()

    ''' <summary>
    ''' Takes the top 24 bits of four random bytes and divides by 2^24, giving a value in [0, 1).
    ''' The largest value, 16777215, gives 1 - 2^-24, which a Single holds exactly.
    ''' </summary>
    Private Shared Function SecureRnd() As Single
        Dim bytes(3) As Byte
        secureRng.GetBytes(bytes)
        Return CSng((BitConverter.ToUInt32(bytes, 0) >> 8) / 16777216.0)
    End Function

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        pwgen_result = 999
        Me.Close()
    End Sub

    Private Sub cmdGenPW_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenPW.Click
        Try
            Dim szPASSWORD As String = ""
            Dim iRND As Integer
            Dim iRND2 As Integer

            ' If every box is cleared, no pick could add a character and the loop below would
            ' never finish.
            If chkLower.CheckState = 0 And chkUpper.CheckState = 0 And chkNumbers.CheckState = 0 And chkPunct.CheckState = 0 Then
                MsgBox("No options were selected. Please check the desired option boxes.", MsgBoxStyle.OkOnly, "No Options Selected")
                Exit Sub
            End If
            ' An empty or zero length would give an empty password, which the clipboard refuses.
            If Val(cboLength.Text) < 1 Then
                MsgBox("No length was selected. Please choose the password length.", MsgBoxStyle.OkOnly, "No Length Selected")
                Exit Sub
            End If

            'password generator
            While Len(szPASSWORD) < Val(cboLength.Text)
                ' Each pass picks one of four classes. A pick whose box is unchecked adds nothing
                ' and the loop draws again, so every checked class is equally likely for each
                ' character.
                iRND = Int(4 * SecureRnd())
                If iRND = 0 And chkLower.CheckState = 1 Then
                    ' Int(26 * r) is 0..25, so adding 97 spans "a".."z". The offsets 65 and 48
                    ' give "A".."Z" and "0".."9".
                    iRND2 = Int(26 * SecureRnd()) + 97
                    szPASSWORD = szPASSWORD & Chr(iRND2)
                ElseIf iRND = 1 And chkUpper.CheckState = 1 Then 
                    iRND2 = Int(26 * SecureRnd()) + 65
                    szPASSWORD = szPASSWORD & Chr(iRND2)
                ElseIf iRND = 2 And chkNumbers.CheckState = 1 Then
                    iRND2 = Int(10 * SecureRnd()) + 48
                    szPASSWORD = szPASSWORD & Chr(iRND2)
                ElseIf iRND = 3 And chkPunct.CheckState = 1 Then
                    ' Picks one of four ASCII punctuation blocks with equal chance: 33..47,
                    ' 58..64, 91..95 and 123..126.
                    iRND = Int(4 * SecureRnd())

                    If iRND = 0 Then
                        iRND2 = Int(15 * SecureRnd()) + 33

                    ElseIf iRND = 1 Then 
                        iRND2 = Int(7 * SecureRnd()) + 58

                    ElseIf iRND = 2 Then 
                        iRND2 = Int(5 * SecureRnd()) + 91

                    ElseIf iRND = 3 Then 
                        iRND2 = Int(4 * SecureRnd()) + 123

                    End If

                    szPASSWORD = szPASSWORD & Chr(iRND2)
                End If
            End While
            txtPWGen.Text = szPASSWORD
            My.Computer.Clipboard.SetText(szPASSWORD)
        Catch ex As Exception
            ShowError(ex, "cmdGenPW_Click")
        End Try

    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        Try

            With cboLength
                ' The result becomes 111 only when a password is shown; otherwise it keeps the 999
                ' set on load.
                If txtPWGen.Text <> "" Then pwgen_result = 111
                save_pref("InfoSafePrefs", "pwgen_length", szOLDlength, .Text)
            End With

            With chkLower
                save_pref("InfoSafePrefs", "pwgen_lower", szOLDlower, CStr(.CheckState))
            End With

            With chkUpper
                save_pref("InfoSafePrefs", "pwgen_upper", szOLDupper, CStr(.CheckState))
            End With

            With chkNumbers
                save_pref("InfoSafePrefs", "pwgen_num", szOLDnumbers, CStr(.CheckState))
            End With

            With chkPunct
                save_pref("InfoSafePrefs", "pwgen_punct", szOLDpunct, CStr(.CheckState))
            End With

        Catch ex As Exception
            ShowError(ex, "cmdSave_Click")
        Finally
            ' The form closes even if saving a preference throws.
            Me.Close()
        End Try


    End Sub

    Private Sub frmPasswordGen_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try

            pwgen_result = 999
            My.Computer.Clipboard.Clear()
            cboLength.Text = get_pref("InfoSafePrefs", "pwgen_length")
            chkLower.CheckState = Val(get_pref("InfoSafePrefs", "pwgen_lower"))
            chkUpper.CheckState = Val(get_pref("InfoSafePrefs", "pwgen_upper"))
            chkNumbers.CheckState = Val(get_pref("InfoSafePrefs", "pwgen_num"))
            chkPunct.CheckState = Val(get_pref("InfoSafePrefs", "pwgen_punct"))

            ' The snapshot is taken after the preferences are applied, so it records the loaded
            ' values.
            szOLDlength = cboLength.Text
            szOLDlower = chkLower.CheckState
            szOLDupper = chkUpper.CheckState
            szOLDnumbers = chkNumbers.CheckState
            szOLDpunct = chkPunct.CheckState

        Catch ex As Exception
            ShowError(ex, "frmPasswordGen_Load")
        End Try
    End Sub
End Class
