<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetPassword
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
    Public WithEvents _txtNewPW_1 As System.Windows.Forms.TextBox
    Public WithEvents txtCurrPW As System.Windows.Forms.TextBox
    Public WithEvents _txtNewPW_0 As System.Windows.Forms.TextBox
    Public WithEvents cmdPasswordOK As System.Windows.Forms.Button
    Public WithEvents _lblNewPW_1 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblCurrPW As System.Windows.Forms.Label
    Public WithEvents _lblNewPW_0 As System.Windows.Forms.Label
    Public WithEvents lblNewPW As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtNewPW As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetPassword))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._txtNewPW_1 = New System.Windows.Forms.TextBox
		Me.txtCurrPW = New System.Windows.Forms.TextBox
		Me._txtNewPW_0 = New System.Windows.Forms.TextBox
		Me.cmdPasswordOK = New System.Windows.Forms.Button
		Me._lblNewPW_1 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblCurrPW = New System.Windows.Forms.Label
		Me._lblNewPW_0 = New System.Windows.Forms.Label
		Me.lblNewPW = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.txtNewPW = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		CType(Me.lblNewPW, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtNewPW, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Change Password..."
		Me.ClientSize = New System.Drawing.Size(344, 199)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmSetPassword"
		Me._txtNewPW_1.AutoSize = False
		Me._txtNewPW_1.Size = New System.Drawing.Size(146, 21)
		Me._txtNewPW_1.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me._txtNewPW_1.Location = New System.Drawing.Point(130, 130)
		Me._txtNewPW_1.MaxLength = 12
		Me._txtNewPW_1.PasswordChar = Chr(42)
		Me._txtNewPW_1.TabIndex = 2
		Me._txtNewPW_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNewPW_1.AcceptsReturn = True
		Me._txtNewPW_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me._txtNewPW_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtNewPW_1.CausesValidation = True
		Me._txtNewPW_1.Enabled = True
		Me._txtNewPW_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtNewPW_1.HideSelection = True
		Me._txtNewPW_1.ReadOnly = False
		Me._txtNewPW_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNewPW_1.MultiLine = False
		Me._txtNewPW_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNewPW_1.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me._txtNewPW_1.TabStop = True
		Me._txtNewPW_1.Visible = True
		Me._txtNewPW_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._txtNewPW_1.Name = "_txtNewPW_1"
		Me.txtCurrPW.AutoSize = False
		Me.txtCurrPW.Size = New System.Drawing.Size(146, 21)
		Me.txtCurrPW.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtCurrPW.Location = New System.Drawing.Point(130, 70)
		Me.txtCurrPW.MaxLength = 12
		Me.txtCurrPW.PasswordChar = Chr(42)
		Me.txtCurrPW.TabIndex = 0
		Me.txtCurrPW.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCurrPW.AcceptsReturn = True
		Me.txtCurrPW.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtCurrPW.BackColor = System.Drawing.SystemColors.Window
		Me.txtCurrPW.CausesValidation = True
		Me.txtCurrPW.Enabled = True
		Me.txtCurrPW.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCurrPW.HideSelection = True
		Me.txtCurrPW.ReadOnly = False
		Me.txtCurrPW.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCurrPW.MultiLine = False
		Me.txtCurrPW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCurrPW.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtCurrPW.TabStop = True
		Me.txtCurrPW.Visible = True
		Me.txtCurrPW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtCurrPW.Name = "txtCurrPW"
		Me._txtNewPW_0.AutoSize = False
		Me._txtNewPW_0.Size = New System.Drawing.Size(146, 21)
		Me._txtNewPW_0.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me._txtNewPW_0.Location = New System.Drawing.Point(130, 105)
		Me._txtNewPW_0.MaxLength = 12
		Me._txtNewPW_0.PasswordChar = Chr(42)
		Me._txtNewPW_0.TabIndex = 1
		Me._txtNewPW_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNewPW_0.AcceptsReturn = True
		Me._txtNewPW_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me._txtNewPW_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtNewPW_0.CausesValidation = True
		Me._txtNewPW_0.Enabled = True
		Me._txtNewPW_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtNewPW_0.HideSelection = True
		Me._txtNewPW_0.ReadOnly = False
		Me._txtNewPW_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNewPW_0.MultiLine = False
		Me._txtNewPW_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNewPW_0.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me._txtNewPW_0.TabStop = True
		Me._txtNewPW_0.Visible = True
		Me._txtNewPW_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._txtNewPW_0.Name = "_txtNewPW_0"
		Me.cmdPasswordOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdPasswordOK.Text = "&OK"
		Me.AcceptButton = Me.cmdPasswordOK
		Me.cmdPasswordOK.Size = New System.Drawing.Size(47, 25)
		Me.cmdPasswordOK.Location = New System.Drawing.Point(149, 165)
		Me.cmdPasswordOK.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.cmdPasswordOK, "Select another record")
		Me.cmdPasswordOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPasswordOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPasswordOK.CausesValidation = True
		Me.cmdPasswordOK.Enabled = True
		Me.cmdPasswordOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPasswordOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPasswordOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPasswordOK.TabStop = True
		Me.cmdPasswordOK.Name = "cmdPasswordOK"
		Me._lblNewPW_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lblNewPW_1.Text = "Retype Password:"
		Me._lblNewPW_1.Size = New System.Drawing.Size(96, 16)
		Me._lblNewPW_1.Location = New System.Drawing.Point(30, 135)
		Me._lblNewPW_1.TabIndex = 7
		Me._lblNewPW_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblNewPW_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblNewPW_1.Enabled = True
		Me._lblNewPW_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblNewPW_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblNewPW_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblNewPW_1.UseMnemonic = True
		Me._lblNewPW_1.Visible = True
		Me._lblNewPW_1.AutoSize = False
		Me._lblNewPW_1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblNewPW_1.Name = "_lblNewPW_1"
		Me.Label1.Text = "If your password is blank, enter a new password in the text boxes to create a pas" & _
		"sword.  If you want to change the password from what it is now, first enter the " & _
		"current password, then enter the new password."
		Me.Label1.Size = New System.Drawing.Size(331, 46)
		Me.Label1.Location = New System.Drawing.Point(10, 10)
		Me.Label1.TabIndex = 6
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.lblCurrPW.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblCurrPW.Text = "Current Password:"
		Me.lblCurrPW.Size = New System.Drawing.Size(101, 16)
		Me.lblCurrPW.Location = New System.Drawing.Point(25, 75)
		Me.lblCurrPW.TabIndex = 5
		Me.lblCurrPW.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurrPW.BackColor = System.Drawing.SystemColors.Control
		Me.lblCurrPW.Enabled = True
		Me.lblCurrPW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrPW.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCurrPW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCurrPW.UseMnemonic = True
		Me.lblCurrPW.Visible = True
		Me.lblCurrPW.AutoSize = False
		Me.lblCurrPW.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblCurrPW.Name = "lblCurrPW"
		Me._lblNewPW_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lblNewPW_0.Text = "New Password:"
		Me._lblNewPW_0.Size = New System.Drawing.Size(96, 16)
		Me._lblNewPW_0.Location = New System.Drawing.Point(30, 110)
		Me._lblNewPW_0.TabIndex = 4
		Me._lblNewPW_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblNewPW_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblNewPW_0.Enabled = True
		Me._lblNewPW_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblNewPW_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblNewPW_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblNewPW_0.UseMnemonic = True
		Me._lblNewPW_0.Visible = True
		Me._lblNewPW_0.AutoSize = False
		Me._lblNewPW_0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblNewPW_0.Name = "_lblNewPW_0"
		Me.Controls.Add(_txtNewPW_1)
		Me.Controls.Add(txtCurrPW)
		Me.Controls.Add(_txtNewPW_0)
		Me.Controls.Add(cmdPasswordOK)
		Me.Controls.Add(_lblNewPW_1)
		Me.Controls.Add(Label1)
		Me.Controls.Add(lblCurrPW)
		Me.Controls.Add(_lblNewPW_0)
		Me.lblNewPW.SetIndex(_lblNewPW_1, CType(1, Short))
		Me.lblNewPW.SetIndex(_lblNewPW_0, CType(0, Short))
		Me.txtNewPW.SetIndex(_txtNewPW_1, CType(1, Short))
		Me.txtNewPW.SetIndex(_txtNewPW_0, CType(0, Short))
		CType(Me.txtNewPW, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblNewPW, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
