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
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
#End Region

	Private ptMode As String
	Private ExistingKey As String
	Public no_list As Boolean
	Private CatString As String
	Private sr_cat As String
	Private sr_filter As String
	Private sr_fld0 As String
	Private sr_fld1 As String
	Private sr_fld2 As String
	Private sr_fld3 As String
	Private sr_fld4 As String
	Private sr_fld5 As String
	Private sr_fld6 As String
	Private sr_fld7 As String
	Private sr_fld8 As String
	Private sr_fld9 As String
	Private sr_fld10 As String
	Private sr_fld11 As String
	Private HotSync As Boolean

	Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
End Class
