Friend Class frmSplash
	Inherits System.Windows.Forms.Form
	'close_splash waits until the splash has been up a moment and sets its Tag
	Private Sub tmrSplash_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrSplash.Tick
		tmrSplash.Enabled = False
		Me.Tag = "done"
	End Sub
End Class
