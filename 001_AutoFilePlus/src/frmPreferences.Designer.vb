<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferences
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
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtCurrency = New System.Windows.Forms.TextBox
        Me.cboDateFmt = New System.Windows.Forms.ComboBox
        Me.cboDateSep = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblSyncMode = New System.Windows.Forms.Label
        Me.cboSyncMode = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkDelete = New System.Windows.Forms.CheckBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.chkBackup = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkAutoAdd = New System.Windows.Forms.CheckBox
        Me.cboRemindUnits = New System.Windows.Forms.ComboBox
        Me.txtRemindTime = New System.Windows.Forms.TextBox
        Me.chkRemindTime = New System.Windows.Forms.CheckBox
        Me.txtRemindDistance = New System.Windows.Forms.TextBox
        Me.chkRemindDistance = New System.Windows.Forms.CheckBox
        Me.cboEconomy = New System.Windows.Forms.ComboBox
        Me.cboVolume = New System.Windows.Forms.ComboBox
        Me.cboDistance = New System.Windows.Forms.ComboBox
        Me.lblRemindTime = New System.Windows.Forms.Label
        Me.lblRemindDistance = New System.Windows.Forms.Label
        Me.lblEconomy = New System.Windows.Forms.Label
        Me.lblVolume = New System.Windows.Forms.Label
        Me._lblDateFmt_0 = New System.Windows.Forms.Label
        Me._lblPrefsCurrency_0 = New System.Windows.Forms.Label
        Me._lblDateFmt_2 = New System.Windows.Forms.Label
        Me.lblDistance = New System.Windows.Forms.Label
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(460, 248)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(57, 25)
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Save Changes")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(530, 248)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(56, 25)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "Canc&el"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Cancel Changes")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'txtCurrency
        '
        Me.txtCurrency.AcceptsReturn = True
        Me.txtCurrency.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurrency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurrency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurrency.Location = New System.Drawing.Point(114, 14)
        Me.txtCurrency.MaxLength = 0
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurrency.Size = New System.Drawing.Size(26, 20)
        Me.txtCurrency.TabIndex = 24
        Me.txtCurrency.Text = "$"
        Me.ToolTip1.SetToolTip(Me.txtCurrency, "Specify currency symbol")
        '
        'cboDateFmt
        '
        Me.cboDateFmt.BackColor = System.Drawing.SystemColors.Window
        Me.cboDateFmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDateFmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateFmt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDateFmt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDateFmt.Items.AddRange(New Object() {"mmddyy", "ddmmyy", "yymmdd"})
        Me.cboDateFmt.Location = New System.Drawing.Point(114, 44)
        Me.cboDateFmt.Name = "cboDateFmt"
        Me.cboDateFmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDateFmt.Size = New System.Drawing.Size(76, 22)
        Me.cboDateFmt.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.cboDateFmt, "Select date format")
        '
        'cboDateSep
        '
        Me.cboDateSep.BackColor = System.Drawing.SystemColors.Window
        Me.cboDateSep.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDateSep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateSep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDateSep.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDateSep.Items.AddRange(New Object() {"/", "-", "."})
        Me.cboDateSep.Location = New System.Drawing.Point(259, 44)
        Me.cboDateSep.Name = "cboDateSep"
        Me.cboDateSep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDateSep.Size = New System.Drawing.Size(36, 22)
        Me.cboDateSep.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.cboDateSep, "Select date separator")
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.lblSyncMode)
        Me.GroupBox3.Controls.Add(Me.cboSyncMode)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(410, 156)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(213, 79)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Windows Mobile Handheld Options"
        '
        'lblSyncMode
        '
        Me.lblSyncMode.BackColor = System.Drawing.SystemColors.Control
        Me.lblSyncMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSyncMode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSyncMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSyncMode.Location = New System.Drawing.Point(17, 26)
        Me.lblSyncMode.Name = "lblSyncMode"
        Me.lblSyncMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSyncMode.Size = New System.Drawing.Size(189, 16)
        Me.lblSyncMode.TabIndex = 29
        Me.lblSyncMode.Text = "Sync Mode for the next sync:"
        '
        'cboSyncMode
        '
        Me.cboSyncMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSyncMode.FormattingEnabled = True
        Me.cboSyncMode.Items.AddRange(New Object() {"Normal Synchronization", "PC Overwrites Handheld", "Handheld Overwrites PC"})
        Me.cboSyncMode.Location = New System.Drawing.Point(20, 45)
        Me.cboSyncMode.Name = "cboSyncMode"
        Me.cboSyncMode.Size = New System.Drawing.Size(186, 22)
        Me.cboSyncMode.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.chkDelete)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(410, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(213, 67)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Global Handheld Options"
        '
        'chkDelete
        '
        Me.chkDelete.BackColor = System.Drawing.SystemColors.Control
        Me.chkDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDelete.Location = New System.Drawing.Point(20, 19)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDelete.Size = New System.Drawing.Size(156, 21)
        Me.chkDelete.TabIndex = 13
        Me.chkDelete.Text = "Confirm delete operations"
        Me.chkDelete.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkBackup)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(410, 83)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(213, 67)
        Me.Frame2.TabIndex = 26
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Palm OS Handheld Options"
        '
        'chkBackup
        '
        Me.chkBackup.BackColor = System.Drawing.SystemColors.Control
        Me.chkBackup.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBackup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBackup.Location = New System.Drawing.Point(20, 19)
        Me.chkBackup.Name = "chkBackup"
        Me.chkBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBackup.Size = New System.Drawing.Size(176, 21)
        Me.chkBackup.TabIndex = 14
        Me.chkBackup.Text = "Backup databases on hotsync"
        Me.chkBackup.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.chkAutoAdd)
        Me.GroupBox2.Controls.Add(Me.cboRemindUnits)
        Me.GroupBox2.Controls.Add(Me.txtRemindTime)
        Me.GroupBox2.Controls.Add(Me.chkRemindTime)
        Me.GroupBox2.Controls.Add(Me.txtRemindDistance)
        Me.GroupBox2.Controls.Add(Me.chkRemindDistance)
        Me.GroupBox2.Controls.Add(Me.cboEconomy)
        Me.GroupBox2.Controls.Add(Me.cboVolume)
        Me.GroupBox2.Controls.Add(Me.cboDistance)
        Me.GroupBox2.Controls.Add(Me.txtCurrency)
        Me.GroupBox2.Controls.Add(Me.cboDateFmt)
        Me.GroupBox2.Controls.Add(Me.cboDateSep)
        Me.GroupBox2.Controls.Add(Me.lblRemindTime)
        Me.GroupBox2.Controls.Add(Me.lblRemindDistance)
        Me.GroupBox2.Controls.Add(Me.lblEconomy)
        Me.GroupBox2.Controls.Add(Me.lblVolume)
        Me.GroupBox2.Controls.Add(Me._lblDateFmt_0)
        Me.GroupBox2.Controls.Add(Me._lblPrefsCurrency_0)
        Me.GroupBox2.Controls.Add(Me._lblDateFmt_2)
        Me.GroupBox2.Controls.Add(Me.lblDistance)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(384, 261)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Global Options"
        '
        'chkAutoAdd
        '
        Me.chkAutoAdd.BackColor = System.Drawing.SystemColors.Control
        Me.chkAutoAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoAdd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoAdd.Location = New System.Drawing.Point(34, 214)
        Me.chkAutoAdd.Name = "chkAutoAdd"
        Me.chkAutoAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoAdd.Size = New System.Drawing.Size(146, 21)
        Me.chkAutoAdd.TabIndex = 35
        Me.chkAutoAdd.Text = "Auto-add to master lists"
        Me.chkAutoAdd.UseVisualStyleBackColor = False
        '
        'cboRemindUnits
        '
        Me.cboRemindUnits.BackColor = System.Drawing.SystemColors.Window
        Me.cboRemindUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRemindUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRemindUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRemindUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRemindUnits.Items.AddRange(New Object() {"days", "weeks", "months"})
        Me.cboRemindUnits.Location = New System.Drawing.Point(129, 184)
        Me.cboRemindUnits.Name = "cboRemindUnits"
        Me.cboRemindUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRemindUnits.Size = New System.Drawing.Size(61, 22)
        Me.cboRemindUnits.TabIndex = 34
        '
        'txtRemindTime
        '
        Me.txtRemindTime.AcceptsReturn = True
        Me.txtRemindTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemindTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemindTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemindTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemindTime.Location = New System.Drawing.Point(94, 184)
        Me.txtRemindTime.MaxLength = 0
        Me.txtRemindTime.Name = "txtRemindTime"
        Me.txtRemindTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemindTime.Size = New System.Drawing.Size(31, 20)
        Me.txtRemindTime.TabIndex = 33
        Me.txtRemindTime.Text = "14"
        '
        'chkRemindTime
        '
        Me.chkRemindTime.BackColor = System.Drawing.SystemColors.Control
        Me.chkRemindTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRemindTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemindTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRemindTime.Location = New System.Drawing.Point(34, 184)
        Me.chkRemindTime.Name = "chkRemindTime"
        Me.chkRemindTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRemindTime.Size = New System.Drawing.Size(61, 21)
        Me.chkRemindTime.TabIndex = 32
        Me.chkRemindTime.Text = "Remind "
        Me.chkRemindTime.UseVisualStyleBackColor = False
        '
        'txtRemindDistance
        '
        Me.txtRemindDistance.AcceptsReturn = True
        Me.txtRemindDistance.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemindDistance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemindDistance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemindDistance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemindDistance.Location = New System.Drawing.Point(94, 159)
        Me.txtRemindDistance.MaxLength = 0
        Me.txtRemindDistance.Name = "txtRemindDistance"
        Me.txtRemindDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemindDistance.Size = New System.Drawing.Size(31, 20)
        Me.txtRemindDistance.TabIndex = 31
        Me.txtRemindDistance.Text = "300"
        '
        'chkRemindDistance
        '
        Me.chkRemindDistance.BackColor = System.Drawing.SystemColors.Control
        Me.chkRemindDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRemindDistance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemindDistance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRemindDistance.Location = New System.Drawing.Point(34, 159)
        Me.chkRemindDistance.Name = "chkRemindDistance"
        Me.chkRemindDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRemindDistance.Size = New System.Drawing.Size(61, 21)
        Me.chkRemindDistance.TabIndex = 30
        Me.chkRemindDistance.Text = "Remind "
        Me.chkRemindDistance.UseVisualStyleBackColor = False
        '
        'cboEconomy
        '
        Me.cboEconomy.BackColor = System.Drawing.SystemColors.Window
        Me.cboEconomy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboEconomy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEconomy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEconomy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEconomy.Items.AddRange(New Object() {"miles/US gal", "miles/UK gal", "km/L", "L/100km"})
        Me.cboEconomy.Location = New System.Drawing.Point(114, 124)
        Me.cboEconomy.Name = "cboEconomy"
        Me.cboEconomy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboEconomy.Size = New System.Drawing.Size(96, 22)
        Me.cboEconomy.TabIndex = 29
        '
        'cboVolume
        '
        Me.cboVolume.BackColor = System.Drawing.SystemColors.Window
        Me.cboVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVolume.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVolume.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVolume.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVolume.Items.AddRange(New Object() {"US gal", "UK gal", "Liters"})
        Me.cboVolume.Location = New System.Drawing.Point(114, 99)
        Me.cboVolume.Name = "cboVolume"
        Me.cboVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVolume.Size = New System.Drawing.Size(76, 22)
        Me.cboVolume.TabIndex = 28
        '
        'cboDistance
        '
        Me.cboDistance.BackColor = System.Drawing.SystemColors.Window
        Me.cboDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDistance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDistance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDistance.Items.AddRange(New Object() {"miles", "km"})
        Me.cboDistance.Location = New System.Drawing.Point(114, 74)
        Me.cboDistance.Name = "cboDistance"
        Me.cboDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDistance.Size = New System.Drawing.Size(76, 22)
        Me.cboDistance.TabIndex = 27
        '
        'lblRemindTime
        '
        Me.lblRemindTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemindTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemindTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemindTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemindTime.Location = New System.Drawing.Point(194, 187)
        Me.lblRemindTime.Name = "lblRemindTime"
        Me.lblRemindTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemindTime.Size = New System.Drawing.Size(171, 16)
        Me.lblRemindTime.TabIndex = 43
        Me.lblRemindTime.Text = "before service"
        '
        'lblRemindDistance
        '
        Me.lblRemindDistance.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemindDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemindDistance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemindDistance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemindDistance.Location = New System.Drawing.Point(129, 162)
        Me.lblRemindDistance.Name = "lblRemindDistance"
        Me.lblRemindDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemindDistance.Size = New System.Drawing.Size(224, 16)
        Me.lblRemindDistance.TabIndex = 42
        Me.lblRemindDistance.Text = "miles (or km) before service"
        '
        'lblEconomy
        '
        Me.lblEconomy.BackColor = System.Drawing.SystemColors.Control
        Me.lblEconomy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEconomy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEconomy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEconomy.Location = New System.Drawing.Point(19, 129)
        Me.lblEconomy.Name = "lblEconomy"
        Me.lblEconomy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEconomy.Size = New System.Drawing.Size(91, 16)
        Me.lblEconomy.TabIndex = 41
        Me.lblEconomy.Text = "Economy Units:"
        Me.lblEconomy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVolume
        '
        Me.lblVolume.BackColor = System.Drawing.SystemColors.Control
        Me.lblVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVolume.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVolume.Location = New System.Drawing.Point(19, 104)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVolume.Size = New System.Drawing.Size(91, 16)
        Me.lblVolume.TabIndex = 40
        Me.lblVolume.Text = "Volume Units:"
        Me.lblVolume.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDateFmt_0
        '
        Me._lblDateFmt_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblDateFmt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDateFmt_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDateFmt_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDateFmt_0.Location = New System.Drawing.Point(199, 49)
        Me._lblDateFmt_0.Name = "_lblDateFmt_0"
        Me._lblDateFmt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDateFmt_0.Size = New System.Drawing.Size(56, 16)
        Me._lblDateFmt_0.TabIndex = 39
        Me._lblDateFmt_0.Text = "Separator:"
        Me._lblDateFmt_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblPrefsCurrency_0
        '
        Me._lblPrefsCurrency_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblPrefsCurrency_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPrefsCurrency_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPrefsCurrency_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblPrefsCurrency_0.Location = New System.Drawing.Point(19, 19)
        Me._lblPrefsCurrency_0.Name = "_lblPrefsCurrency_0"
        Me._lblPrefsCurrency_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPrefsCurrency_0.Size = New System.Drawing.Size(91, 16)
        Me._lblPrefsCurrency_0.TabIndex = 38
        Me._lblPrefsCurrency_0.Text = "Currency Symbol:"
        Me._lblPrefsCurrency_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDateFmt_2
        '
        Me._lblDateFmt_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblDateFmt_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDateFmt_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDateFmt_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDateFmt_2.Location = New System.Drawing.Point(39, 49)
        Me._lblDateFmt_2.Name = "_lblDateFmt_2"
        Me._lblDateFmt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDateFmt_2.Size = New System.Drawing.Size(71, 16)
        Me._lblDateFmt_2.TabIndex = 37
        Me._lblDateFmt_2.Text = "Date Format:"
        Me._lblDateFmt_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDistance
        '
        Me.lblDistance.BackColor = System.Drawing.SystemColors.Control
        Me.lblDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDistance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDistance.Location = New System.Drawing.Point(19, 79)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDistance.Size = New System.Drawing.Size(91, 16)
        Me.lblDistance.TabIndex = 36
        Me.lblDistance.Text = "Distance Units:"
        Me.lblDistance.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Text = "Preferences"
        Me.ClientSize = New System.Drawing.Size(635, 284)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreferences"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents lblSyncMode As System.Windows.Forms.Label
    Friend WithEvents cboSyncMode As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents chkDelete As System.Windows.Forms.CheckBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents chkBackup As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents chkAutoAdd As System.Windows.Forms.CheckBox
    Public WithEvents cboRemindUnits As System.Windows.Forms.ComboBox
    Public WithEvents txtRemindTime As System.Windows.Forms.TextBox
    Public WithEvents chkRemindTime As System.Windows.Forms.CheckBox
    Public WithEvents txtRemindDistance As System.Windows.Forms.TextBox
    Public WithEvents chkRemindDistance As System.Windows.Forms.CheckBox
    Public WithEvents cboEconomy As System.Windows.Forms.ComboBox
    Public WithEvents cboVolume As System.Windows.Forms.ComboBox
    Public WithEvents cboDistance As System.Windows.Forms.ComboBox
    Public WithEvents txtCurrency As System.Windows.Forms.TextBox
    Public WithEvents cboDateFmt As System.Windows.Forms.ComboBox
    Public WithEvents cboDateSep As System.Windows.Forms.ComboBox
    Public WithEvents lblRemindTime As System.Windows.Forms.Label
    Public WithEvents lblRemindDistance As System.Windows.Forms.Label
    Public WithEvents lblEconomy As System.Windows.Forms.Label
    Public WithEvents lblVolume As System.Windows.Forms.Label
    Public WithEvents _lblDateFmt_0 As System.Windows.Forms.Label
    Public WithEvents _lblPrefsCurrency_0 As System.Windows.Forms.Label
    Public WithEvents _lblDateFmt_2 As System.Windows.Forms.Label
    Public WithEvents lblDistance As System.Windows.Forms.Label
#End Region
End Class
