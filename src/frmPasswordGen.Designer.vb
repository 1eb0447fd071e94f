Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPasswordGen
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
    Public WithEvents txtPWGen As System.Windows.Forms.TextBox
    Public WithEvents cmdGenPW As System.Windows.Forms.Button
    Public WithEvents chkLower As System.Windows.Forms.CheckBox
    Public WithEvents chkUpper As System.Windows.Forms.CheckBox
    Public WithEvents chkNumbers As System.Windows.Forms.CheckBox
    Public WithEvents chkPunct As System.Windows.Forms.CheckBox
    Public WithEvents cboLength As System.Windows.Forms.ComboBox
    Public WithEvents lblLength As System.Windows.Forms.Label
    Public WithEvents lblChars As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdGenPW = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtPWGen = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.chkLower = New System.Windows.Forms.CheckBox()
        Me.chkUpper = New System.Windows.Forms.CheckBox()
        Me.chkNumbers = New System.Windows.Forms.CheckBox()
        Me.chkPunct = New System.Windows.Forms.CheckBox()
        Me.cboLength = New System.Windows.Forms.ComboBox()
        Me.lblLength = New System.Windows.Forms.Label()
        Me.lblChars = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdGenPW
        '
        Me.cmdGenPW.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGenPW.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGenPW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenPW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGenPW.Location = New System.Drawing.Point(30, 165)
        Me.cmdGenPW.Name = "cmdGenPW"
        Me.cmdGenPW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGenPW.Size = New System.Drawing.Size(67, 25)
        Me.cmdGenPW.TabIndex = 1
        Me.cmdGenPW.Text = "&Generate"
        Me.ToolTip1.SetToolTip(Me.cmdGenPW, "Save Changes")
        Me.cmdGenPW.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(150, 220)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(54, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Canc&el"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel Changes")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(75, 220)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(57, 25)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Save Changes")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtPWGen
        '
        Me.txtPWGen.AcceptsReturn = True
        Me.txtPWGen.BackColor = System.Drawing.SystemColors.Window
        Me.txtPWGen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPWGen.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPWGen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPWGen.Location = New System.Drawing.Point(110, 167)
        Me.txtPWGen.MaxLength = 0
        Me.txtPWGen.Name = "txtPWGen"
        Me.txtPWGen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPWGen.Size = New System.Drawing.Size(146, 20)
        Me.txtPWGen.TabIndex = 2
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkLower)
        Me.Frame1.Controls.Add(Me.chkUpper)
        Me.Frame1.Controls.Add(Me.chkNumbers)
        Me.Frame1.Controls.Add(Me.chkPunct)
        Me.Frame1.Controls.Add(Me.cboLength)
        Me.Frame1.Controls.Add(Me.lblLength)
        Me.Frame1.Controls.Add(Me.lblChars)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 5)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(271, 151)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Options"
        '
        'chkLower
        '
        Me.chkLower.BackColor = System.Drawing.SystemColors.Control
        Me.chkLower.Checked = True
        Me.chkLower.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLower.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLower.Location = New System.Drawing.Point(70, 45)
        Me.chkLower.Name = "chkLower"
        Me.chkLower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLower.Size = New System.Drawing.Size(166, 21)
        Me.chkLower.TabIndex = 1
        Me.chkLower.Text = "Lower case (a to z)"
        Me.chkLower.UseVisualStyleBackColor = False
        '
        'chkUpper
        '
        Me.chkUpper.BackColor = System.Drawing.SystemColors.Control
        Me.chkUpper.Checked = True
        Me.chkUpper.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUpper.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUpper.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUpper.Location = New System.Drawing.Point(70, 70)
        Me.chkUpper.Name = "chkUpper"
        Me.chkUpper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUpper.Size = New System.Drawing.Size(166, 21)
        Me.chkUpper.TabIndex = 2
        Me.chkUpper.Text = "Upper case (A to Z)"
        Me.chkUpper.UseVisualStyleBackColor = False
        '
        'chkNumbers
        '
        Me.chkNumbers.BackColor = System.Drawing.SystemColors.Control
        Me.chkNumbers.Checked = True
        Me.chkNumbers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNumbers.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNumbers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNumbers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNumbers.Location = New System.Drawing.Point(70, 95)
        Me.chkNumbers.Name = "chkNumbers"
        Me.chkNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNumbers.Size = New System.Drawing.Size(166, 21)
        Me.chkNumbers.TabIndex = 3
        Me.chkNumbers.Text = "Numbers (0 to 9)"
        Me.chkNumbers.UseVisualStyleBackColor = False
        '
        'chkPunct
        '
        Me.chkPunct.BackColor = System.Drawing.SystemColors.Control
        Me.chkPunct.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPunct.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPunct.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPunct.Location = New System.Drawing.Point(70, 120)
        Me.chkPunct.Name = "chkPunct"
        Me.chkPunct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPunct.Size = New System.Drawing.Size(166, 21)
        Me.chkPunct.TabIndex = 4
        Me.chkPunct.Text = "Symbols (!$%}&[., etc)"
        Me.chkPunct.UseVisualStyleBackColor = False
        '
        'cboLength
        '
        Me.cboLength.BackColor = System.Drawing.SystemColors.Window
        Me.cboLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLength.Items.AddRange(New Object() {"4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cboLength.Location = New System.Drawing.Point(70, 15)
        Me.cboLength.Name = "cboLength"
        Me.cboLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLength.Size = New System.Drawing.Size(38, 22)
        Me.cboLength.TabIndex = 0
        Me.cboLength.Text = "8"
        '
        'lblLength
        '
        Me.lblLength.BackColor = System.Drawing.SystemColors.Control
        Me.lblLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLength.Location = New System.Drawing.Point(20, 20)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLength.Size = New System.Drawing.Size(46, 16)
        Me.lblLength.TabIndex = 9
        Me.lblLength.Text = "Length:"
        Me.lblLength.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblChars
        '
        Me.lblChars.BackColor = System.Drawing.SystemColors.Control
        Me.lblChars.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChars.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChars.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChars.Location = New System.Drawing.Point(115, 20)
        Me.lblChars.Name = "lblChars"
        Me.lblChars.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChars.Size = New System.Drawing.Size(126, 16)
        Me.lblChars.TabIndex = 8
        Me.lblChars.Text = "characters"
        '
        'frmPasswordGen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(282, 252)
        Me.Controls.Add(Me.txtPWGen)
        Me.Controls.Add(Me.cmdGenPW)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPasswordGen"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Password Generator"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
