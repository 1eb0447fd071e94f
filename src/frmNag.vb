''' <summary>
''' Load fills lblNag with the evaluation notice, built from fExpDate and purchsite, with CR twice
''' between its three sentences.
''' </summary>
Friend Class frmNag
	Inherits System.Windows.Forms.Form
	Private Sub frmNag_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		lblNag.Text = "This copy of InfoSafe Plus is the evaluation version." & CR & CR & _
			"The evaluation period ends on " & fExpDate & "." & CR & CR & _
			"Please visit " & purchsite & " to purchase the full version."
	End Sub
End Class
