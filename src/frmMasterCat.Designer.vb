<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMasterCat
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
				components.dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdSave As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterCat))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboField12 = New System.Windows.Forms.ComboBox
        Me.cboField11 = New System.Windows.Forms.ComboBox
        Me.lblField12 = New System.Windows.Forms.Label
        Me.lblField11 = New System.Windows.Forms.Label
        Me.cboField10 = New System.Windows.Forms.ComboBox
        Me.cboField9 = New System.Windows.Forms.ComboBox
        Me.cboField8 = New System.Windows.Forms.ComboBox
        Me.cboField7 = New System.Windows.Forms.ComboBox
        Me.cboField6 = New System.Windows.Forms.ComboBox
        Me.cboField5 = New System.Windows.Forms.ComboBox
        Me.cboField4 = New System.Windows.Forms.ComboBox
        Me.cboField3 = New System.Windows.Forms.ComboBox
        Me.cboField2 = New System.Windows.Forms.ComboBox
        Me.cboField1 = New System.Windows.Forms.ComboBox
        Me.lblField10 = New System.Windows.Forms.Label
        Me.lblField9 = New System.Windows.Forms.Label
        Me.lblField8 = New System.Windows.Forms.Label
        Me.lblField7 = New System.Windows.Forms.Label
        Me.lblField6 = New System.Windows.Forms.Label
        Me.lblField5 = New System.Windows.Forms.Label
        Me.lblField4 = New System.Windows.Forms.Label
        Me.lblField3 = New System.Windows.Forms.Label
        Me.lblField2 = New System.Windows.Forms.Label
        Me.lblField1 = New System.Windows.Forms.Label
        Me.lblNew = New System.Windows.Forms.Label
        Me.txtCat = New System.Windows.Forms.TextBox
        Me.gridMaster = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.menuEdit = New System.Windows.Forms.ToolStripButton
        Me.menuDelete = New System.Windows.Forms.ToolStripButton
        Me.btnCopyCat = New System.Windows.Forms.ToolStripButton
        Me.mnuClearList = New System.Windows.Forms.ToolStripButton
        Me.lblKey = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.gridMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(6, 389)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(60, 26)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Finished Editing")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(116, 354)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(56, 24)
        Me.cmdAdd.TabIndex = 13
        Me.cmdAdd.Text = "&Add"
        Me.ToolTip1.SetToolTip(Me.cmdAdd, "Edit Selected Item")
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(178, 354)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(56, 24)
        Me.cmdClear.TabIndex = 14
        Me.cmdClear.Text = "&Clear"
        Me.ToolTip1.SetToolTip(Me.cmdClear, "Edit Selected Item")
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cboField12)
        Me.Panel1.Controls.Add(Me.cboField11)
        Me.Panel1.Controls.Add(Me.lblField12)
        Me.Panel1.Controls.Add(Me.lblField11)
        Me.Panel1.Controls.Add(Me.cboField10)
        Me.Panel1.Controls.Add(Me.cboField9)
        Me.Panel1.Controls.Add(Me.cboField8)
        Me.Panel1.Controls.Add(Me.cboField7)
        Me.Panel1.Controls.Add(Me.cboField6)
        Me.Panel1.Controls.Add(Me.cboField5)
        Me.Panel1.Controls.Add(Me.cboField4)
        Me.Panel1.Controls.Add(Me.cboField3)
        Me.Panel1.Controls.Add(Me.cboField2)
        Me.Panel1.Controls.Add(Me.cboField1)
        Me.Panel1.Controls.Add(Me.lblField10)
        Me.Panel1.Controls.Add(Me.lblField9)
        Me.Panel1.Controls.Add(Me.lblField8)
        Me.Panel1.Controls.Add(Me.lblField7)
        Me.Panel1.Controls.Add(Me.lblField6)
        Me.Panel1.Controls.Add(Me.lblField5)
        Me.Panel1.Controls.Add(Me.lblField4)
        Me.Panel1.Controls.Add(Me.lblField3)
        Me.Panel1.Controls.Add(Me.lblField2)
        Me.Panel1.Controls.Add(Me.lblField1)
        Me.Panel1.Controls.Add(Me.cmdClear)
        Me.Panel1.Controls.Add(Me.lblNew)
        Me.Panel1.Controls.Add(Me.cmdAdd)
        Me.Panel1.Controls.Add(Me.txtCat)
        Me.Panel1.Location = New System.Drawing.Point(312, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(242, 387)
        Me.Panel1.TabIndex = 14
        '
        'cboField12
        '
        Me.cboField12.BackColor = System.Drawing.SystemColors.Window
        Me.cboField12.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField12.Location = New System.Drawing.Point(79, 324)
        Me.cboField12.Name = "cboField12"
        Me.cboField12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField12.Size = New System.Drawing.Size(93, 22)
        Me.cboField12.Sorted = True
        Me.cboField12.TabIndex = 12
        '
        'cboField11
        '
        Me.cboField11.BackColor = System.Drawing.SystemColors.Window
        Me.cboField11.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField11.Location = New System.Drawing.Point(79, 299)
        Me.cboField11.Name = "cboField11"
        Me.cboField11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField11.Size = New System.Drawing.Size(93, 22)
        Me.cboField11.Sorted = True
        Me.cboField11.TabIndex = 11
        '
        'lblField12
        '
        Me.lblField12.BackColor = System.Drawing.SystemColors.Control
        Me.lblField12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField12.Location = New System.Drawing.Point(20, 327)
        Me.lblField12.Name = "lblField12"
        Me.lblField12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField12.Size = New System.Drawing.Size(56, 17)
        Me.lblField12.TabIndex = 47
        Me.lblField12.Text = "Field 12:"
        Me.lblField12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField11
        '
        Me.lblField11.BackColor = System.Drawing.SystemColors.Control
        Me.lblField11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField11.Location = New System.Drawing.Point(17, 302)
        Me.lblField11.Name = "lblField11"
        Me.lblField11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField11.Size = New System.Drawing.Size(59, 17)
        Me.lblField11.TabIndex = 46
        Me.lblField11.Text = "Field 11:"
        Me.lblField11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboField10
        '
        Me.cboField10.BackColor = System.Drawing.SystemColors.Window
        Me.cboField10.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField10.Location = New System.Drawing.Point(79, 274)
        Me.cboField10.Name = "cboField10"
        Me.cboField10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField10.Size = New System.Drawing.Size(93, 22)
        Me.cboField10.Sorted = True
        Me.cboField10.TabIndex = 10
        '
        'cboField9
        '
        Me.cboField9.BackColor = System.Drawing.SystemColors.Window
        Me.cboField9.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField9.Location = New System.Drawing.Point(79, 249)
        Me.cboField9.Name = "cboField9"
        Me.cboField9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField9.Size = New System.Drawing.Size(93, 22)
        Me.cboField9.Sorted = True
        Me.cboField9.TabIndex = 9
        '
        'cboField8
        '
        Me.cboField8.BackColor = System.Drawing.SystemColors.Window
        Me.cboField8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField8.Location = New System.Drawing.Point(79, 224)
        Me.cboField8.Name = "cboField8"
        Me.cboField8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField8.Size = New System.Drawing.Size(93, 22)
        Me.cboField8.Sorted = True
        Me.cboField8.TabIndex = 8
        '
        'cboField7
        '
        Me.cboField7.BackColor = System.Drawing.SystemColors.Window
        Me.cboField7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField7.Location = New System.Drawing.Point(79, 199)
        Me.cboField7.Name = "cboField7"
        Me.cboField7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField7.Size = New System.Drawing.Size(93, 22)
        Me.cboField7.Sorted = True
        Me.cboField7.TabIndex = 7
        '
        'cboField6
        '
        Me.cboField6.BackColor = System.Drawing.SystemColors.Window
        Me.cboField6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField6.Location = New System.Drawing.Point(79, 174)
        Me.cboField6.Name = "cboField6"
        Me.cboField6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField6.Size = New System.Drawing.Size(93, 22)
        Me.cboField6.Sorted = True
        Me.cboField6.TabIndex = 6
        '
        'cboField5
        '
        Me.cboField5.BackColor = System.Drawing.SystemColors.Window
        Me.cboField5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField5.Location = New System.Drawing.Point(79, 149)
        Me.cboField5.Name = "cboField5"
        Me.cboField5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField5.Size = New System.Drawing.Size(93, 22)
        Me.cboField5.Sorted = True
        Me.cboField5.TabIndex = 5
        '
        'cboField4
        '
        Me.cboField4.BackColor = System.Drawing.SystemColors.Window
        Me.cboField4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField4.Location = New System.Drawing.Point(79, 124)
        Me.cboField4.Name = "cboField4"
        Me.cboField4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField4.Size = New System.Drawing.Size(93, 22)
        Me.cboField4.Sorted = True
        Me.cboField4.TabIndex = 4
        '
        'cboField3
        '
        Me.cboField3.BackColor = System.Drawing.SystemColors.Window
        Me.cboField3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField3.Location = New System.Drawing.Point(79, 99)
        Me.cboField3.Name = "cboField3"
        Me.cboField3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField3.Size = New System.Drawing.Size(93, 22)
        Me.cboField3.Sorted = True
        Me.cboField3.TabIndex = 3
        '
        'cboField2
        '
        Me.cboField2.BackColor = System.Drawing.SystemColors.Window
        Me.cboField2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField2.Location = New System.Drawing.Point(79, 74)
        Me.cboField2.Name = "cboField2"
        Me.cboField2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField2.Size = New System.Drawing.Size(93, 22)
        Me.cboField2.Sorted = True
        Me.cboField2.TabIndex = 2
        '
        'cboField1
        '
        Me.cboField1.BackColor = System.Drawing.SystemColors.Window
        Me.cboField1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboField1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboField1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboField1.Location = New System.Drawing.Point(79, 49)
        Me.cboField1.Name = "cboField1"
        Me.cboField1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboField1.Size = New System.Drawing.Size(93, 22)
        Me.cboField1.Sorted = True
        Me.cboField1.TabIndex = 1
        '
        'lblField10
        '
        Me.lblField10.BackColor = System.Drawing.SystemColors.Control
        Me.lblField10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField10.Location = New System.Drawing.Point(20, 277)
        Me.lblField10.Name = "lblField10"
        Me.lblField10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField10.Size = New System.Drawing.Size(56, 17)
        Me.lblField10.TabIndex = 43
        Me.lblField10.Text = "Field 10:"
        Me.lblField10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField9
        '
        Me.lblField9.BackColor = System.Drawing.SystemColors.Control
        Me.lblField9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField9.Location = New System.Drawing.Point(17, 252)
        Me.lblField9.Name = "lblField9"
        Me.lblField9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField9.Size = New System.Drawing.Size(59, 17)
        Me.lblField9.TabIndex = 42
        Me.lblField9.Text = "Field 9:"
        Me.lblField9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField8
        '
        Me.lblField8.BackColor = System.Drawing.SystemColors.Control
        Me.lblField8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField8.Location = New System.Drawing.Point(17, 229)
        Me.lblField8.Name = "lblField8"
        Me.lblField8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField8.Size = New System.Drawing.Size(59, 17)
        Me.lblField8.TabIndex = 41
        Me.lblField8.Text = "Field 8:"
        Me.lblField8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField7
        '
        Me.lblField7.BackColor = System.Drawing.SystemColors.Control
        Me.lblField7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField7.Location = New System.Drawing.Point(17, 204)
        Me.lblField7.Name = "lblField7"
        Me.lblField7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField7.Size = New System.Drawing.Size(59, 17)
        Me.lblField7.TabIndex = 40
        Me.lblField7.Text = "Field 7:"
        Me.lblField7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField6
        '
        Me.lblField6.BackColor = System.Drawing.SystemColors.Control
        Me.lblField6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField6.Location = New System.Drawing.Point(17, 179)
        Me.lblField6.Name = "lblField6"
        Me.lblField6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField6.Size = New System.Drawing.Size(59, 17)
        Me.lblField6.TabIndex = 39
        Me.lblField6.Text = "Field 6:"
        Me.lblField6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField5
        '
        Me.lblField5.BackColor = System.Drawing.SystemColors.Control
        Me.lblField5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField5.Location = New System.Drawing.Point(17, 154)
        Me.lblField5.Name = "lblField5"
        Me.lblField5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField5.Size = New System.Drawing.Size(59, 17)
        Me.lblField5.TabIndex = 38
        Me.lblField5.Text = "Field 5:"
        Me.lblField5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField4
        '
        Me.lblField4.BackColor = System.Drawing.SystemColors.Control
        Me.lblField4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField4.Location = New System.Drawing.Point(17, 129)
        Me.lblField4.Name = "lblField4"
        Me.lblField4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField4.Size = New System.Drawing.Size(59, 17)
        Me.lblField4.TabIndex = 37
        Me.lblField4.Text = "Field 4:"
        Me.lblField4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField3
        '
        Me.lblField3.BackColor = System.Drawing.SystemColors.Control
        Me.lblField3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField3.Location = New System.Drawing.Point(17, 104)
        Me.lblField3.Name = "lblField3"
        Me.lblField3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField3.Size = New System.Drawing.Size(59, 17)
        Me.lblField3.TabIndex = 36
        Me.lblField3.Text = "Field 3:"
        Me.lblField3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField2
        '
        Me.lblField2.BackColor = System.Drawing.SystemColors.Control
        Me.lblField2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField2.Location = New System.Drawing.Point(17, 79)
        Me.lblField2.Name = "lblField2"
        Me.lblField2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField2.Size = New System.Drawing.Size(59, 17)
        Me.lblField2.TabIndex = 35
        Me.lblField2.Text = "Field 2:"
        Me.lblField2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblField1
        '
        Me.lblField1.BackColor = System.Drawing.SystemColors.Control
        Me.lblField1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblField1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblField1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblField1.Location = New System.Drawing.Point(17, 54)
        Me.lblField1.Name = "lblField1"
        Me.lblField1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblField1.Size = New System.Drawing.Size(59, 17)
        Me.lblField1.TabIndex = 34
        Me.lblField1.Text = "Field 1:"
        Me.lblField1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNew
        '
        Me.lblNew.Location = New System.Drawing.Point(3, 6)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(206, 14)
        Me.lblNew.TabIndex = 6
        Me.lblNew.Text = "New Category:"
        '
        'txtCat
        '
        Me.txtCat.AcceptsReturn = True
        Me.txtCat.Location = New System.Drawing.Point(6, 23)
        Me.txtCat.Name = "txtCat"
        Me.txtCat.Size = New System.Drawing.Size(228, 20)
        Me.txtCat.TabIndex = 0
        '
        'gridMaster
        '
        Me.gridMaster.AllowEditing = False
        Me.gridMaster.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.gridMaster.AutoSearchDelay = 2
        Me.gridMaster.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.gridMaster.ColumnInfo = "15,0,0,0,0,85,Columns:0{Style:""TextAlign:LeftCenter;"";StyleFixed:""TextAlign:LeftC" & _
            "enter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.gridMaster.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridMaster.Location = New System.Drawing.Point(6, 28)
        Me.gridMaster.Name = "gridMaster"
        Me.gridMaster.Rows.Count = 1
        Me.gridMaster.Rows.DefaultSize = 17
        Me.gridMaster.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridMaster.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.gridMaster.Size = New System.Drawing.Size(300, 355)
        Me.gridMaster.StyleInfo = resources.GetString("gridMaster.StyleInfo")
        Me.gridMaster.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowMerge = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuEdit, Me.menuDelete, Me.btnCopyCat, Me.mnuClearList})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(561, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "View"
        '
        'menuEdit
        '
        Me.menuEdit.Image = CType(resources.GetObject("menuEdit.Image"), System.Drawing.Image)
        Me.menuEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(47, 22)
        Me.menuEdit.Text = "Edit"
        Me.menuEdit.ToolTipText = "Edit Selected Item"
        '
        'menuDelete
        '
        Me.menuDelete.Image = CType(resources.GetObject("menuDelete.Image"), System.Drawing.Image)
        Me.menuDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(60, 22)
        Me.menuDelete.Text = "Delete"
        Me.menuDelete.ToolTipText = "Delete Selected Item"
        '
        'btnCopyCat
        '
        Me.btnCopyCat.Image = CType(resources.GetObject("btnCopyCat.Image"), System.Drawing.Image)
        Me.btnCopyCat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopyCat.Name = "btnCopyCat"
        Me.btnCopyCat.Size = New System.Drawing.Size(55, 22)
        Me.btnCopyCat.Text = "Copy"
        Me.btnCopyCat.ToolTipText = "Make a Copy of this Item"
        '
        'mnuClearList
        '
        Me.mnuClearList.Image = CType(resources.GetObject("mnuClearList.Image"), System.Drawing.Image)
        Me.mnuClearList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuClearList.Name = "mnuClearList"
        Me.mnuClearList.Size = New System.Drawing.Size(75, 22)
        Me.mnuClearList.Text = "Clear List"
        '
        'lblKey
        '
        Me.lblKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblKey.Location = New System.Drawing.Point(178, 398)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(128, 14)
        Me.lblKey.TabIndex = 30
        Me.lblKey.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblStatus.Location = New System.Drawing.Point(135, 398)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 14)
        Me.lblStatus.TabIndex = 29
        Me.lblStatus.Visible = False
        '
        'frmMasterCat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(561, 421)
        Me.Controls.Add(Me.lblKey)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.gridMaster)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdSave)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmMasterCat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Master Category List"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gridMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents cmdAdd As System.Windows.Forms.Button
	Friend WithEvents txtCat As System.Windows.Forms.TextBox
	Friend WithEvents lblNew As System.Windows.Forms.Label
	Friend WithEvents gridMaster As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents cmdClear As System.Windows.Forms.Button
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents menuEdit As System.Windows.Forms.ToolStripButton
	Friend WithEvents menuDelete As System.Windows.Forms.ToolStripButton
	Friend WithEvents lblKey As System.Windows.Forms.Label
	Friend WithEvents lblStatus As System.Windows.Forms.Label
	Friend WithEvents mnuClearList As System.Windows.Forms.ToolStripButton
	Public WithEvents cboField10 As System.Windows.Forms.ComboBox
	Public WithEvents cboField9 As System.Windows.Forms.ComboBox
	Public WithEvents cboField8 As System.Windows.Forms.ComboBox
	Public WithEvents cboField7 As System.Windows.Forms.ComboBox
	Public WithEvents cboField6 As System.Windows.Forms.ComboBox
	Public WithEvents cboField5 As System.Windows.Forms.ComboBox
	Public WithEvents cboField4 As System.Windows.Forms.ComboBox
	Public WithEvents cboField3 As System.Windows.Forms.ComboBox
	Public WithEvents cboField2 As System.Windows.Forms.ComboBox
	Public WithEvents cboField1 As System.Windows.Forms.ComboBox
	Public WithEvents lblField10 As System.Windows.Forms.Label
	Public WithEvents lblField9 As System.Windows.Forms.Label
	Public WithEvents lblField8 As System.Windows.Forms.Label
	Public WithEvents lblField7 As System.Windows.Forms.Label
	Public WithEvents lblField6 As System.Windows.Forms.Label
	Public WithEvents lblField5 As System.Windows.Forms.Label
	Public WithEvents lblField4 As System.Windows.Forms.Label
	Public WithEvents lblField3 As System.Windows.Forms.Label
	Public WithEvents lblField2 As System.Windows.Forms.Label
	Public WithEvents lblField1 As System.Windows.Forms.Label
    Friend WithEvents btnCopyCat As System.Windows.Forms.ToolStripButton
    Public WithEvents cboField12 As System.Windows.Forms.ComboBox
    Public WithEvents cboField11 As System.Windows.Forms.ComboBox
    Public WithEvents lblField12 As System.Windows.Forms.Label
    Public WithEvents lblField11 As System.Windows.Forms.Label
#End Region 
End Class
