<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents cboField9 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue9 As System.Windows.Forms.TextBox
	Public WithEvents cboField8 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue8 As System.Windows.Forms.TextBox
	Public WithEvents cboField7 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue7 As System.Windows.Forms.TextBox
	Public WithEvents cboField6 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue6 As System.Windows.Forms.TextBox
	Public WithEvents cboField5 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue5 As System.Windows.Forms.TextBox
	Public WithEvents cboField4 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue4 As System.Windows.Forms.TextBox
	Public WithEvents cboField3 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue3 As System.Windows.Forms.TextBox
	Public WithEvents cboField2 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue2 As System.Windows.Forms.TextBox
	Public WithEvents cboField1 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue1 As System.Windows.Forms.TextBox
	Public WithEvents cboField0 As System.Windows.Forms.ComboBox
	Public WithEvents txtValue0 As System.Windows.Forms.TextBox
	Public WithEvents cboFilter As System.Windows.Forms.ComboBox
	Public WithEvents cboCat As System.Windows.Forms.ComboBox
	Public WithEvents txtStatus As System.Windows.Forms.TextBox
	Public WithEvents txtID As System.Windows.Forms.TextBox
	Public WithEvents txtKey As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblSearchResults As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents mnuSaveAll As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSep5 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSep10 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuBackup As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuItem2 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuItem3 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem4 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem5 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem6 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem7 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSeparator3 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuItem8 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem9 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSeparator4 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuItem10 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSeparator5 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuItem11 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem12 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem13 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSeparator6 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuItem14 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem15 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem16 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem17 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem18 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem19 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem20 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSeparator7 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuItem21 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem22 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuItem23 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents tbButton1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents tbButton2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents tbSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tbButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents tbButton4 As System.Windows.Forms.ToolStripButton
	Friend WithEvents tbButton5 As System.Windows.Forms.ToolStripButton
	Friend WithEvents tbSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tbButton6 As System.Windows.Forms.ToolStripButton
	Friend WithEvents tbButton7 As System.Windows.Forms.ToolStripButton
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
	Friend WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents StatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents Button5 As System.Windows.Forms.Button
	Friend WithEvents Button6 As System.Windows.Forms.Button
	Friend WithEvents Button7 As System.Windows.Forms.Button
	Friend WithEvents Button8 As System.Windows.Forms.Button
	Friend WithEvents Button9 As System.Windows.Forms.Button
	Friend WithEvents Button10 As System.Windows.Forms.Button
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents IdleTimer1 As ZylIdleTimer.IdleTimer
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
	Friend WithEvents Button11 As System.Windows.Forms.Button
	Friend WithEvents Button12 As System.Windows.Forms.Button
	Friend WithEvents mnuItem24 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSeparator8 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuItem25 As System.Windows.Forms.ToolStripMenuItem
#End Region

	Private strText1 As String
	Private strText2 As String
	Public no_list As Boolean
	Private strText3 As String
	Private strText4 As String
	Private strText5 As String
	Private strText6 As String
	Private strText7 As String
	Private strText8 As String
	Private strText9 As String
	Private strText10 As String
	Private strText11 As String
	Private strText12 As String
	Private strText13 As String
	Private strText14 As String
	Private strText15 As String
	Private strText16 As String
	Private strText17 As String
	Private strText18 As String
	Private strText19 As String
	Private strText20 As String
	Private strText21 As String
	Private strText22 As String
	Private strText23 As String
	Private strText24 As String
	Private strText25 As String
	Private strText26 As String
	Private strText27 As String
	Private strText28 As String
	Private strText29 As String
	Private strText30 As String
	Private strText31 As String
	Private strText32 As String
	Private strText33 As String
	Private strText34 As String
	Private strText35 As String
	Private strText36 As String
	Private strText37 As String
	Private strText38 As String
	Private strText39 As String
	Private strText40 As String
	Private strText41 As String
	Private strText42 As String
	Private strText43 As String
	Private blnFlag As Boolean

	Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
End Class
