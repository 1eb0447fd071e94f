<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPrintOptions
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
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents chkNewPage As System.Windows.Forms.CheckBox
    Public WithEvents optPrintDetails As System.Windows.Forms.RadioButton
    Public WithEvents optPrintList As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents optPrintSelected As System.Windows.Forms.RadioButton
    Public WithEvents optPrintAll As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command1 = New System.Windows.Forms.Button
		Me.cmdPrint = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.chkNewPage = New System.Windows.Forms.CheckBox
		Me.optPrintDetails = New System.Windows.Forms.RadioButton
		Me.optPrintList = New System.Windows.Forms.RadioButton
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.optPrintSelected = New System.Windows.Forms.RadioButton
		Me.optPrintAll = New System.Windows.Forms.RadioButton
		Me.txtFontSize = New System.Windows.Forms.TextBox
		Me.lblFontSize = New System.Windows.Forms.Label
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Command1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(146, 262)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(71, 26)
		Me.Command1.TabIndex = 3
		Me.Command1.Text = "Cancel"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'cmdPrint
		'
		Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrint.Location = New System.Drawing.Point(55, 262)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrint.Size = New System.Drawing.Size(71, 26)
		Me.cmdPrint.TabIndex = 2
		Me.cmdPrint.Text = "Preview"
		Me.cmdPrint.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txtFontSize)
		Me.Frame2.Controls.Add(Me.lblFontSize)
		Me.Frame2.Controls.Add(Me.chkNewPage)
		Me.Frame2.Controls.Add(Me.optPrintDetails)
		Me.Frame2.Controls.Add(Me.optPrintList)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(10, 100)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(251, 156)
		Me.Frame2.TabIndex = 1
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Report Format"
		'
		'chkNewPage
		'
		Me.chkNewPage.BackColor = System.Drawing.SystemColors.Control
		Me.chkNewPage.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNewPage.Enabled = False
		Me.chkNewPage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNewPage.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNewPage.Location = New System.Drawing.Point(45, 48)
		Me.chkNewPage.Name = "chkNewPage"
		Me.chkNewPage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNewPage.Size = New System.Drawing.Size(184, 21)
		Me.chkNewPage.TabIndex = 1
		Me.chkNewPage.Text = "Start each record on a new page"
		Me.chkNewPage.UseVisualStyleBackColor = False
		'
		'optPrintDetails
		'
		Me.optPrintDetails.BackColor = System.Drawing.SystemColors.Control
		Me.optPrintDetails.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrintDetails.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrintDetails.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrintDetails.Location = New System.Drawing.Point(20, 25)
		Me.optPrintDetails.Name = "optPrintDetails"
		Me.optPrintDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrintDetails.Size = New System.Drawing.Size(211, 21)
		Me.optPrintDetails.TabIndex = 0
		Me.optPrintDetails.TabStop = True
		Me.optPrintDetails.Text = "Print Record Details"
		Me.optPrintDetails.UseVisualStyleBackColor = False
		'
		'optPrintList
		'
		Me.optPrintList.BackColor = System.Drawing.SystemColors.Control
		Me.optPrintList.Checked = True
		Me.optPrintList.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrintList.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrintList.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrintList.Location = New System.Drawing.Point(21, 75)
		Me.optPrintList.Name = "optPrintList"
		Me.optPrintList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrintList.Size = New System.Drawing.Size(211, 21)
		Me.optPrintList.TabIndex = 2
		Me.optPrintList.TabStop = True
		Me.optPrintList.Text = "Print List (Column) Report"
		Me.optPrintList.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.optPrintSelected)
		Me.Frame1.Controls.Add(Me.optPrintAll)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(10, 5)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(251, 86)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Records to Print"
		'
		'optPrintSelected
		'
		Me.optPrintSelected.BackColor = System.Drawing.SystemColors.Control
		Me.optPrintSelected.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrintSelected.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrintSelected.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrintSelected.Location = New System.Drawing.Point(20, 50)
		Me.optPrintSelected.Name = "optPrintSelected"
		Me.optPrintSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrintSelected.Size = New System.Drawing.Size(211, 21)
		Me.optPrintSelected.TabIndex = 1
		Me.optPrintSelected.TabStop = True
		Me.optPrintSelected.Text = "Print XX Selected Record(s)"
		Me.optPrintSelected.UseVisualStyleBackColor = False
		'
		'optPrintAll
		'
		Me.optPrintAll.BackColor = System.Drawing.SystemColors.Control
		Me.optPrintAll.Checked = True
		Me.optPrintAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrintAll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrintAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrintAll.Location = New System.Drawing.Point(20, 25)
		Me.optPrintAll.Name = "optPrintAll"
		Me.optPrintAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrintAll.Size = New System.Drawing.Size(211, 21)
		Me.optPrintAll.TabIndex = 0
		Me.optPrintAll.TabStop = True
		Me.optPrintAll.Text = "Print ALL Records"
		Me.optPrintAll.UseVisualStyleBackColor = False
		'
		'txtFontSize
		'
		Me.txtFontSize.AcceptsReturn = True
		Me.txtFontSize.BackColor = System.Drawing.SystemColors.Window
		Me.txtFontSize.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFontSize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFontSize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFontSize.Location = New System.Drawing.Point(140, 119)
		Me.txtFontSize.MaxLength = 10
		Me.txtFontSize.Name = "txtFontSize"
		Me.txtFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFontSize.Size = New System.Drawing.Size(24, 20)
		Me.txtFontSize.TabIndex = 35
		Me.txtFontSize.Text = "10"
		Me.txtFontSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lblFontSize
		'
		Me.lblFontSize.BackColor = System.Drawing.SystemColors.Control
		Me.lblFontSize.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFontSize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFontSize.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFontSize.Location = New System.Drawing.Point(18, 122)
		Me.lblFontSize.Name = "lblFontSize"
		Me.lblFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFontSize.Size = New System.Drawing.Size(143, 16)
		Me.lblFontSize.TabIndex = 36
		Me.lblFontSize.Text = "Printed report font size:"
		'
		'frmPrintOptions
		'
		Me.AcceptButton = Me.cmdPrint
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6, 14)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.Command1
		Me.ClientSize = New System.Drawing.Size(272, 295)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.cmdPrint)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPrintOptions"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Print Options"
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents txtFontSize As System.Windows.Forms.TextBox
	Public WithEvents lblFontSize As System.Windows.Forms.Label
#End Region
End Class
