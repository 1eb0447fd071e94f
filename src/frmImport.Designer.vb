<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
	Public WithEvents lstFieldsSelected As System.Windows.Forms.ListBox
	Public WithEvents lstFieldsAvailable As System.Windows.Forms.ListBox
	Public WithEvents lblAvailable As System.Windows.Forms.Label
	Public WithEvents lblSelected As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdImport As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstFieldsAvailable = New System.Windows.Forms.ListBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.optFormatOldVersion = New System.Windows.Forms.RadioButton
        Me.optFormatCSV = New System.Windows.Forms.RadioButton
        Me.cmdAll = New System.Windows.Forms.Button
        Me.cmdNone = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.lblOrder = New System.Windows.Forms.Label
        Me.lstFieldsSelected = New System.Windows.Forms.ListBox
        Me.lblAvailable = New System.Windows.Forms.Label
        Me.lblSelected = New System.Windows.Forms.Label
        Me.cmdImport = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optDLtab = New System.Windows.Forms.RadioButton
        Me.optDLcomma = New System.Windows.Forms.RadioButton
        Me.lblDL = New System.Windows.Forms.Label
        Me.chkFieldnames = New System.Windows.Forms.CheckBox
        Me.chkHeader = New System.Windows.Forms.CheckBox
        Me.cmdFileName = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.Label
        Me.lblFilename = New System.Windows.Forms.Label
        Me.txtSample = New System.Windows.Forms.Label
        Me.lblSample = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.Frame2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFieldsAvailable
        '
        Me.lstFieldsAvailable.BackColor = System.Drawing.SystemColors.Window
        Me.lstFieldsAvailable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFieldsAvailable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFieldsAvailable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFieldsAvailable.ItemHeight = 14
        Me.lstFieldsAvailable.Location = New System.Drawing.Point(13, 87)
        Me.lstFieldsAvailable.Name = "lstFieldsAvailable"
        Me.lstFieldsAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFieldsAvailable.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFieldsAvailable.Size = New System.Drawing.Size(131, 130)
        Me.lstFieldsAvailable.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.lstFieldsAvailable, "Hold CTRL to select more than one field")
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optFormatOldVersion)
        Me.Frame2.Controls.Add(Me.optFormatCSV)
        Me.Frame2.Controls.Add(Me.cmdAll)
        Me.Frame2.Controls.Add(Me.cmdNone)
        Me.Frame2.Controls.Add(Me.cmdRemove)
        Me.Frame2.Controls.Add(Me.cmdAdd)
        Me.Frame2.Controls.Add(Me.cmdUp)
        Me.Frame2.Controls.Add(Me.cmdDown)
        Me.Frame2.Controls.Add(Me.lblOrder)
        Me.Frame2.Controls.Add(Me.lstFieldsSelected)
        Me.Frame2.Controls.Add(Me.lstFieldsAvailable)
        Me.Frame2.Controls.Add(Me.lblAvailable)
        Me.Frame2.Controls.Add(Me.lblSelected)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(407, 228)
        Me.Frame2.TabIndex = 19
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Import File Format"
        '
        'optFormatOldVersion
        '
        Me.optFormatOldVersion.BackColor = System.Drawing.SystemColors.Control
        Me.optFormatOldVersion.Checked = True
        Me.optFormatOldVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFormatOldVersion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFormatOldVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormatOldVersion.Location = New System.Drawing.Point(13, 19)
        Me.optFormatOldVersion.Name = "optFormatOldVersion"
        Me.optFormatOldVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFormatOldVersion.Size = New System.Drawing.Size(380, 22)
        Me.optFormatOldVersion.TabIndex = 0
        Me.optFormatOldVersion.TabStop = True
        Me.optFormatOldVersion.Text = "InfoSafe Older Version Data (4.x and older)"
        Me.optFormatOldVersion.UseVisualStyleBackColor = False
        '
        'optFormatCSV
        '
        Me.optFormatCSV.BackColor = System.Drawing.SystemColors.Control
        Me.optFormatCSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFormatCSV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFormatCSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormatCSV.Location = New System.Drawing.Point(13, 41)
        Me.optFormatCSV.Name = "optFormatCSV"
        Me.optFormatCSV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFormatCSV.Size = New System.Drawing.Size(380, 22)
        Me.optFormatCSV.TabIndex = 1
        Me.optFormatCSV.Text = "CSV file (specify import field order below)"
        Me.optFormatCSV.UseVisualStyleBackColor = False
        '
        'cmdAll
        '
        Me.cmdAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAll.Enabled = False
        Me.cmdAll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAll.Location = New System.Drawing.Point(150, 162)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAll.Size = New System.Drawing.Size(70, 24)
        Me.cmdAll.TabIndex = 5
        Me.cmdAll.Text = "&All >>"
        Me.cmdAll.UseVisualStyleBackColor = False
        '
        'cmdNone
        '
        Me.cmdNone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNone.Enabled = False
        Me.cmdNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNone.Location = New System.Drawing.Point(150, 192)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNone.Size = New System.Drawing.Size(70, 24)
        Me.cmdNone.TabIndex = 6
        Me.cmdNone.Text = "<< &None"
        Me.cmdNone.UseVisualStyleBackColor = False
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.Location = New System.Drawing.Point(150, 117)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(70, 24)
        Me.cmdRemove.TabIndex = 4
        Me.cmdRemove.Text = "<< &Remove"
        Me.cmdRemove.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.Enabled = False
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(150, 87)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(70, 24)
        Me.cmdAdd.TabIndex = 3
        Me.cmdAdd.Text = "A&dd >>"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cmdUp
        '
        Me.cmdUp.AutoSize = True
        Me.cmdUp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.Enabled = False
        Me.cmdUp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(367, 101)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUp.Size = New System.Drawing.Size(22, 22)
        Me.cmdUp.TabIndex = 8
        Me.cmdUp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdUp.UseVisualStyleBackColor = False
        '
        'cmdDown
        '
        Me.cmdDown.AutoSize = True
        Me.cmdDown.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDown.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDown.Enabled = False
        Me.cmdDown.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(367, 150)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDown.Size = New System.Drawing.Size(22, 22)
        Me.cmdDown.TabIndex = 9
        Me.cmdDown.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDown.UseVisualStyleBackColor = False
        '
        'lblOrder
        '
        Me.lblOrder.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOrder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrder.Location = New System.Drawing.Point(363, 126)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOrder.Size = New System.Drawing.Size(35, 13)
        Me.lblOrder.TabIndex = 26
        Me.lblOrder.Text = "Move"
        Me.lblOrder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lstFieldsSelected
        '
        Me.lstFieldsSelected.BackColor = System.Drawing.SystemColors.Window
        Me.lstFieldsSelected.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFieldsSelected.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFieldsSelected.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFieldsSelected.ItemHeight = 14
        Me.lstFieldsSelected.Location = New System.Drawing.Point(230, 87)
        Me.lstFieldsSelected.Name = "lstFieldsSelected"
        Me.lstFieldsSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFieldsSelected.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFieldsSelected.Size = New System.Drawing.Size(131, 130)
        Me.lstFieldsSelected.TabIndex = 7
        '
        'lblAvailable
        '
        Me.lblAvailable.BackColor = System.Drawing.SystemColors.Control
        Me.lblAvailable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAvailable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAvailable.Location = New System.Drawing.Point(13, 72)
        Me.lblAvailable.Name = "lblAvailable"
        Me.lblAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAvailable.Size = New System.Drawing.Size(131, 13)
        Me.lblAvailable.TabIndex = 22
        Me.lblAvailable.Text = "Available Fields:"
        '
        'lblSelected
        '
        Me.lblSelected.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelected.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelected.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelected.Location = New System.Drawing.Point(227, 71)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelected.Size = New System.Drawing.Size(162, 13)
        Me.lblSelected.TabIndex = 21
        Me.lblSelected.Text = "Field Order In File to Import:"
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImport.Location = New System.Drawing.Point(425, 12)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImport.Size = New System.Drawing.Size(73, 25)
        Me.cmdImport.TabIndex = 1
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(425, 48)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "InfoSafe v4 files (*.cdb)|InfoSafeMain.cdb|CSV files (*.csv)|*.csv|All files (*.*)" & _
            "|*.*"
        Me.OpenFileDialog1.FilterIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optDLtab)
        Me.GroupBox1.Controls.Add(Me.optDLcomma)
        Me.GroupBox1.Controls.Add(Me.lblDL)
        Me.GroupBox1.Controls.Add(Me.chkFieldnames)
        Me.GroupBox1.Controls.Add(Me.chkHeader)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 246)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(407, 95)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Import Options"
        '
        'optDLtab
        '
        Me.optDLtab.BackColor = System.Drawing.SystemColors.Control
        Me.optDLtab.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDLtab.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDLtab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDLtab.Location = New System.Drawing.Point(163, 27)
        Me.optDLtab.Name = "optDLtab"
        Me.optDLtab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDLtab.Size = New System.Drawing.Size(85, 15)
        Me.optDLtab.TabIndex = 1
        Me.optDLtab.TabStop = True
        Me.optDLtab.Text = "Tab"
        Me.optDLtab.UseVisualStyleBackColor = False
        '
        'optDLcomma
        '
        Me.optDLcomma.BackColor = System.Drawing.SystemColors.Control
        Me.optDLcomma.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDLcomma.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDLcomma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDLcomma.Location = New System.Drawing.Point(93, 26)
        Me.optDLcomma.Name = "optDLcomma"
        Me.optDLcomma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDLcomma.Size = New System.Drawing.Size(64, 15)
        Me.optDLcomma.TabIndex = 0
        Me.optDLcomma.Text = "Comma"
        Me.optDLcomma.UseVisualStyleBackColor = False
        '
        'lblDL
        '
        Me.lblDL.BackColor = System.Drawing.SystemColors.Control
        Me.lblDL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDL.Location = New System.Drawing.Point(10, 26)
        Me.lblDL.Name = "lblDL"
        Me.lblDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDL.Size = New System.Drawing.Size(93, 16)
        Me.lblDL.TabIndex = 31
        Me.lblDL.Text = "Field Delimiter:"
        Me.lblDL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFieldnames
        '
        Me.chkFieldnames.BackColor = System.Drawing.SystemColors.Control
        Me.chkFieldnames.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFieldnames.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFieldnames.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFieldnames.Location = New System.Drawing.Point(13, 65)
        Me.chkFieldnames.Name = "chkFieldnames"
        Me.chkFieldnames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFieldnames.Size = New System.Drawing.Size(385, 16)
        Me.chkFieldnames.TabIndex = 3
        Me.chkFieldnames.Text = "Use first row values as field names for each record"
        Me.chkFieldnames.UseVisualStyleBackColor = False
        '
        'chkHeader
        '
        Me.chkHeader.BackColor = System.Drawing.SystemColors.Control
        Me.chkHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHeader.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHeader.Location = New System.Drawing.Point(13, 45)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHeader.Size = New System.Drawing.Size(385, 16)
        Me.chkHeader.TabIndex = 2
        Me.chkHeader.Text = "First row is header information, do not import"
        Me.chkHeader.UseVisualStyleBackColor = False
        '
        'cmdFileName
        '
        Me.cmdFileName.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFileName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFileName.Location = New System.Drawing.Point(12, 347)
        Me.cmdFileName.Name = "cmdFileName"
        Me.cmdFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFileName.Size = New System.Drawing.Size(81, 23)
        Me.cmdFileName.TabIndex = 0
        Me.cmdFileName.Text = "Select File..."
        Me.cmdFileName.UseVisualStyleBackColor = False
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.SystemColors.Control
        Me.txtFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtFileName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFileName.Location = New System.Drawing.Point(2, 378)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileName.Size = New System.Drawing.Size(59, 13)
        Me.txtFileName.TabIndex = 29
        Me.txtFileName.Text = "Filename:"
        Me.txtFileName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFilename
        '
        Me.lblFilename.BackColor = System.Drawing.SystemColors.Control
        Me.lblFilename.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFilename.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilename.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilename.Location = New System.Drawing.Point(62, 378)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFilename.Size = New System.Drawing.Size(429, 28)
        Me.lblFilename.TabIndex = 28
        Me.lblFilename.Text = "No file selected"
        '
        'txtSample
        '
        Me.txtSample.BackColor = System.Drawing.SystemColors.Control
        Me.txtSample.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSample.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSample.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSample.Location = New System.Drawing.Point(12, 413)
        Me.txtSample.Name = "txtSample"
        Me.txtSample.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSample.Size = New System.Drawing.Size(81, 17)
        Me.txtSample.TabIndex = 27
        Me.txtSample.Text = "Sample Line:"
        '
        'lblSample
        '
        Me.lblSample.BackColor = System.Drawing.SystemColors.Control
        Me.lblSample.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSample.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSample.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSample.Location = New System.Drawing.Point(18, 433)
        Me.lblSample.Name = "lblSample"
        Me.lblSample.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSample.Size = New System.Drawing.Size(473, 41)
        Me.lblSample.TabIndex = 26
        Me.lblSample.Text = "No file selected"
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCount.Location = New System.Drawing.Point(284, 351)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(207, 17)
        Me.lblCount.TabIndex = 30
        Me.lblCount.Text = "Importing Records: "
        Me.lblCount.Visible = False
        '
        'frmImport
        '
        Me.AcceptButton = Me.cmdImport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(503, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.cmdFileName)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.txtSample)
        Me.Controls.Add(Me.lblSample)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(25, 157)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Data"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdUp As System.Windows.Forms.Button
    Public WithEvents cmdDown As System.Windows.Forms.Button
    Public WithEvents lblOrder As System.Windows.Forms.Label
    Public WithEvents cmdAll As System.Windows.Forms.Button
    Public WithEvents cmdNone As System.Windows.Forms.Button
    Public WithEvents cmdRemove As System.Windows.Forms.Button
    Public WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents optFormatOldVersion As System.Windows.Forms.RadioButton
    Public WithEvents optFormatCSV As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents chkFieldnames As System.Windows.Forms.CheckBox
    Public WithEvents chkHeader As System.Windows.Forms.CheckBox
    Public WithEvents cmdFileName As System.Windows.Forms.Button
    Public WithEvents txtFileName As System.Windows.Forms.Label
    Public WithEvents lblFilename As System.Windows.Forms.Label
    Public WithEvents txtSample As System.Windows.Forms.Label
    Public WithEvents lblSample As System.Windows.Forms.Label
    Public WithEvents lblCount As System.Windows.Forms.Label
    Public WithEvents optDLtab As System.Windows.Forms.RadioButton
    Public WithEvents optDLcomma As System.Windows.Forms.RadioButton
    Public WithEvents lblDL As System.Windows.Forms.Label
#End Region
End Class
