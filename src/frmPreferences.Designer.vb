<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferences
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.grpPalm = New System.Windows.Forms.GroupBox
		Me.chkBackup = New System.Windows.Forms.CheckBox
		Me.grpHH = New System.Windows.Forms.GroupBox
		Me.chkDelete = New System.Windows.Forms.CheckBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.txtLock = New System.Windows.Forms.TextBox
		Me.txtDestroy = New System.Windows.Forms.TextBox
		Me.txtAttempts = New System.Windows.Forms.TextBox
		Me.txtDelay = New System.Windows.Forms.TextBox
		Me._lblPrefs_6 = New System.Windows.Forms.Label
		Me._lblPrefs_4 = New System.Windows.Forms.Label
		Me._lblPrefs_5 = New System.Windows.Forms.Label
		Me._lblPrefs_3 = New System.Windows.Forms.Label
		Me._lblPrefs_2 = New System.Windows.Forms.Label
		Me._lblPrefs_1 = New System.Windows.Forms.Label
		Me._lblPrefs_0 = New System.Windows.Forms.Label
		Me.grpWM = New System.Windows.Forms.GroupBox
		Me.lblSyncMode = New System.Windows.Forms.Label
		Me.cboSyncMode = New System.Windows.Forms.ComboBox
		Me.grpPalm.SuspendLayout()
		Me.grpHH.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.grpWM.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(12, 207)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(61, 25)
		Me.cmdSave.TabIndex = 0
		Me.cmdSave.Text = "&OK"
		Me.ToolTip1.SetToolTip(Me.cmdSave, "Save Changes")
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(86, 207)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(60, 25)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.Text = "Canc&el"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel Changes")
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'grpPalm
		'
		Me.grpPalm.BackColor = System.Drawing.SystemColors.Control
		Me.grpPalm.Controls.Add(Me.chkBackup)
		Me.grpPalm.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpPalm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpPalm.Location = New System.Drawing.Point(405, 85)
		Me.grpPalm.Name = "grpPalm"
		Me.grpPalm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpPalm.Size = New System.Drawing.Size(213, 67)
		Me.grpPalm.TabIndex = 22
		Me.grpPalm.TabStop = False
		Me.grpPalm.Text = "Palm OS Handheld Options"
		'
		'chkBackup
		'
		Me.chkBackup.BackColor = System.Drawing.SystemColors.Control
		Me.chkBackup.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBackup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBackup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBackup.Location = New System.Drawing.Point(20, 29)
		Me.chkBackup.Name = "chkBackup"
		Me.chkBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBackup.Size = New System.Drawing.Size(186, 21)
		Me.chkBackup.TabIndex = 0
		Me.chkBackup.Text = "Backup databases on hotsync"
		Me.chkBackup.UseVisualStyleBackColor = False
		'
		'grpHH
		'
		Me.grpHH.BackColor = System.Drawing.SystemColors.Control
		Me.grpHH.Controls.Add(Me.chkDelete)
		Me.grpHH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpHH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpHH.Location = New System.Drawing.Point(405, 12)
		Me.grpHH.Name = "grpHH"
		Me.grpHH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpHH.Size = New System.Drawing.Size(213, 67)
		Me.grpHH.TabIndex = 23
		Me.grpHH.TabStop = False
		Me.grpHH.Text = "Global Handheld Options"
		'
		'chkDelete
		'
		Me.chkDelete.BackColor = System.Drawing.SystemColors.Control
		Me.chkDelete.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDelete.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDelete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDelete.Location = New System.Drawing.Point(20, 28)
		Me.chkDelete.Name = "chkDelete"
		Me.chkDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDelete.Size = New System.Drawing.Size(156, 21)
		Me.chkDelete.TabIndex = 0
		Me.chkDelete.Text = "Confirm delete operations"
		Me.chkDelete.UseVisualStyleBackColor = False
		'
		'GroupBox2
		'
		Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox2.Controls.Add(Me.txtLock)
		Me.GroupBox2.Controls.Add(Me.txtDestroy)
		Me.GroupBox2.Controls.Add(Me.txtAttempts)
		Me.GroupBox2.Controls.Add(Me.txtDelay)
		Me.GroupBox2.Controls.Add(Me._lblPrefs_6)
		Me.GroupBox2.Controls.Add(Me._lblPrefs_4)
		Me.GroupBox2.Controls.Add(Me._lblPrefs_5)
		Me.GroupBox2.Controls.Add(Me._lblPrefs_3)
		Me.GroupBox2.Controls.Add(Me._lblPrefs_2)
		Me.GroupBox2.Controls.Add(Me._lblPrefs_1)
		Me.GroupBox2.Controls.Add(Me._lblPrefs_0)
		Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox2.Size = New System.Drawing.Size(384, 140)
		Me.GroupBox2.TabIndex = 24
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Global Options"
		'
		'txtLock
		'
		Me.txtLock.AcceptsReturn = True
		Me.txtLock.BackColor = System.Drawing.SystemColors.Window
		Me.txtLock.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLock.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLock.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLock.Location = New System.Drawing.Point(150, 85)
		Me.txtLock.MaxLength = 0
		Me.txtLock.Name = "txtLock"
		Me.txtLock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLock.Size = New System.Drawing.Size(26, 20)
		Me.txtLock.TabIndex = 3
		Me.txtLock.Text = "10"
		Me.txtLock.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtDestroy
		'
		Me.txtDestroy.AcceptsReturn = True
		Me.txtDestroy.BackColor = System.Drawing.SystemColors.Window
		Me.txtDestroy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDestroy.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDestroy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDestroy.Location = New System.Drawing.Point(121, 55)
		Me.txtDestroy.MaxLength = 0
		Me.txtDestroy.Name = "txtDestroy"
		Me.txtDestroy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDestroy.Size = New System.Drawing.Size(26, 20)
		Me.txtDestroy.TabIndex = 2
		Me.txtDestroy.Text = "20"
		Me.txtDestroy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtAttempts
		'
		Me.txtAttempts.AcceptsReturn = True
		Me.txtAttempts.BackColor = System.Drawing.SystemColors.Window
		Me.txtAttempts.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAttempts.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAttempts.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAttempts.Location = New System.Drawing.Point(212, 26)
		Me.txtAttempts.MaxLength = 0
		Me.txtAttempts.Name = "txtAttempts"
		Me.txtAttempts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAttempts.Size = New System.Drawing.Size(26, 20)
		Me.txtAttempts.TabIndex = 1
		Me.txtAttempts.Text = "3"
		Me.txtAttempts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtDelay
		'
		Me.txtDelay.AcceptsReturn = True
		Me.txtDelay.BackColor = System.Drawing.SystemColors.Window
		Me.txtDelay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDelay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDelay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDelay.Location = New System.Drawing.Point(103, 26)
		Me.txtDelay.MaxLength = 0
		Me.txtDelay.Name = "txtDelay"
		Me.txtDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDelay.Size = New System.Drawing.Size(26, 20)
		Me.txtDelay.TabIndex = 0
		Me.txtDelay.Text = "10"
		Me.txtDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'_lblPrefs_6
		'
		Me._lblPrefs_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblPrefs_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPrefs_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPrefs_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPrefs_6.Location = New System.Drawing.Point(180, 90)
		Me._lblPrefs_6.Name = "_lblPrefs_6"
		Me._lblPrefs_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPrefs_6.Size = New System.Drawing.Size(126, 16)
		Me._lblPrefs_6.TabIndex = 32
		Me._lblPrefs_6.Text = "minutes of inactivity."
		'
		'_lblPrefs_4
		'
		Me._lblPrefs_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblPrefs_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPrefs_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPrefs_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPrefs_4.Location = New System.Drawing.Point(15, 90)
		Me._lblPrefs_4.Name = "_lblPrefs_4"
		Me._lblPrefs_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPrefs_4.Size = New System.Drawing.Size(131, 16)
		Me._lblPrefs_4.TabIndex = 31
		Me._lblPrefs_4.Text = "Require password after"
		Me._lblPrefs_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblPrefs_5
		'
		Me._lblPrefs_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblPrefs_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPrefs_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPrefs_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPrefs_5.Location = New System.Drawing.Point(149, 60)
		Me._lblPrefs_5.Name = "_lblPrefs_5"
		Me._lblPrefs_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPrefs_5.Size = New System.Drawing.Size(183, 16)
		Me._lblPrefs_5.TabIndex = 30
		Me._lblPrefs_5.Text = "failed password attempts."
		'
		'_lblPrefs_3
		'
		Me._lblPrefs_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblPrefs_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPrefs_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPrefs_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPrefs_3.Location = New System.Drawing.Point(5, 60)
		Me._lblPrefs_3.Name = "_lblPrefs_3"
		Me._lblPrefs_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPrefs_3.Size = New System.Drawing.Size(112, 16)
		Me._lblPrefs_3.TabIndex = 29
		Me._lblPrefs_3.Text = "Destroy data after"
		Me._lblPrefs_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblPrefs_2
		'
		Me._lblPrefs_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblPrefs_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPrefs_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPrefs_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPrefs_2.Location = New System.Drawing.Point(242, 31)
		Me._lblPrefs_2.Name = "_lblPrefs_2"
		Me._lblPrefs_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPrefs_2.Size = New System.Drawing.Size(140, 16)
		Me._lblPrefs_2.TabIndex = 28
		Me._lblPrefs_2.Text = "failed password attempts"
		'
		'_lblPrefs_1
		'
		Me._lblPrefs_1.AutoSize = True
		Me._lblPrefs_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblPrefs_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPrefs_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPrefs_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPrefs_1.Location = New System.Drawing.Point(131, 30)
		Me._lblPrefs_1.Name = "_lblPrefs_1"
		Me._lblPrefs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPrefs_1.Size = New System.Drawing.Size(75, 14)
		Me._lblPrefs_1.TabIndex = 27
		Me._lblPrefs_1.Text = "seconds after"
		'
		'_lblPrefs_0
		'
		Me._lblPrefs_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblPrefs_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPrefs_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPrefs_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPrefs_0.Location = New System.Drawing.Point(17, 31)
		Me._lblPrefs_0.Name = "_lblPrefs_0"
		Me._lblPrefs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPrefs_0.Size = New System.Drawing.Size(82, 16)
		Me._lblPrefs_0.TabIndex = 26
		Me._lblPrefs_0.Text = "Force delay of"
		Me._lblPrefs_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'grpWM
		'
		Me.grpWM.BackColor = System.Drawing.SystemColors.Control
		Me.grpWM.Controls.Add(Me.lblSyncMode)
		Me.grpWM.Controls.Add(Me.cboSyncMode)
		Me.grpWM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpWM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpWM.Location = New System.Drawing.Point(405, 158)
		Me.grpWM.Name = "grpWM"
		Me.grpWM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpWM.Size = New System.Drawing.Size(213, 79)
		Me.grpWM.TabIndex = 25
		Me.grpWM.TabStop = False
		Me.grpWM.Text = "Windows Mobile Handheld Options"
		'
		'lblSyncMode
		'
		Me.lblSyncMode.BackColor = System.Drawing.SystemColors.Control
		Me.lblSyncMode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSyncMode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSyncMode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSyncMode.Location = New System.Drawing.Point(17, 26)
		Me.lblSyncMode.Name = "lblSyncMode"
		Me.lblSyncMode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSyncMode.Size = New System.Drawing.Size(189, 16)
		Me.lblSyncMode.TabIndex = 29
		Me.lblSyncMode.Text = "Sync Mode for the next sync:"
		'
		'cboSyncMode
		'
		Me.cboSyncMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSyncMode.FormattingEnabled = True
		Me.cboSyncMode.Items.AddRange(New Object() {"Normal Synchronization", "PC Overwrites Handheld", "Handheld Overwrites PC", "Disabled (Manual Only)"})
		Me.cboSyncMode.Location = New System.Drawing.Point(20, 45)
		Me.cboSyncMode.Name = "cboSyncMode"
		Me.cboSyncMode.Size = New System.Drawing.Size(186, 22)
		Me.cboSyncMode.TabIndex = 0
		'
		'frmPreferences
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(630, 244)
		Me.ControlBox = False
		Me.Controls.Add(Me.grpWM)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.grpHH)
		Me.Controls.Add(Me.grpPalm)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdCancel)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPreferences"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Preferences"
		Me.grpPalm.ResumeLayout(False)
		Me.grpHH.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.grpWM.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents grpPalm As System.Windows.Forms.GroupBox
	Public WithEvents chkBackup As System.Windows.Forms.CheckBox
	Public WithEvents grpHH As System.Windows.Forms.GroupBox
	Public WithEvents chkDelete As System.Windows.Forms.CheckBox
	Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Public WithEvents txtLock As System.Windows.Forms.TextBox
	Public WithEvents txtDestroy As System.Windows.Forms.TextBox
	Public WithEvents txtAttempts As System.Windows.Forms.TextBox
	Public WithEvents txtDelay As System.Windows.Forms.TextBox
	Public WithEvents _lblPrefs_6 As System.Windows.Forms.Label
	Public WithEvents _lblPrefs_4 As System.Windows.Forms.Label
	Public WithEvents _lblPrefs_5 As System.Windows.Forms.Label
	Public WithEvents _lblPrefs_3 As System.Windows.Forms.Label
	Public WithEvents _lblPrefs_2 As System.Windows.Forms.Label
	Public WithEvents _lblPrefs_1 As System.Windows.Forms.Label
	Public WithEvents _lblPrefs_0 As System.Windows.Forms.Label
	Public WithEvents grpWM As System.Windows.Forms.GroupBox
	Public WithEvents lblSyncMode As System.Windows.Forms.Label
	Friend WithEvents cboSyncMode As System.Windows.Forms.ComboBox
#End Region
End Class
