<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSearch
	Inherits System.Windows.Forms.Form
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
	Public WithEvents optAnd As System.Windows.Forms.RadioButton
	Public WithEvents optOr As System.Windows.Forms.RadioButton
	Public WithEvents cboSort As System.Windows.Forms.ComboBox
	Public WithEvents lblOperator As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents frameType As System.Windows.Forms.GroupBox
	Public WithEvents cboType2 As System.Windows.Forms.ComboBox
	Public WithEvents cboType1 As System.Windows.Forms.ComboBox
	Public WithEvents cboType0 As System.Windows.Forms.ComboBox
	Public WithEvents cboText2 As System.Windows.Forms.ComboBox
	Public WithEvents cboText1 As System.Windows.Forms.ComboBox
	Public WithEvents cboText0 As System.Windows.Forms.ComboBox
	Public WithEvents cboSearch0 As System.Windows.Forms.ComboBox
	Public WithEvents cboSearch2 As System.Windows.Forms.ComboBox
	Public WithEvents cboSearch1 As System.Windows.Forms.ComboBox
	Public WithEvents _lblSearch_2 As System.Windows.Forms.Label
	Public WithEvents _lblSearch_3 As System.Windows.Forms.Label
	Public WithEvents _lblText_2 As System.Windows.Forms.Label
	Public WithEvents _lblField_2 As System.Windows.Forms.Label
	Public WithEvents _lblSearch_1 As System.Windows.Forms.Label
	Public WithEvents _lblSearch_4 As System.Windows.Forms.Label
	Public WithEvents frameSort As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'Required by the Windows Form Designer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cboSort = New System.Windows.Forms.ComboBox
		Me.frameType = New System.Windows.Forms.GroupBox
		Me.optAnd = New System.Windows.Forms.RadioButton
		Me.optOr = New System.Windows.Forms.RadioButton
		Me.lblOperator = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.frameSort = New System.Windows.Forms.GroupBox
		Me.cboType2 = New System.Windows.Forms.ComboBox
		Me.cboType1 = New System.Windows.Forms.ComboBox
		Me.cboType0 = New System.Windows.Forms.ComboBox
		Me.cboText2 = New System.Windows.Forms.ComboBox
		Me.cboText1 = New System.Windows.Forms.ComboBox
		Me.cboText0 = New System.Windows.Forms.ComboBox
		Me.cboSearch0 = New System.Windows.Forms.ComboBox
		Me.cboSearch2 = New System.Windows.Forms.ComboBox
		Me.cboSearch1 = New System.Windows.Forms.ComboBox
		Me._lblSearch_2 = New System.Windows.Forms.Label
		Me._lblSearch_3 = New System.Windows.Forms.Label
		Me._lblText_2 = New System.Windows.Forms.Label
		Me._lblField_2 = New System.Windows.Forms.Label
		Me._lblSearch_1 = New System.Windows.Forms.Label
		Me._lblSearch_4 = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdReset = New System.Windows.Forms.Button
		Me.frameType.SuspendLayout()
		Me.frameSort.SuspendLayout()
		Me.SuspendLayout()
		'
		'cboSort
		'
		Me.cboSort.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.cboSort.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboSort.BackColor = System.Drawing.SystemColors.Window
		Me.cboSort.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSort.Items.AddRange(New Object() {"Key"})
		Me.cboSort.Location = New System.Drawing.Point(177, 40)
		Me.cboSort.Name = "cboSort"
		Me.cboSort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSort.Size = New System.Drawing.Size(79, 22)
		Me.cboSort.TabIndex = 19
		Me.ToolTip1.SetToolTip(Me.cboSort, "Select a Sort Field")
		Me.cboSort.Visible = False
		'
		'frameType
		'
		Me.frameType.BackColor = System.Drawing.SystemColors.Control
		Me.frameType.Controls.Add(Me.optAnd)
		Me.frameType.Controls.Add(Me.optOr)
		Me.frameType.Controls.Add(Me.cboSort)
		Me.frameType.Controls.Add(Me.lblOperator)
		Me.frameType.Controls.Add(Me.Label1)
		Me.frameType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameType.Location = New System.Drawing.Point(12, 200)
		Me.frameType.Name = "frameType"
		Me.frameType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameType.Size = New System.Drawing.Size(144, 72)
		Me.frameType.TabIndex = 18
		Me.frameType.TabStop = False
		Me.frameType.Text = "Search Options"
		'
		'optAnd
		'
		Me.optAnd.BackColor = System.Drawing.SystemColors.Control
		Me.optAnd.Checked = True
		Me.optAnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAnd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAnd.Location = New System.Drawing.Point(22, 45)
		Me.optAnd.Name = "optAnd"
		Me.optAnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAnd.Size = New System.Drawing.Size(57, 17)
		Me.optAnd.TabIndex = 0
		Me.optAnd.TabStop = True
		Me.optAnd.Text = "AND"
		Me.optAnd.UseVisualStyleBackColor = False
		'
		'optOr
		'
		Me.optOr.BackColor = System.Drawing.SystemColors.Control
		Me.optOr.Cursor = System.Windows.Forms.Cursors.Default
		Me.optOr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOr.Location = New System.Drawing.Point(90, 45)
		Me.optOr.Name = "optOr"
		Me.optOr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optOr.Size = New System.Drawing.Size(44, 17)
		Me.optOr.TabIndex = 1
		Me.optOr.TabStop = True
		Me.optOr.Text = "OR"
		Me.optOr.UseVisualStyleBackColor = False
		'
		'lblOperator
		'
		Me.lblOperator.BackColor = System.Drawing.SystemColors.Control
		Me.lblOperator.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOperator.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOperator.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOperator.Location = New System.Drawing.Point(18, 20)
		Me.lblOperator.Name = "lblOperator"
		Me.lblOperator.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOperator.Size = New System.Drawing.Size(97, 13)
		Me.lblOperator.TabIndex = 23
		Me.lblOperator.Text = "Type of Search:"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(153, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(97, 13)
		Me.Label1.TabIndex = 22
		Me.Label1.Text = "Sort Results By:"
		Me.Label1.Visible = False
		'
		'frameSort
		'
		Me.frameSort.BackColor = System.Drawing.SystemColors.Control
		Me.frameSort.Controls.Add(Me.cboType2)
		Me.frameSort.Controls.Add(Me.cboType1)
		Me.frameSort.Controls.Add(Me.cboType0)
		Me.frameSort.Controls.Add(Me.cboText2)
		Me.frameSort.Controls.Add(Me.cboText1)
		Me.frameSort.Controls.Add(Me.cboText0)
		Me.frameSort.Controls.Add(Me.cboSearch0)
		Me.frameSort.Controls.Add(Me.cboSearch2)
		Me.frameSort.Controls.Add(Me.cboSearch1)
		Me.frameSort.Controls.Add(Me._lblSearch_2)
		Me.frameSort.Controls.Add(Me._lblSearch_3)
		Me.frameSort.Controls.Add(Me._lblText_2)
		Me.frameSort.Controls.Add(Me._lblField_2)
		Me.frameSort.Controls.Add(Me._lblSearch_1)
		Me.frameSort.Controls.Add(Me._lblSearch_4)
		Me.frameSort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameSort.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameSort.Location = New System.Drawing.Point(10, 10)
		Me.frameSort.Name = "frameSort"
		Me.frameSort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameSort.Size = New System.Drawing.Size(448, 183)
		Me.frameSort.TabIndex = 0
		Me.frameSort.TabStop = False
		Me.frameSort.Text = "Search Criteria"
		'
		'cboType2
		'
		Me.cboType2.BackColor = System.Drawing.SystemColors.Window
		Me.cboType2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboType2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboType2.ForeColor = System.Drawing.Color.Black
		Me.cboType2.Items.AddRange(New Object() {"Contains", "Equals", "Does Not Contain"})
		Me.cboType2.Location = New System.Drawing.Point(150, 145)
		Me.cboType2.Name = "cboType2"
		Me.cboType2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboType2.Size = New System.Drawing.Size(118, 22)
		Me.cboType2.TabIndex = 7
		Me.cboType2.Visible = False
		'
		'cboType1
		'
		Me.cboType1.BackColor = System.Drawing.SystemColors.Window
		Me.cboType1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboType1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboType1.ForeColor = System.Drawing.Color.Black
		Me.cboType1.Items.AddRange(New Object() {"Contains", "Equals"})
		Me.cboType1.Location = New System.Drawing.Point(150, 90)
		Me.cboType1.Name = "cboType1"
		Me.cboType1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboType1.Size = New System.Drawing.Size(118, 22)
		Me.cboType1.TabIndex = 4
		'
		'cboType0
		'
		Me.cboType0.BackColor = System.Drawing.SystemColors.Window
		Me.cboType0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboType0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboType0.ForeColor = System.Drawing.Color.Black
		Me.cboType0.Items.AddRange(New Object() {"Contains", "Equals"})
		Me.cboType0.Location = New System.Drawing.Point(150, 40)
		Me.cboType0.Name = "cboType0"
		Me.cboType0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboType0.Size = New System.Drawing.Size(118, 22)
		Me.cboType0.TabIndex = 1
		'
		'cboText2
		'
		Me.cboText2.BackColor = System.Drawing.SystemColors.Window
		Me.cboText2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboText2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboText2.ForeColor = System.Drawing.Color.Black
		Me.cboText2.Location = New System.Drawing.Point(274, 145)
		Me.cboText2.Name = "cboText2"
		Me.cboText2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboText2.Size = New System.Drawing.Size(161, 22)
		Me.cboText2.TabIndex = 8
		Me.cboText2.Visible = False
		'
		'cboText1
		'
		Me.cboText1.BackColor = System.Drawing.SystemColors.Window
		Me.cboText1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboText1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboText1.ForeColor = System.Drawing.Color.Black
		Me.cboText1.Location = New System.Drawing.Point(274, 90)
		Me.cboText1.Name = "cboText1"
		Me.cboText1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboText1.Size = New System.Drawing.Size(161, 22)
		Me.cboText1.TabIndex = 5
		'
		'cboText0
		'
		Me.cboText0.BackColor = System.Drawing.SystemColors.Window
		Me.cboText0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboText0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboText0.ForeColor = System.Drawing.Color.Black
		Me.cboText0.Location = New System.Drawing.Point(274, 40)
		Me.cboText0.Name = "cboText0"
		Me.cboText0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboText0.Size = New System.Drawing.Size(161, 22)
		Me.cboText0.TabIndex = 0
		'
		'cboSearch0
		'
		Me.cboSearch0.BackColor = System.Drawing.SystemColors.Window
		Me.cboSearch0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSearch0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSearch0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSearch0.ForeColor = System.Drawing.Color.Black
		Me.cboSearch0.Items.AddRange(New Object() {"Any Field", "Category"})
		Me.cboSearch0.Location = New System.Drawing.Point(10, 40)
		Me.cboSearch0.Name = "cboSearch0"
		Me.cboSearch0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSearch0.Size = New System.Drawing.Size(135, 22)
		Me.cboSearch0.TabIndex = 0
		'
		'cboSearch2
		'
		Me.cboSearch2.BackColor = System.Drawing.SystemColors.Window
		Me.cboSearch2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSearch2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSearch2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSearch2.ForeColor = System.Drawing.Color.Black
		Me.cboSearch2.Items.AddRange(New Object() {"Name", "Category", "Ingredients", "Instructions", "Serves", "Rating", "Source"})
		Me.cboSearch2.Location = New System.Drawing.Point(10, 145)
		Me.cboSearch2.Name = "cboSearch2"
		Me.cboSearch2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSearch2.Size = New System.Drawing.Size(135, 22)
		Me.cboSearch2.TabIndex = 6
		Me.cboSearch2.Visible = False
		'
		'cboSearch1
		'
		Me.cboSearch1.BackColor = System.Drawing.SystemColors.Window
		Me.cboSearch1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSearch1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSearch1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSearch1.ForeColor = System.Drawing.Color.Black
		Me.cboSearch1.Items.AddRange(New Object() {"Any Field", "Category"})
		Me.cboSearch1.Location = New System.Drawing.Point(11, 90)
		Me.cboSearch1.Name = "cboSearch1"
		Me.cboSearch1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSearch1.Size = New System.Drawing.Size(135, 22)
		Me.cboSearch1.TabIndex = 3
		'
		'_lblSearch_2
		'
		Me._lblSearch_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblSearch_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSearch_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSearch_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSearch_2.Location = New System.Drawing.Point(274, 25)
		Me._lblSearch_2.Name = "_lblSearch_2"
		Me._lblSearch_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSearch_2.Size = New System.Drawing.Size(142, 17)
		Me._lblSearch_2.TabIndex = 11
		Me._lblSearch_2.Text = "Search for text:"
		'
		'_lblSearch_3
		'
		Me._lblSearch_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblSearch_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSearch_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSearch_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSearch_3.Location = New System.Drawing.Point(10, 25)
		Me._lblSearch_3.Name = "_lblSearch_3"
		Me._lblSearch_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSearch_3.Size = New System.Drawing.Size(150, 22)
		Me._lblSearch_3.TabIndex = 10
		Me._lblSearch_3.Text = "Field to search in:"
		'
		'_lblText_2
		'
		Me._lblText_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblText_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblText_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblText_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblText_2.Location = New System.Drawing.Point(274, 130)
		Me._lblText_2.Name = "_lblText_2"
		Me._lblText_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblText_2.Size = New System.Drawing.Size(139, 17)
		Me._lblText_2.TabIndex = 9
		Me._lblText_2.Text = "Search for text (optional):"
		Me._lblText_2.Visible = False
		'
		'_lblField_2
		'
		Me._lblField_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblField_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblField_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblField_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblField_2.Location = New System.Drawing.Point(10, 130)
		Me._lblField_2.Name = "_lblField_2"
		Me._lblField_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblField_2.Size = New System.Drawing.Size(150, 17)
		Me._lblField_2.TabIndex = 8
		Me._lblField_2.Text = "Field to search in:"
		Me._lblField_2.Visible = False
		'
		'_lblSearch_1
		'
		Me._lblSearch_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblSearch_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSearch_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSearch_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSearch_1.Location = New System.Drawing.Point(274, 75)
		Me._lblSearch_1.Name = "_lblSearch_1"
		Me._lblSearch_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSearch_1.Size = New System.Drawing.Size(142, 17)
		Me._lblSearch_1.TabIndex = 7
		Me._lblSearch_1.Text = "Search for text (optional):"
		'
		'_lblSearch_4
		'
		Me._lblSearch_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblSearch_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSearch_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSearch_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSearch_4.Location = New System.Drawing.Point(11, 75)
		Me._lblSearch_4.Name = "_lblSearch_4"
		Me._lblSearch_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSearch_4.Size = New System.Drawing.Size(150, 17)
		Me._lblSearch_4.TabIndex = 6
		Me._lblSearch_4.Text = "Field to search in:"
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(385, 245)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(385, 215)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(73, 25)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "&OK"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'cmdReset
		'
		Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReset.CausesValidation = False
		Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReset.Location = New System.Drawing.Point(306, 245)
		Me.cmdReset.Name = "cmdReset"
		Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReset.Size = New System.Drawing.Size(73, 25)
		Me.cmdReset.TabIndex = 2
		Me.cmdReset.Text = "Reset"
		Me.cmdReset.UseVisualStyleBackColor = False
		'
		'frmSearch
		'
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(468, 286)
		Me.Controls.Add(Me.cmdReset)
		Me.Controls.Add(Me.frameType)
		Me.Controls.Add(Me.frameSort)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(124, 143)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSearch"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Search"
		Me.frameType.ResumeLayout(False)
		Me.frameSort.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Public WithEvents cmdReset As System.Windows.Forms.Button
#End Region 
End Class
