<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomServices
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
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents frmInfo As System.Windows.Forms.GroupBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents txtSTATUS As System.Windows.Forms.TextBox
    Public WithEvents txtKey As System.Windows.Forms.TextBox
	Public WithEvents cboMasterList As System.Windows.Forms.ComboBox
	Public WithEvents lstMasterItems As System.Windows.Forms.ListBox
    Public WithEvents cboService As System.Windows.Forms.ComboBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cboFromLast As System.Windows.Forms.ComboBox
	Public WithEvents chkRepeatDist As System.Windows.Forms.CheckBox
	Public WithEvents _txtService_3 As System.Windows.Forms.TextBox
	Public WithEvents chkRepeatTime As System.Windows.Forms.CheckBox
	Public WithEvents _txtService_5 As System.Windows.Forms.TextBox
	Public WithEvents cboRepeatUnits As System.Windows.Forms.ComboBox
	Public WithEvents _txtService_8 As System.Windows.Forms.TextBox
	Public WithEvents lblRepeatFrom As System.Windows.Forms.Label
	Public WithEvents lblRepeatDist As System.Windows.Forms.Label
	Public WithEvents lblService As System.Windows.Forms.Label
	Public WithEvents lblNotes As System.Windows.Forms.Label
	Public WithEvents fraService As System.Windows.Forms.GroupBox
	Public WithEvents lstKeys As System.Windows.Forms.ListBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txtService As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomServices))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frmInfo = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtSTATUS = New System.Windows.Forms.TextBox
        Me.txtKey = New System.Windows.Forms.TextBox
        Me.cboMasterList = New System.Windows.Forms.ComboBox
        Me.lstMasterItems = New System.Windows.Forms.ListBox
        Me.fraService = New System.Windows.Forms.GroupBox
        Me.cboService = New System.Windows.Forms.ComboBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cboFromLast = New System.Windows.Forms.ComboBox
        Me.chkRepeatDist = New System.Windows.Forms.CheckBox
        Me._txtService_3 = New System.Windows.Forms.TextBox
        Me.chkRepeatTime = New System.Windows.Forms.CheckBox
        Me._txtService_5 = New System.Windows.Forms.TextBox
        Me.cboRepeatUnits = New System.Windows.Forms.ComboBox
        Me._txtService_8 = New System.Windows.Forms.TextBox
        Me.lblRepeatFrom = New System.Windows.Forms.Label
        Me.lblRepeatDist = New System.Windows.Forms.Label
        Me.lblService = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.lstKeys = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtService = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdNew = New System.Windows.Forms.ToolStripButton
        Me.cmdEdit = New System.Windows.Forms.ToolStripButton
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton
        Me.frmInfo.SuspendLayout()
        Me.fraService.SuspendLayout()
        CType(Me.txtService, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmInfo
        '
        Me.frmInfo.BackColor = System.Drawing.SystemColors.Control
        Me.frmInfo.Controls.Add(Me.Label2)
        Me.frmInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmInfo.Location = New System.Drawing.Point(177, 232)
        Me.frmInfo.Name = "frmInfo"
        Me.frmInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmInfo.Size = New System.Drawing.Size(268, 74)
        Me.frmInfo.TabIndex = 25
        Me.frmInfo.TabStop = False
        Me.frmInfo.Text = "Information"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(255, 55)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Repeat intervals for service items will be used from the master list of services, " & _
            "unless a service item is customized for a vehicle using this dialog box."
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(8, 312)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(49, 26)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "OK"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'txtSTATUS
        '
        Me.txtSTATUS.AcceptsReturn = True
        Me.txtSTATUS.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSTATUS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSTATUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTATUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSTATUS.Location = New System.Drawing.Point(133, 316)
        Me.txtSTATUS.MaxLength = 20
        Me.txtSTATUS.Name = "txtSTATUS"
        Me.txtSTATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSTATUS.Size = New System.Drawing.Size(71, 20)
        Me.txtSTATUS.TabIndex = 15
        Me.txtSTATUS.Tag = "hidden"
        Me.txtSTATUS.Text = "txtSTATUS"
        Me.txtSTATUS.Visible = False
        '
        'txtKey
        '
        Me.txtKey.AcceptsReturn = True
        Me.txtKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKey.Location = New System.Drawing.Point(78, 316)
        Me.txtKey.MaxLength = 100
        Me.txtKey.Name = "txtKey"
        Me.txtKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKey.Size = New System.Drawing.Size(49, 20)
        Me.txtKey.TabIndex = 13
        Me.txtKey.Tag = "hidden"
        Me.txtKey.Text = "txtKey"
        Me.txtKey.Visible = False
        '
        'cboMasterList
        '
        Me.cboMasterList.BackColor = System.Drawing.SystemColors.Window
        Me.cboMasterList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMasterList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMasterList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMasterList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboMasterList.Location = New System.Drawing.Point(8, 33)
        Me.cboMasterList.Name = "cboMasterList"
        Me.cboMasterList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMasterList.Size = New System.Drawing.Size(160, 22)
        Me.cboMasterList.TabIndex = 7
        '
        'lstMasterItems
        '
        Me.lstMasterItems.BackColor = System.Drawing.SystemColors.Window
        Me.lstMasterItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMasterItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMasterItems.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMasterItems.ItemHeight = 14
        Me.lstMasterItems.Location = New System.Drawing.Point(8, 78)
        Me.lstMasterItems.Name = "lstMasterItems"
        Me.lstMasterItems.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMasterItems.Size = New System.Drawing.Size(160, 228)
        Me.lstMasterItems.TabIndex = 8
        '
        'fraService
        '
        Me.fraService.BackColor = System.Drawing.SystemColors.Control
        Me.fraService.Controls.Add(Me.cboService)
        Me.fraService.Controls.Add(Me.cmdSave)
        Me.fraService.Controls.Add(Me.cmdCancel)
        Me.fraService.Controls.Add(Me.cboFromLast)
        Me.fraService.Controls.Add(Me.chkRepeatDist)
        Me.fraService.Controls.Add(Me._txtService_3)
        Me.fraService.Controls.Add(Me.chkRepeatTime)
        Me.fraService.Controls.Add(Me._txtService_5)
        Me.fraService.Controls.Add(Me.cboRepeatUnits)
        Me.fraService.Controls.Add(Me._txtService_8)
        Me.fraService.Controls.Add(Me.lblRepeatFrom)
        Me.fraService.Controls.Add(Me.lblRepeatDist)
        Me.fraService.Controls.Add(Me.lblService)
        Me.fraService.Controls.Add(Me.lblNotes)
        Me.fraService.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraService.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraService.Location = New System.Drawing.Point(177, 28)
        Me.fraService.Name = "fraService"
        Me.fraService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraService.Size = New System.Drawing.Size(268, 198)
        Me.fraService.TabIndex = 16
        Me.fraService.TabStop = False
        Me.fraService.Text = "Customized Service:"
        '
        'cboService
        '
        Me.cboService.BackColor = System.Drawing.SystemColors.Window
        Me.cboService.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboService.Enabled = False
        Me.cboService.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboService.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboService.Location = New System.Drawing.Point(65, 20)
        Me.cboService.Name = "cboService"
        Me.cboService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboService.Size = New System.Drawing.Size(196, 22)
        Me.cboService.TabIndex = 24
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(156, 162)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(49, 26)
        Me.cmdSave.TabIndex = 23
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        Me.cmdSave.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(211, 162)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(49, 26)
        Me.cmdCancel.TabIndex = 22
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        Me.cmdCancel.Visible = False
        '
        'cboFromLast
        '
        Me.cboFromLast.BackColor = System.Drawing.SystemColors.Window
        Me.cboFromLast.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFromLast.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromLast.Enabled = False
        Me.cboFromLast.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFromLast.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFromLast.Items.AddRange(New Object() {"scheduled", "actual"})
        Me.cboFromLast.Location = New System.Drawing.Point(160, 95)
        Me.cboFromLast.Name = "cboFromLast"
        Me.cboFromLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFromLast.Size = New System.Drawing.Size(101, 22)
        Me.cboFromLast.TabIndex = 5
        '
        'chkRepeatDist
        '
        Me.chkRepeatDist.BackColor = System.Drawing.SystemColors.Control
        Me.chkRepeatDist.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRepeatDist.Enabled = False
        Me.chkRepeatDist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepeatDist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepeatDist.Location = New System.Drawing.Point(65, 45)
        Me.chkRepeatDist.Name = "chkRepeatDist"
        Me.chkRepeatDist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRepeatDist.Size = New System.Drawing.Size(91, 21)
        Me.chkRepeatDist.TabIndex = 0
        Me.chkRepeatDist.Text = "Repeat every"
        Me.chkRepeatDist.UseVisualStyleBackColor = False
        '
        '_txtService_3
        '
        Me._txtService_3.AcceptsReturn = True
        Me._txtService_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtService_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtService_3.Enabled = False
        Me._txtService_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtService_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtService.SetIndex(Me._txtService_3, CType(3, Short))
        Me._txtService_3.Location = New System.Drawing.Point(160, 45)
        Me._txtService_3.MaxLength = 6
        Me._txtService_3.Name = "_txtService_3"
        Me._txtService_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtService_3.Size = New System.Drawing.Size(51, 20)
        Me._txtService_3.TabIndex = 1
        Me._txtService_3.Text = "300"
        '
        'chkRepeatTime
        '
        Me.chkRepeatTime.BackColor = System.Drawing.SystemColors.Control
        Me.chkRepeatTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRepeatTime.Enabled = False
        Me.chkRepeatTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepeatTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepeatTime.Location = New System.Drawing.Point(65, 70)
        Me.chkRepeatTime.Name = "chkRepeatTime"
        Me.chkRepeatTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRepeatTime.Size = New System.Drawing.Size(86, 21)
        Me.chkRepeatTime.TabIndex = 2
        Me.chkRepeatTime.Text = "Repeat every"
        Me.chkRepeatTime.UseVisualStyleBackColor = False
        '
        '_txtService_5
        '
        Me._txtService_5.AcceptsReturn = True
        Me._txtService_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtService_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtService_5.Enabled = False
        Me._txtService_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtService_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtService.SetIndex(Me._txtService_5, CType(5, Short))
        Me._txtService_5.Location = New System.Drawing.Point(160, 70)
        Me._txtService_5.MaxLength = 4
        Me._txtService_5.Name = "_txtService_5"
        Me._txtService_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtService_5.Size = New System.Drawing.Size(31, 20)
        Me._txtService_5.TabIndex = 3
        Me._txtService_5.Text = "14"
        '
        'cboRepeatUnits
        '
        Me.cboRepeatUnits.BackColor = System.Drawing.SystemColors.Window
        Me.cboRepeatUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRepeatUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRepeatUnits.Enabled = False
        Me.cboRepeatUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRepeatUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRepeatUnits.Items.AddRange(New Object() {"days", "weeks", "months"})
        Me.cboRepeatUnits.Location = New System.Drawing.Point(195, 70)
        Me.cboRepeatUnits.Name = "cboRepeatUnits"
        Me.cboRepeatUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRepeatUnits.Size = New System.Drawing.Size(66, 22)
        Me.cboRepeatUnits.TabIndex = 4
        '
        '_txtService_8
        '
        Me._txtService_8.AcceptsReturn = True
        Me._txtService_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtService_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtService_8.Enabled = False
        Me._txtService_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtService_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtService.SetIndex(Me._txtService_8, CType(8, Short))
        Me._txtService_8.Location = New System.Drawing.Point(65, 120)
        Me._txtService_8.MaxLength = 2000
        Me._txtService_8.Name = "_txtService_8"
        Me._txtService_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtService_8.Size = New System.Drawing.Size(195, 20)
        Me._txtService_8.TabIndex = 6
        '
        'lblRepeatFrom
        '
        Me.lblRepeatFrom.BackColor = System.Drawing.SystemColors.Control
        Me.lblRepeatFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRepeatFrom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepeatFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepeatFrom.Location = New System.Drawing.Point(60, 100)
        Me.lblRepeatFrom.Name = "lblRepeatFrom"
        Me.lblRepeatFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRepeatFrom.Size = New System.Drawing.Size(98, 15)
        Me.lblRepeatFrom.TabIndex = 20
        Me.lblRepeatFrom.Text = "Repeat from last:"
        Me.lblRepeatFrom.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRepeatDist
        '
        Me.lblRepeatDist.BackColor = System.Drawing.SystemColors.Control
        Me.lblRepeatDist.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRepeatDist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepeatDist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepeatDist.Location = New System.Drawing.Point(215, 47)
        Me.lblRepeatDist.Name = "lblRepeatDist"
        Me.lblRepeatDist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRepeatDist.Size = New System.Drawing.Size(36, 16)
        Me.lblRepeatDist.TabIndex = 19
        Me.lblRepeatDist.Text = "miles"
        '
        'lblService
        '
        Me.lblService.BackColor = System.Drawing.SystemColors.Control
        Me.lblService.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblService.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblService.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblService.Location = New System.Drawing.Point(10, 25)
        Me.lblService.Name = "lblService"
        Me.lblService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblService.Size = New System.Drawing.Size(53, 15)
        Me.lblService.TabIndex = 18
        Me.lblService.Text = "Service:"
        Me.lblService.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNotes
        '
        Me.lblNotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblNotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNotes.Location = New System.Drawing.Point(13, 120)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNotes.Size = New System.Drawing.Size(50, 15)
        Me.lblNotes.TabIndex = 17
        Me.lblNotes.Text = "Notes:"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstKeys
        '
        Me.lstKeys.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstKeys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstKeys.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstKeys.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstKeys.ItemHeight = 14
        Me.lstKeys.Location = New System.Drawing.Point(72, 43)
        Me.lstKeys.Name = "lstKeys"
        Me.lstKeys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstKeys.Size = New System.Drawing.Size(113, 18)
        Me.lstKeys.TabIndex = 27
        Me.lstKeys.Tag = "hidden"
        Me.lstKeys.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(156, 16)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Customized Services:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowMerge = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNew, Me.cmdEdit, Me.cmdDelete})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(455, 25)
        Me.ToolStrip1.TabIndex = 28
        Me.ToolStrip1.Text = "View"
        '
        'cmdNew
        '
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(51, 22)
        Me.cmdNew.Text = "New"
        '
        'cmdEdit
        '
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(47, 22)
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.ToolTipText = "Edit Selected Item"
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 22)
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.ToolTipText = "Delete Selected Item"
        '
        'frmCustomServices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Text = "Setup Custom Services"
        Me.ClientSize = New System.Drawing.Size(455, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.frmInfo)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.txtSTATUS)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.cboMasterList)
        Me.Controls.Add(Me.lstMasterItems)
        Me.Controls.Add(Me.lstKeys)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fraService)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomServices"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.frmInfo.ResumeLayout(False)
        Me.fraService.ResumeLayout(False)
        Me.fraService.PerformLayout()
        CType(Me.txtService, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents cmdEdit As System.Windows.Forms.ToolStripButton
	Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNew As System.Windows.Forms.ToolStripButton
#End Region 
End Class
