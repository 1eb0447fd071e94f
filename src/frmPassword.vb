Friend Class frmPassword
	Inherits System.Windows.Forms.Form
	Private Sub frmPassword_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
		If Me.Visible And CStr(Me.Tag) = "locked" Then lblPassword.Text = "InfoSafe Plus is locked. Enter your password:"
		' Each prompt starts with the focus in the box, so typed letters never reach the &OK and
		' &Cancel mnemonics.
		If Me.Visible Then Me.ActiveControl = txtPassword
	End Sub
	'OK hands the typed password on; Cancel or closing the window hands on the cancel marker.
	'The box is emptied so that the next prompt starts empty.
	Private Sub frmPassword_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
			currPW = txtPassword.Text
		Else
			currPW = "*cancelpw*"
		End If
		txtPassword.Text = ""
	End Sub
End Class
