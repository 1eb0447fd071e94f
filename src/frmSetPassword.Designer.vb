<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetPassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents txtNewPW1 As System.Windows.Forms.TextBox
    Public WithEvents txtCurrPW As System.Windows.Forms.TextBox
    Public WithEvents txtNewPW0 As System.Windows.Forms.TextBox
    Public WithEvents cmdPasswordOK As System.Windows.Forms.Button
    Public WithEvents lblNewPW1 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblCurrPW As System.Windows.Forms.Label
    Public WithEvents lblNewPW0 As System.Windows.Forms.Label
    Public ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetPassword))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdPasswordOK = New System.Windows.Forms.Button
        Me.txtNewPW1 = New System.Windows.Forms.TextBox
        Me.txtCurrPW = New System.Windows.Forms.TextBox
        Me.txtNewPW0 = New System.Windows.Forms.TextBox
        Me.lblNewPW1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCurrPW = New System.Windows.Forms.Label
        Me.lblNewPW0 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdPasswordOK
        '
        Me.cmdPasswordOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPasswordOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPasswordOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPasswordOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPasswordOK.Location = New System.Drawing.Point(145, 180)
        Me.cmdPasswordOK.Name = "cmdPasswordOK"
        Me.cmdPasswordOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPasswordOK.Size = New System.Drawing.Size(53, 25)
        Me.cmdPasswordOK.TabIndex = 3
        Me.cmdPasswordOK.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.cmdPasswordOK, "Select another record")
        Me.cmdPasswordOK.UseVisualStyleBackColor = False
        '
        'txtNewPW1
        '
        Me.txtNewPW1.AcceptsReturn = True
        Me.txtNewPW1.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewPW1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewPW1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewPW1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewPW1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNewPW1.Location = New System.Drawing.Point(130, 146)
        Me.txtNewPW1.MaxLength = 30
        Me.txtNewPW1.Name = "txtNewPW1"
        Me.txtNewPW1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewPW1.Size = New System.Drawing.Size(146, 20)
        Me.txtNewPW1.TabIndex = 2
        '
        'txtCurrPW
        '
        Me.txtCurrPW.AcceptsReturn = True
        Me.txtCurrPW.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurrPW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurrPW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrPW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurrPW.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCurrPW.Location = New System.Drawing.Point(130, 86)
        Me.txtCurrPW.MaxLength = 30
        Me.txtCurrPW.Name = "txtCurrPW"
        Me.txtCurrPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCurrPW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurrPW.Size = New System.Drawing.Size(146, 20)
        Me.txtCurrPW.TabIndex = 0
        '
        'txtNewPW0
        '
        Me.txtNewPW0.AcceptsReturn = True
        Me.txtNewPW0.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewPW0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewPW0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewPW0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewPW0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNewPW0.Location = New System.Drawing.Point(130, 121)
        Me.txtNewPW0.MaxLength = 30
        Me.txtNewPW0.Name = "txtNewPW0"
        Me.txtNewPW0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPW0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewPW0.Size = New System.Drawing.Size(146, 20)
        Me.txtNewPW0.TabIndex = 1
        '
        'lblNewPW1
        '
        Me.lblNewPW1.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewPW1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewPW1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewPW1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewPW1.Location = New System.Drawing.Point(5, 151)
        Me.lblNewPW1.Name = "lblNewPW1"
        Me.lblNewPW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewPW1.Size = New System.Drawing.Size(121, 16)
        Me.lblNewPW1.TabIndex = 7
        Me.lblNewPW1.Text = "Retype Password:"
        Me.lblNewPW1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(331, 73)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'lblCurrPW
        '
        Me.lblCurrPW.BackColor = System.Drawing.SystemColors.Control
        Me.lblCurrPW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCurrPW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrPW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurrPW.Location = New System.Drawing.Point(11, 91)
        Me.lblCurrPW.Name = "lblCurrPW"
        Me.lblCurrPW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurrPW.Size = New System.Drawing.Size(115, 16)
        Me.lblCurrPW.TabIndex = 5
        Me.lblCurrPW.Text = "Current Password:"
        Me.lblCurrPW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNewPW0
        '
        Me.lblNewPW0.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewPW0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewPW0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewPW0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewPW0.Location = New System.Drawing.Point(8, 126)
        Me.lblNewPW0.Name = "lblNewPW0"
        Me.lblNewPW0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewPW0.Size = New System.Drawing.Size(118, 16)
        Me.lblNewPW0.TabIndex = 4
        Me.lblNewPW0.Text = "New Password:"
        Me.lblNewPW0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmSetPassword
        '
        Me.AcceptButton = Me.cmdPasswordOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(344, 217)
        Me.Controls.Add(Me.txtNewPW1)
        Me.Controls.Add(Me.txtCurrPW)
        Me.Controls.Add(Me.txtNewPW0)
        Me.Controls.Add(Me.cmdPasswordOK)
        Me.Controls.Add(Me.lblNewPW1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCurrPW)
        Me.Controls.Add(Me.lblNewPW0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetPassword"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Password..."
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
