<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSplash
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents lblSplashStatus As System.Windows.Forms.Label
	Public WithEvents tmrSplash As System.Windows.Forms.Timer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.lblTitle = New System.Windows.Forms.Label
		Me.lblSplashStatus = New System.Windows.Forms.Label
		Me.tmrSplash = New System.Windows.Forms.Timer(Me.components)
		Me.SuspendLayout()
		'
		'lblTitle
		'
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 16!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.Location = New System.Drawing.Point(10, 20)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Size = New System.Drawing.Size(330, 30)
		Me.lblTitle.TabIndex = 0
		Me.lblTitle.Text = "InfoSafe Plus"
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblSplashStatus
		'
		Me.lblSplashStatus.Location = New System.Drawing.Point(10, 70)
		Me.lblSplashStatus.Name = "lblSplashStatus"
		Me.lblSplashStatus.Size = New System.Drawing.Size(330, 20)
		Me.lblSplashStatus.TabIndex = 1
		Me.lblSplashStatus.Text = "Starting..."
		Me.lblSplashStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'tmrSplash
		'
		Me.tmrSplash.Enabled = True
		Me.tmrSplash.Interval = 1500
		'
		'frmSplash
		'
		Me.ClientSize = New System.Drawing.Size(350, 110)
		Me.ControlBox = False
		Me.Controls.Add(Me.lblSplashStatus)
		Me.Controls.Add(Me.lblTitle)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Name = "frmSplash"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
