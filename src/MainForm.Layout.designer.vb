Partial Class MainForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdLink0 = New System.Windows.Forms.Button
		Me.cmdLink1 = New System.Windows.Forms.Button
		Me.cmdLink2 = New System.Windows.Forms.Button
		Me.cmdLink8 = New System.Windows.Forms.Button
		Me.cmdLink7 = New System.Windows.Forms.Button
		Me.cmdLink6 = New System.Windows.Forms.Button
		Me.cmdLink5 = New System.Windows.Forms.Button
		Me.cmdLink4 = New System.Windows.Forms.Button
		Me.cmdLink3 = New System.Windows.Forms.Button
		Me.cmdLink9 = New System.Windows.Forms.Button
		Me.cmdLink10 = New System.Windows.Forms.Button
		Me.cmdLink11 = New System.Windows.Forms.Button
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.cboField9 = New System.Windows.Forms.ComboBox
		Me.txtValue9 = New System.Windows.Forms.TextBox
		Me.cboField8 = New System.Windows.Forms.ComboBox
		Me.txtValue8 = New System.Windows.Forms.TextBox
		Me.cboField7 = New System.Windows.Forms.ComboBox
		Me.txtValue7 = New System.Windows.Forms.TextBox
		Me.cboField6 = New System.Windows.Forms.ComboBox
		Me.txtValue6 = New System.Windows.Forms.TextBox
		Me.cboField5 = New System.Windows.Forms.ComboBox
		Me.txtValue5 = New System.Windows.Forms.TextBox
		Me.cboField4 = New System.Windows.Forms.ComboBox
		Me.txtValue4 = New System.Windows.Forms.TextBox
		Me.cboField3 = New System.Windows.Forms.ComboBox
		Me.txtValue3 = New System.Windows.Forms.TextBox
		Me.cboField2 = New System.Windows.Forms.ComboBox
		Me.txtValue2 = New System.Windows.Forms.TextBox
		Me.cboField1 = New System.Windows.Forms.ComboBox
		Me.txtValue1 = New System.Windows.Forms.TextBox
		Me.cboField0 = New System.Windows.Forms.ComboBox
		Me.txtValue0 = New System.Windows.Forms.TextBox
		Me.cboFilter = New System.Windows.Forms.ComboBox
		Me.cboCat = New System.Windows.Forms.ComboBox
		Me.txtStatus = New System.Windows.Forms.TextBox
		Me.txtID = New System.Windows.Forms.TextBox
		Me.txtKey = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblSearchResults = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSaveAll = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSep5 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSep4 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuBackup = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRestore = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSep10 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSep3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuSyncWM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHandheld = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuListAll = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSep2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuCat = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuField = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSep9 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuGenPW = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSep1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAddNew = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDupe = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSepEdit3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuPreferences = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPassword = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPurchase = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRegister = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuManual = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSH1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuWebsite = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuDnldUpdate = New System.Windows.Forms.ToolStripMenuItem
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
		Me.cmdListAll = New System.Windows.Forms.ToolStripButton
		Me.cmdSearch = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.cmdNew = New System.Windows.Forms.ToolStripButton
		Me.cmdDelete = New System.Windows.Forms.ToolStripButton
		Me.cmDupe = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.cmdNewSave = New System.Windows.Forms.ToolStripButton
		Me.cmdNewCancel = New System.Windows.Forms.ToolStripButton
		Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
		Me.gridMain = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.cmpIdleTimer = New ZylIdleTimer.IdleTimer(Me.components)
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.txtValue10 = New System.Windows.Forms.TextBox
		Me.txtValue11 = New System.Windows.Forms.TextBox
		Me.cboField10 = New System.Windows.Forms.ComboBox
		Me.cboField11 = New System.Windows.Forms.ComboBox
		Me.MainMenu1.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.StatusBar1.SuspendLayout()
		CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdLink0
		'
		Me.cmdLink0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink0.Image = CType(resources.GetObject("cmdLink0.Image"), System.Drawing.Image)
		Me.cmdLink0.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink0.Location = New System.Drawing.Point(718, 83)
		Me.cmdLink0.Name = "cmdLink0"
		Me.cmdLink0.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink0.TabIndex = 5
		Me.cmdLink0.Text = "txt"
		Me.cmdLink0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink0, "Open Link")
		Me.cmdLink0.UseVisualStyleBackColor = True
		Me.cmdLink0.Visible = False
		'
		'cmdLink1
		'
		Me.cmdLink1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink1.Image = CType(resources.GetObject("cmdLink1.Image"), System.Drawing.Image)
		Me.cmdLink1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink1.Location = New System.Drawing.Point(718, 108)
		Me.cmdLink1.Name = "cmdLink1"
		Me.cmdLink1.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink1.TabIndex = 8
		Me.cmdLink1.Text = "txt"
		Me.cmdLink1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink1, "Open Link")
		Me.cmdLink1.UseVisualStyleBackColor = True
		Me.cmdLink1.Visible = False
		'
		'cmdLink2
		'
		Me.cmdLink2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink2.Image = CType(resources.GetObject("cmdLink2.Image"), System.Drawing.Image)
		Me.cmdLink2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink2.Location = New System.Drawing.Point(718, 133)
		Me.cmdLink2.Name = "cmdLink2"
		Me.cmdLink2.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink2.TabIndex = 11
		Me.cmdLink2.Text = "txt"
		Me.cmdLink2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink2, "Open Link")
		Me.cmdLink2.UseVisualStyleBackColor = True
		Me.cmdLink2.Visible = False
		'
		'cmdLink8
		'
		Me.cmdLink8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink8.Image = CType(resources.GetObject("cmdLink8.Image"), System.Drawing.Image)
		Me.cmdLink8.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink8.Location = New System.Drawing.Point(718, 283)
		Me.cmdLink8.Name = "cmdLink8"
		Me.cmdLink8.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink8.TabIndex = 29
		Me.cmdLink8.Text = "txt"
		Me.cmdLink8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink8, "Open Link")
		Me.cmdLink8.UseVisualStyleBackColor = True
		Me.cmdLink8.Visible = False
		'
		'cmdLink7
		'
		Me.cmdLink7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink7.Image = CType(resources.GetObject("cmdLink7.Image"), System.Drawing.Image)
		Me.cmdLink7.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink7.Location = New System.Drawing.Point(718, 258)
		Me.cmdLink7.Name = "cmdLink7"
		Me.cmdLink7.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink7.TabIndex = 26
		Me.cmdLink7.Text = "txt"
		Me.cmdLink7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink7, "Open Link")
		Me.cmdLink7.UseVisualStyleBackColor = True
		Me.cmdLink7.Visible = False
		'
		'cmdLink6
		'
		Me.cmdLink6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink6.Image = CType(resources.GetObject("cmdLink6.Image"), System.Drawing.Image)
		Me.cmdLink6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink6.Location = New System.Drawing.Point(718, 233)
		Me.cmdLink6.Name = "cmdLink6"
		Me.cmdLink6.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink6.TabIndex = 23
		Me.cmdLink6.Text = "txt"
		Me.cmdLink6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink6, "Open Link")
		Me.cmdLink6.UseVisualStyleBackColor = True
		Me.cmdLink6.Visible = False
		'
		'cmdLink5
		'
		Me.cmdLink5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink5.Image = CType(resources.GetObject("cmdLink5.Image"), System.Drawing.Image)
		Me.cmdLink5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink5.Location = New System.Drawing.Point(718, 208)
		Me.cmdLink5.Name = "cmdLink5"
		Me.cmdLink5.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink5.TabIndex = 20
		Me.cmdLink5.Text = "txt"
		Me.cmdLink5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink5, "Open Link")
		Me.cmdLink5.UseVisualStyleBackColor = True
		Me.cmdLink5.Visible = False
		'
		'cmdLink4
		'
		Me.cmdLink4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink4.Image = CType(resources.GetObject("cmdLink4.Image"), System.Drawing.Image)
		Me.cmdLink4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink4.Location = New System.Drawing.Point(718, 183)
		Me.cmdLink4.Name = "cmdLink4"
		Me.cmdLink4.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink4.TabIndex = 17
		Me.cmdLink4.Text = "txt"
		Me.cmdLink4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink4, "Open Link")
		Me.cmdLink4.UseVisualStyleBackColor = True
		Me.cmdLink4.Visible = False
		'
		'cmdLink3
		'
		Me.cmdLink3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink3.Image = CType(resources.GetObject("cmdLink3.Image"), System.Drawing.Image)
		Me.cmdLink3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink3.Location = New System.Drawing.Point(718, 158)
		Me.cmdLink3.Name = "cmdLink3"
		Me.cmdLink3.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink3.TabIndex = 14
		Me.cmdLink3.Text = "txt"
		Me.cmdLink3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink3, "Open Link")
		Me.cmdLink3.UseVisualStyleBackColor = True
		Me.cmdLink3.Visible = False
		'
		'cmdLink9
		'
		Me.cmdLink9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink9.Image = CType(resources.GetObject("cmdLink9.Image"), System.Drawing.Image)
		Me.cmdLink9.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink9.Location = New System.Drawing.Point(718, 310)
		Me.cmdLink9.Name = "cmdLink9"
		Me.cmdLink9.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink9.TabIndex = 32
		Me.cmdLink9.Text = "txt"
		Me.cmdLink9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink9, "Open Link")
		Me.cmdLink9.UseVisualStyleBackColor = True
		Me.cmdLink9.Visible = False
		'
		'cmdLink10
		'
		Me.cmdLink10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink10.Image = CType(resources.GetObject("cmdLink10.Image"), System.Drawing.Image)
		Me.cmdLink10.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink10.Location = New System.Drawing.Point(718, 382)
		Me.cmdLink10.Name = "cmdLink10"
		Me.cmdLink10.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink10.TabIndex = 35
		Me.cmdLink10.Text = "txt"
		Me.cmdLink10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink10, "Open Link")
		Me.cmdLink10.UseVisualStyleBackColor = True
		Me.cmdLink10.Visible = False
		'
		'cmdLink11
		'
		Me.cmdLink11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLink11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.cmdLink11.Image = CType(resources.GetObject("cmdLink11.Image"), System.Drawing.Image)
		Me.cmdLink11.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.cmdLink11.Location = New System.Drawing.Point(718, 454)
		Me.cmdLink11.Name = "cmdLink11"
		Me.cmdLink11.Size = New System.Drawing.Size(58, 24)
		Me.cmdLink11.TabIndex = 38
		Me.cmdLink11.Text = "txt"
		Me.cmdLink11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.cmdLink11, "Open Link")
		Me.cmdLink11.UseVisualStyleBackColor = True
		Me.cmdLink11.Visible = False
		'
		'Timer1
		'
		Me.Timer1.Interval = 1000
		'
		'cboField9
		'
		Me.cboField9.BackColor = System.Drawing.SystemColors.Window
		Me.cboField9.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField9.Location = New System.Drawing.Point(287, 310)
		Me.cboField9.Name = "cboField9"
		Me.cboField9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField9.Size = New System.Drawing.Size(113, 22)
		Me.cboField9.Sorted = True
		Me.cboField9.TabIndex = 30
		'
		'txtValue9
		'
		Me.txtValue9.AcceptsReturn = True
		Me.txtValue9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue9.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue9.Location = New System.Drawing.Point(406, 310)
		Me.txtValue9.MaxLength = 4000
		Me.txtValue9.Multiline = True
		Me.txtValue9.Name = "txtValue9"
		Me.txtValue9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtValue9.Size = New System.Drawing.Size(306, 66)
		Me.txtValue9.TabIndex = 31
		'
		'cboField8
		'
		Me.cboField8.BackColor = System.Drawing.SystemColors.Window
		Me.cboField8.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField8.Location = New System.Drawing.Point(287, 285)
		Me.cboField8.Name = "cboField8"
		Me.cboField8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField8.Size = New System.Drawing.Size(113, 22)
		Me.cboField8.Sorted = True
		Me.cboField8.TabIndex = 27
		'
		'txtValue8
		'
		Me.txtValue8.AcceptsReturn = True
		Me.txtValue8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue8.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue8.Location = New System.Drawing.Point(406, 285)
		Me.txtValue8.MaxLength = 1000
		Me.txtValue8.Name = "txtValue8"
		Me.txtValue8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue8.Size = New System.Drawing.Size(306, 20)
		Me.txtValue8.TabIndex = 28
		'
		'cboField7
		'
		Me.cboField7.BackColor = System.Drawing.SystemColors.Window
		Me.cboField7.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField7.Location = New System.Drawing.Point(287, 260)
		Me.cboField7.Name = "cboField7"
		Me.cboField7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField7.Size = New System.Drawing.Size(113, 22)
		Me.cboField7.Sorted = True
		Me.cboField7.TabIndex = 24
		'
		'txtValue7
		'
		Me.txtValue7.AcceptsReturn = True
		Me.txtValue7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue7.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue7.Location = New System.Drawing.Point(406, 260)
		Me.txtValue7.MaxLength = 1000
		Me.txtValue7.Name = "txtValue7"
		Me.txtValue7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue7.Size = New System.Drawing.Size(306, 20)
		Me.txtValue7.TabIndex = 25
		'
		'cboField6
		'
		Me.cboField6.BackColor = System.Drawing.SystemColors.Window
		Me.cboField6.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField6.Location = New System.Drawing.Point(287, 235)
		Me.cboField6.Name = "cboField6"
		Me.cboField6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField6.Size = New System.Drawing.Size(113, 22)
		Me.cboField6.Sorted = True
		Me.cboField6.TabIndex = 21
		'
		'txtValue6
		'
		Me.txtValue6.AcceptsReturn = True
		Me.txtValue6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue6.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue6.Location = New System.Drawing.Point(406, 235)
		Me.txtValue6.MaxLength = 1000
		Me.txtValue6.Name = "txtValue6"
		Me.txtValue6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue6.Size = New System.Drawing.Size(306, 20)
		Me.txtValue6.TabIndex = 22
		'
		'cboField5
		'
		Me.cboField5.BackColor = System.Drawing.SystemColors.Window
		Me.cboField5.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField5.Location = New System.Drawing.Point(287, 210)
		Me.cboField5.Name = "cboField5"
		Me.cboField5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField5.Size = New System.Drawing.Size(113, 22)
		Me.cboField5.Sorted = True
		Me.cboField5.TabIndex = 18
		'
		'txtValue5
		'
		Me.txtValue5.AcceptsReturn = True
		Me.txtValue5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue5.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue5.Location = New System.Drawing.Point(406, 210)
		Me.txtValue5.MaxLength = 1000
		Me.txtValue5.Name = "txtValue5"
		Me.txtValue5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue5.Size = New System.Drawing.Size(306, 20)
		Me.txtValue5.TabIndex = 19
		'
		'cboField4
		'
		Me.cboField4.BackColor = System.Drawing.SystemColors.Window
		Me.cboField4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField4.Location = New System.Drawing.Point(287, 185)
		Me.cboField4.Name = "cboField4"
		Me.cboField4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField4.Size = New System.Drawing.Size(113, 22)
		Me.cboField4.Sorted = True
		Me.cboField4.TabIndex = 15
		'
		'txtValue4
		'
		Me.txtValue4.AcceptsReturn = True
		Me.txtValue4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue4.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue4.Location = New System.Drawing.Point(406, 185)
		Me.txtValue4.MaxLength = 1000
		Me.txtValue4.Name = "txtValue4"
		Me.txtValue4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue4.Size = New System.Drawing.Size(306, 20)
		Me.txtValue4.TabIndex = 16
		'
		'cboField3
		'
		Me.cboField3.BackColor = System.Drawing.SystemColors.Window
		Me.cboField3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField3.Location = New System.Drawing.Point(287, 160)
		Me.cboField3.Name = "cboField3"
		Me.cboField3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField3.Size = New System.Drawing.Size(113, 22)
		Me.cboField3.Sorted = True
		Me.cboField3.TabIndex = 12
		'
		'txtValue3
		'
		Me.txtValue3.AcceptsReturn = True
		Me.txtValue3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue3.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue3.Location = New System.Drawing.Point(406, 160)
		Me.txtValue3.MaxLength = 1000
		Me.txtValue3.Name = "txtValue3"
		Me.txtValue3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue3.Size = New System.Drawing.Size(306, 20)
		Me.txtValue3.TabIndex = 13
		'
		'cboField2
		'
		Me.cboField2.BackColor = System.Drawing.SystemColors.Window
		Me.cboField2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField2.Location = New System.Drawing.Point(287, 135)
		Me.cboField2.Name = "cboField2"
		Me.cboField2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField2.Size = New System.Drawing.Size(113, 22)
		Me.cboField2.Sorted = True
		Me.cboField2.TabIndex = 9
		'
		'txtValue2
		'
		Me.txtValue2.AcceptsReturn = True
		Me.txtValue2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue2.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue2.Location = New System.Drawing.Point(406, 135)
		Me.txtValue2.MaxLength = 1000
		Me.txtValue2.Name = "txtValue2"
		Me.txtValue2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue2.Size = New System.Drawing.Size(306, 20)
		Me.txtValue2.TabIndex = 10
		'
		'cboField1
		'
		Me.cboField1.BackColor = System.Drawing.SystemColors.Window
		Me.cboField1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField1.Location = New System.Drawing.Point(287, 110)
		Me.cboField1.Name = "cboField1"
		Me.cboField1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField1.Size = New System.Drawing.Size(113, 22)
		Me.cboField1.Sorted = True
		Me.cboField1.TabIndex = 6
		'
		'txtValue1
		'
		Me.txtValue1.AcceptsReturn = True
		Me.txtValue1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue1.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue1.Location = New System.Drawing.Point(406, 110)
		Me.txtValue1.MaxLength = 1000
		Me.txtValue1.Name = "txtValue1"
		Me.txtValue1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue1.Size = New System.Drawing.Size(306, 20)
		Me.txtValue1.TabIndex = 7
		'
		'cboField0
		'
		Me.cboField0.BackColor = System.Drawing.SystemColors.Window
		Me.cboField0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField0.Location = New System.Drawing.Point(287, 85)
		Me.cboField0.Name = "cboField0"
		Me.cboField0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField0.Size = New System.Drawing.Size(113, 22)
		Me.cboField0.Sorted = True
		Me.cboField0.TabIndex = 3
		'
		'txtValue0
		'
		Me.txtValue0.AcceptsReturn = True
		Me.txtValue0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue0.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue0.Location = New System.Drawing.Point(406, 85)
		Me.txtValue0.MaxLength = 1000
		Me.txtValue0.Name = "txtValue0"
		Me.txtValue0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue0.Size = New System.Drawing.Size(306, 20)
		Me.txtValue0.TabIndex = 4
		'
		'cboFilter
		'
		Me.cboFilter.BackColor = System.Drawing.SystemColors.Window
		Me.cboFilter.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboFilter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboFilter.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFilter.Items.AddRange(New Object() {"All Categories"})
		Me.cboFilter.Location = New System.Drawing.Point(49, 55)
		Me.cboFilter.Name = "cboFilter"
		Me.cboFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFilter.Size = New System.Drawing.Size(179, 22)
		Me.cboFilter.TabIndex = 0
		'
		'cboCat
		'
		Me.cboCat.BackColor = System.Drawing.SystemColors.Window
		Me.cboCat.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboCat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboCat.Location = New System.Drawing.Point(406, 58)
		Me.cboCat.Name = "cboCat"
		Me.cboCat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboCat.Size = New System.Drawing.Size(157, 22)
		Me.cboCat.Sorted = True
		Me.cboCat.TabIndex = 2
		'
		'txtStatus
		'
		Me.txtStatus.AcceptsReturn = True
		Me.txtStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtStatus.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStatus.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStatus.Location = New System.Drawing.Point(711, 60)
		Me.txtStatus.MaxLength = 8
		Me.txtStatus.Name = "txtStatus"
		Me.txtStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStatus.Size = New System.Drawing.Size(71, 20)
		Me.txtStatus.TabIndex = 31
		Me.txtStatus.Tag = "hidden"
		Me.txtStatus.Text = "0x0008"
		Me.txtStatus.Visible = False
		'
		'txtID
		'
		Me.txtID.AcceptsReturn = True
		Me.txtID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtID.Location = New System.Drawing.Point(626, 60)
		Me.txtID.MaxLength = 12
		Me.txtID.Name = "txtID"
		Me.txtID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtID.Size = New System.Drawing.Size(86, 20)
		Me.txtID.TabIndex = 32
		Me.txtID.Tag = "hidden"
		Me.txtID.Text = "0x00000000"
		Me.txtID.Visible = False
		'
		'txtKey
		'
		Me.txtKey.AcceptsReturn = True
		Me.txtKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtKey.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtKey.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtKey.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtKey.Location = New System.Drawing.Point(569, 60)
		Me.txtKey.MaxLength = 100
		Me.txtKey.Name = "txtKey"
		Me.txtKey.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtKey.Size = New System.Drawing.Size(57, 20)
		Me.txtKey.TabIndex = 33
		Me.txtKey.Tag = "hidden"
		Me.txtKey.Text = "txtKey"
		Me.txtKey.Visible = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(229, 27)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(147, 15)
		Me.Label1.TabIndex = 40
		Me.Label1.Text = "Record Details:"
		'
		'lblSearchResults
		'
		Me.lblSearchResults.BackColor = System.Drawing.SystemColors.Control
		Me.lblSearchResults.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSearchResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSearchResults.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSearchResults.Location = New System.Drawing.Point(9, 58)
		Me.lblSearchResults.Name = "lblSearchResults"
		Me.lblSearchResults.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSearchResults.Size = New System.Drawing.Size(44, 15)
		Me.lblSearchResults.TabIndex = 37
		Me.lblSearchResults.Text = "Filter:"
		Me.lblSearchResults.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(287, 61)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(113, 17)
		Me.Label3.TabIndex = 34
		Me.Label3.Text = "Category:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(784, 24)
		Me.MainMenu1.TabIndex = 40
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveAll, Me.mnuSep5, Me.mnuPrint, Me.mnuSep4, Me.mnuBackup, Me.mnuRestore, Me.mnuSep10, Me.mnuImport, Me.mnuExport, Me.mnuSep3, Me.mnuSyncWM, Me.mnuHandheld, Me.ToolStripSeparator3, Me.mnuExit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(37, 20)
		Me.mnuFile.Text = "&File"
		'
		'mnuSaveAll
		'
		Me.mnuSaveAll.Name = "mnuSaveAll"
		Me.mnuSaveAll.Size = New System.Drawing.Size(265, 22)
		Me.mnuSaveAll.Text = "&Save All"
		'
		'mnuSep5
		'
		Me.mnuSep5.Name = "mnuSep5"
		Me.mnuSep5.Size = New System.Drawing.Size(262, 6)
		'
		'mnuPrint
		'
		Me.mnuPrint.Name = "mnuPrint"
		Me.mnuPrint.Size = New System.Drawing.Size(265, 22)
		Me.mnuPrint.Text = "&Print Records..."
		'
		'mnuSep4
		'
		Me.mnuSep4.Name = "mnuSep4"
		Me.mnuSep4.Size = New System.Drawing.Size(262, 6)
		'
		'mnuBackup
		'
		Me.mnuBackup.Name = "mnuBackup"
		Me.mnuBackup.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
		Me.mnuBackup.Size = New System.Drawing.Size(265, 22)
		Me.mnuBackup.Text = "&Backup Records..."
		'
		'mnuRestore
		'
		Me.mnuRestore.Name = "mnuRestore"
		Me.mnuRestore.Size = New System.Drawing.Size(265, 22)
		Me.mnuRestore.Text = "&Restore Records..."
		'
		'mnuSep10
		'
		Me.mnuSep10.Name = "mnuSep10"
		Me.mnuSep10.Size = New System.Drawing.Size(262, 6)
		'
		'mnuImport
		'
		Me.mnuImport.Name = "mnuImport"
		Me.mnuImport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
		Me.mnuImport.Size = New System.Drawing.Size(265, 22)
		Me.mnuImport.Text = "&Import Records..."
		'
		'mnuExport
		'
		Me.mnuExport.Name = "mnuExport"
		Me.mnuExport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
		Me.mnuExport.Size = New System.Drawing.Size(265, 22)
		Me.mnuExport.Text = "&Export Records..."
		'
		'mnuSep3
		'
		Me.mnuSep3.Name = "mnuSep3"
		Me.mnuSep3.Size = New System.Drawing.Size(262, 6)
		'
		'mnuSyncWM
		'
		Me.mnuSyncWM.Name = "mnuSyncWM"
		Me.mnuSyncWM.Size = New System.Drawing.Size(265, 22)
		Me.mnuSyncWM.Text = "Synchronize with Windows Mobile..."
		'
		'mnuHandheld
		'
		Me.mnuHandheld.Name = "mnuHandheld"
		Me.mnuHandheld.Size = New System.Drawing.Size(265, 22)
		Me.mnuHandheld.Text = "Reinstall Handheld Software..."
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(262, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(265, 22)
		Me.mnuExit.Text = "E&xit"
		'
		'mnuEdit
		'
		Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuListAll, Me.mnuSearch, Me.mnuSelectAll, Me.mnuSep2, Me.mnuCat, Me.mnuField, Me.mnuSep9, Me.mnuGenPW, Me.mnuSep1, Me.mnuAddNew, Me.mnuCopy, Me.mnuDupe, Me.mnuSepEdit3, Me.mnuPreferences, Me.mnuPassword})
		Me.mnuEdit.Name = "mnuEdit"
		Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
		Me.mnuEdit.Text = "Edit"
		'
		'mnuListAll
		'
		Me.mnuListAll.Name = "mnuListAll"
		Me.mnuListAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
		Me.mnuListAll.Size = New System.Drawing.Size(252, 22)
		Me.mnuListAll.Text = "&List All Records"
		'
		'mnuSearch
		'
		Me.mnuSearch.Name = "mnuSearch"
		Me.mnuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
		Me.mnuSearch.Size = New System.Drawing.Size(252, 22)
		Me.mnuSearch.Text = "&Search Records..."
		'
		'mnuSelectAll
		'
		Me.mnuSelectAll.Name = "mnuSelectAll"
		Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
		Me.mnuSelectAll.Size = New System.Drawing.Size(252, 22)
		Me.mnuSelectAll.Text = "Select &All Records"
		'
		'mnuSep2
		'
		Me.mnuSep2.Name = "mnuSep2"
		Me.mnuSep2.Size = New System.Drawing.Size(249, 6)
		'
		'mnuCat
		'
		Me.mnuCat.Name = "mnuCat"
		Me.mnuCat.Size = New System.Drawing.Size(252, 22)
		Me.mnuCat.Text = "Edit Master &Category List..."
		'
		'mnuField
		'
		Me.mnuField.Name = "mnuField"
		Me.mnuField.Size = New System.Drawing.Size(252, 22)
		Me.mnuField.Text = "Edit Master &Field List..."
		'
		'mnuSep9
		'
		Me.mnuSep9.Name = "mnuSep9"
		Me.mnuSep9.Size = New System.Drawing.Size(249, 6)
		'
		'mnuGenPW
		'
		Me.mnuGenPW.Name = "mnuGenPW"
		Me.mnuGenPW.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
		Me.mnuGenPW.Size = New System.Drawing.Size(252, 22)
		Me.mnuGenPW.Text = "&Generate Password..."
		'
		'mnuSep1
		'
		Me.mnuSep1.Name = "mnuSep1"
		Me.mnuSep1.Size = New System.Drawing.Size(249, 6)
		'
		'mnuAddNew
		'
		Me.mnuAddNew.Name = "mnuAddNew"
		Me.mnuAddNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
		Me.mnuAddNew.Size = New System.Drawing.Size(252, 22)
		Me.mnuAddNew.Text = "Add &New Record"
		'
		'mnuCopy
		'
		Me.mnuCopy.Name = "mnuCopy"
		Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
		Me.mnuCopy.Size = New System.Drawing.Size(252, 22)
		Me.mnuCopy.Text = "Copy &Record to Clipboard"
		'
		'mnuDupe
		'
		Me.mnuDupe.Name = "mnuDupe"
		Me.mnuDupe.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
		Me.mnuDupe.Size = New System.Drawing.Size(252, 22)
		Me.mnuDupe.Text = "&Duplicate Record"
		'
		'mnuSepEdit3
		'
		Me.mnuSepEdit3.Name = "mnuSepEdit3"
		Me.mnuSepEdit3.Size = New System.Drawing.Size(249, 6)
		'
		'mnuPreferences
		'
		Me.mnuPreferences.Name = "mnuPreferences"
		Me.mnuPreferences.Size = New System.Drawing.Size(252, 22)
		Me.mnuPreferences.Text = "Preferences..."
		'
		'mnuPassword
		'
		Me.mnuPassword.Name = "mnuPassword"
		Me.mnuPassword.Size = New System.Drawing.Size(252, 22)
		Me.mnuPassword.Text = "Change &Password..."
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPurchase, Me.mnuRegister, Me.mnuManual, Me.mnuAbout, Me.mnuSH1, Me.mnuWebsite, Me.mnuDnldUpdate})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelp.Text = "Help"
		'
		'mnuPurchase
		'
		Me.mnuPurchase.Name = "mnuPurchase"
		Me.mnuPurchase.Size = New System.Drawing.Size(178, 22)
		Me.mnuPurchase.Text = "&Purchase..."
		'
		'mnuRegister
		'
		Me.mnuRegister.Name = "mnuRegister"
		Me.mnuRegister.Size = New System.Drawing.Size(178, 22)
		Me.mnuRegister.Text = "&Register..."
		'
		'mnuManual
		'
		Me.mnuManual.Name = "mnuManual"
		Me.mnuManual.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
		Me.mnuManual.Size = New System.Drawing.Size(178, 22)
		Me.mnuManual.Text = "&Help..."
		'
		'mnuAbout
		'
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(178, 22)
		Me.mnuAbout.Text = "&About..."
		'
		'mnuSH1
		'
		Me.mnuSH1.Name = "mnuSH1"
		Me.mnuSH1.Size = New System.Drawing.Size(175, 6)
		'
		'mnuWebsite
		'
		Me.mnuWebsite.Name = "mnuWebsite"
		Me.mnuWebsite.Size = New System.Drawing.Size(178, 22)
		Me.mnuWebsite.Text = "&Website..."
		'
		'mnuDnldUpdate
		'
		Me.mnuDnldUpdate.Name = "mnuDnldUpdate"
		Me.mnuDnldUpdate.Size = New System.Drawing.Size(178, 22)
		Me.mnuDnldUpdate.Text = "Download &Update..."
		'
		'HelpProvider1
		'
		Me.HelpProvider1.HelpNamespace = "InfoSafe Help.chm"
		'
		'ToolStrip1
		'
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdListAll, Me.cmdSearch, Me.ToolStripSeparator2, Me.cmdNew, Me.cmdDelete, Me.cmDupe, Me.ToolStripSeparator1, Me.cmdNewSave, Me.cmdNewCancel})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(784, 25)
		Me.ToolStrip1.TabIndex = 39
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'cmdListAll
		'
		Me.cmdListAll.Image = CType(resources.GetObject("cmdListAll.Image"), System.Drawing.Image)
		Me.cmdListAll.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmdListAll.Name = "cmdListAll"
		Me.cmdListAll.Size = New System.Drawing.Size(62, 22)
		Me.cmdListAll.Text = "List All"
		'
		'cmdSearch
		'
		Me.cmdSearch.Image = CType(resources.GetObject("cmdSearch.Image"), System.Drawing.Image)
		Me.cmdSearch.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmdSearch.Name = "cmdSearch"
		Me.cmdSearch.Size = New System.Drawing.Size(62, 22)
		Me.cmdSearch.Text = "Search"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
		'
		'cmdNew
		'
		Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
		Me.cmdNew.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmdNew.Name = "cmdNew"
		Me.cmdNew.Size = New System.Drawing.Size(51, 22)
		Me.cmdNew.Text = "New"
		'
		'cmdDelete
		'
		Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
		Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.Size = New System.Drawing.Size(60, 22)
		Me.cmdDelete.Text = "Delete"
		'
		'cmDupe
		'
		Me.cmDupe.Image = CType(resources.GetObject("cmDupe.Image"), System.Drawing.Image)
		Me.cmDupe.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmDupe.Name = "cmDupe"
		Me.cmDupe.Size = New System.Drawing.Size(55, 22)
		Me.cmDupe.Text = "Copy"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
		'
		'cmdNewSave
		'
		Me.cmdNewSave.Image = CType(resources.GetObject("cmdNewSave.Image"), System.Drawing.Image)
		Me.cmdNewSave.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmdNewSave.Name = "cmdNewSave"
		Me.cmdNewSave.Size = New System.Drawing.Size(51, 22)
		Me.cmdNewSave.Text = "Save"
		'
		'cmdNewCancel
		'
		Me.cmdNewCancel.Image = CType(resources.GetObject("cmdNewCancel.Image"), System.Drawing.Image)
		Me.cmdNewCancel.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmdNewCancel.Name = "cmdNewCancel"
		Me.cmdNewCancel.Size = New System.Drawing.Size(63, 22)
		Me.cmdNewCancel.Text = "Cancel"
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2})
		Me.StatusBar1.Location = New System.Drawing.Point(0, 542)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(784, 22)
		Me.StatusBar1.TabIndex = 62
		'
		'_StatusBar1_Panel1
		'
		Me._StatusBar1_Panel1.AutoSize = False
		Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(673, 22)
		Me._StatusBar1_Panel1.Spring = True
		Me._StatusBar1_Panel1.Text = "Total Records:"
		Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_StatusBar1_Panel2
		'
		Me._StatusBar1_Panel2.AutoSize = False
		Me._StatusBar1_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
		Me._StatusBar1_Panel2.Size = New System.Drawing.Size(96, 22)
		'
		'gridMain
		'
		Me.gridMain.AllowEditing = False
		Me.gridMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.gridMain.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
		Me.gridMain.AutoSearchDelay = 2.0R
		Me.gridMain.ColumnInfo = "3,0,0,0,0,85,Columns:"
		Me.gridMain.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
		Me.gridMain.Location = New System.Drawing.Point(12, 83)
		Me.gridMain.Name = "gridMain"
		Me.gridMain.Rows.Count = 1
		Me.gridMain.Rows.DefaultSize = 17
		Me.gridMain.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.gridMain.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
		Me.gridMain.Size = New System.Drawing.Size(269, 456)
		Me.gridMain.StyleInfo = resources.GetString("gridMain.StyleInfo")
		Me.gridMain.TabIndex = 1
		'
		'cmpIdleTimer
		'
		Me.cmpIdleTimer.Enabled = True
		Me.cmpIdleTimer.SystemInterval = 600000
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.FileName = "OpenFileDialog1"
		'
		'txtValue10
		'
		Me.txtValue10.AcceptsReturn = True
		Me.txtValue10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue10.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue10.Location = New System.Drawing.Point(406, 382)
		Me.txtValue10.MaxLength = 4000
		Me.txtValue10.Multiline = True
		Me.txtValue10.Name = "txtValue10"
		Me.txtValue10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtValue10.Size = New System.Drawing.Size(306, 66)
		Me.txtValue10.TabIndex = 34
		'
		'txtValue11
		'
		Me.txtValue11.AcceptsReturn = True
		Me.txtValue11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtValue11.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue11.Location = New System.Drawing.Point(406, 454)
		Me.txtValue11.MaxLength = 4000
		Me.txtValue11.Multiline = True
		Me.txtValue11.Name = "txtValue11"
		Me.txtValue11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue11.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtValue11.Size = New System.Drawing.Size(306, 66)
		Me.txtValue11.TabIndex = 37
		'
		'cboField10
		'
		Me.cboField10.BackColor = System.Drawing.SystemColors.Window
		Me.cboField10.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField10.Location = New System.Drawing.Point(287, 382)
		Me.cboField10.Name = "cboField10"
		Me.cboField10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField10.Size = New System.Drawing.Size(113, 22)
		Me.cboField10.Sorted = True
		Me.cboField10.TabIndex = 33
		'
		'cboField11
		'
		Me.cboField11.BackColor = System.Drawing.SystemColors.Window
		Me.cboField11.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboField11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboField11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboField11.Location = New System.Drawing.Point(287, 454)
		Me.cboField11.Name = "cboField11"
		Me.cboField11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboField11.Size = New System.Drawing.Size(113, 22)
		Me.cboField11.Sorted = True
		Me.cboField11.TabIndex = 36
		'
		'MainForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(784, 564)
		Me.Controls.Add(Me.cmdLink11)
		Me.Controls.Add(Me.cmdLink10)
		Me.Controls.Add(Me.cboField11)
		Me.Controls.Add(Me.cboField10)
		Me.Controls.Add(Me.txtValue11)
		Me.Controls.Add(Me.txtValue10)
		Me.Controls.Add(Me.cmdLink9)
		Me.Controls.Add(Me.cmdLink3)
		Me.Controls.Add(Me.cmdLink4)
		Me.Controls.Add(Me.cmdLink5)
		Me.Controls.Add(Me.cmdLink6)
		Me.Controls.Add(Me.cmdLink7)
		Me.Controls.Add(Me.cmdLink8)
		Me.Controls.Add(Me.cmdLink2)
		Me.Controls.Add(Me.cmdLink1)
		Me.Controls.Add(Me.cmdLink0)
		Me.Controls.Add(Me.gridMain)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Controls.Add(Me.cboField9)
		Me.Controls.Add(Me.txtValue9)
		Me.Controls.Add(Me.cboField8)
		Me.Controls.Add(Me.txtValue8)
		Me.Controls.Add(Me.cboField7)
		Me.Controls.Add(Me.txtValue7)
		Me.Controls.Add(Me.cboField6)
		Me.Controls.Add(Me.txtValue6)
		Me.Controls.Add(Me.cboField5)
		Me.Controls.Add(Me.txtValue5)
		Me.Controls.Add(Me.cboField4)
		Me.Controls.Add(Me.txtValue4)
		Me.Controls.Add(Me.cboField3)
		Me.Controls.Add(Me.txtValue3)
		Me.Controls.Add(Me.cboField2)
		Me.Controls.Add(Me.txtValue2)
		Me.Controls.Add(Me.cboField1)
		Me.Controls.Add(Me.txtValue1)
		Me.Controls.Add(Me.cboField0)
		Me.Controls.Add(Me.txtValue0)
		Me.Controls.Add(Me.cboFilter)
		Me.Controls.Add(Me.cboCat)
		Me.Controls.Add(Me.txtStatus)
		Me.Controls.Add(Me.txtID)
		Me.Controls.Add(Me.txtKey)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblSearchResults)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(11, 30)
		Me.Name = "MainForm"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "InfoSafe Plus - PC Companion"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.StatusBar1.ResumeLayout(False)
		Me.StatusBar1.PerformLayout()
		CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
