<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditMaster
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
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents txtSTATUS As System.Windows.Forms.TextBox
	Public WithEvents txtKey As System.Windows.Forms.TextBox
	Public WithEvents cboMasterList As System.Windows.Forms.ComboBox
	Public WithEvents lstMasterItems As System.Windows.Forms.ListBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents txtVehID As System.Windows.Forms.TextBox
	Public WithEvents cboFuel As System.Windows.Forms.ComboBox
	Public WithEvents cboOil As System.Windows.Forms.ComboBox
	Public WithEvents txtVTires As System.Windows.Forms.TextBox
	Public WithEvents txtVPlate As System.Windows.Forms.TextBox
	Public WithEvents txtVVin As System.Windows.Forms.TextBox
	Public WithEvents txtVYear As System.Windows.Forms.TextBox
	Public WithEvents txtVNotes As System.Windows.Forms.TextBox
	Public WithEvents txtVMake As System.Windows.Forms.TextBox
	Public WithEvents txtVName As System.Windows.Forms.TextBox
	Public WithEvents txtVOdo As System.Windows.Forms.TextBox
	Public WithEvents txtVModel As System.Windows.Forms.TextBox
	Public WithEvents _lblText_4 As System.Windows.Forms.Label
	Public WithEvents _lblText_3 As System.Windows.Forms.Label
	Public WithEvents _lblText_2 As System.Windows.Forms.Label
	Public WithEvents _lblText_1 As System.Windows.Forms.Label
	Public WithEvents _lblText_0 As System.Windows.Forms.Label
	Public WithEvents _lblText_25 As System.Windows.Forms.Label
	Public WithEvents _lblText_26 As System.Windows.Forms.Label
	Public WithEvents _lblText_34 As System.Windows.Forms.Label
	Public WithEvents _lblText_38 As System.Windows.Forms.Label
	Public WithEvents _lblText_39 As System.Windows.Forms.Label
	Public WithEvents _lblText_40 As System.Windows.Forms.Label
	Public WithEvents frmVehicle As System.Windows.Forms.GroupBox
	Public WithEvents cboFromLast As System.Windows.Forms.ComboBox
	Public WithEvents chkRepeatDist As System.Windows.Forms.CheckBox
	Public WithEvents txtSDist As System.Windows.Forms.TextBox
	Public WithEvents chkRepeatTime As System.Windows.Forms.CheckBox
	Public WithEvents txtSTime As System.Windows.Forms.TextBox
	Public WithEvents cboRepeatUnits As System.Windows.Forms.ComboBox
	Public WithEvents txtSName As System.Windows.Forms.TextBox
	Public WithEvents txtSNotes As System.Windows.Forms.TextBox
	Public WithEvents _lblMasterB_5 As System.Windows.Forms.Label
	Public WithEvents lblRepeatDist As System.Windows.Forms.Label
	Public WithEvents _lblMasterB_7 As System.Windows.Forms.Label
	Public WithEvents _lblMasterB_4 As System.Windows.Forms.Label
	Public WithEvents frmServices As System.Windows.Forms.GroupBox
	Public WithEvents txtNotes As System.Windows.Forms.TextBox
	Public WithEvents txtAddress As System.Windows.Forms.TextBox
	Public WithEvents txtPhone As System.Windows.Forms.TextBox
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents _lblMasterB_3 As System.Windows.Forms.Label
	Public WithEvents _lblMasterB_2 As System.Windows.Forms.Label
	Public WithEvents _lblMasterB_1 As System.Windows.Forms.Label
	Public WithEvents _lblMasterB_0 As System.Windows.Forms.Label
	Public WithEvents frmVendor As System.Windows.Forms.GroupBox
	Public WithEvents txtMaster1 As System.Windows.Forms.TextBox
	Public WithEvents lblMasterA As System.Windows.Forms.Label
	Public WithEvents frmOil As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditMaster))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdClose = New System.Windows.Forms.Button
    Me.txtSTATUS = New System.Windows.Forms.TextBox
    Me.txtKey = New System.Windows.Forms.TextBox
    Me.cboMasterList = New System.Windows.Forms.ComboBox
    Me.lstMasterItems = New System.Windows.Forms.ListBox
    Me.frmVehicle = New System.Windows.Forms.GroupBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.txtVIns = New System.Windows.Forms.TextBox
    Me.Command1 = New System.Windows.Forms.Button
    Me.txtVehID = New System.Windows.Forms.TextBox
    Me.cboFuel = New System.Windows.Forms.ComboBox
    Me.cboOil = New System.Windows.Forms.ComboBox
    Me.txtVTires = New System.Windows.Forms.TextBox
    Me.txtVPlate = New System.Windows.Forms.TextBox
    Me.txtVVin = New System.Windows.Forms.TextBox
    Me.txtVYear = New System.Windows.Forms.TextBox
    Me.txtVNotes = New System.Windows.Forms.TextBox
    Me.txtVMake = New System.Windows.Forms.TextBox
    Me.txtVName = New System.Windows.Forms.TextBox
    Me.txtVOdo = New System.Windows.Forms.TextBox
    Me.txtVModel = New System.Windows.Forms.TextBox
    Me._lblText_4 = New System.Windows.Forms.Label
    Me._lblText_3 = New System.Windows.Forms.Label
    Me._lblText_2 = New System.Windows.Forms.Label
    Me._lblText_1 = New System.Windows.Forms.Label
    Me._lblText_0 = New System.Windows.Forms.Label
    Me._lblText_25 = New System.Windows.Forms.Label
    Me._lblText_26 = New System.Windows.Forms.Label
    Me._lblText_34 = New System.Windows.Forms.Label
    Me._lblText_38 = New System.Windows.Forms.Label
    Me._lblText_39 = New System.Windows.Forms.Label
    Me._lblText_40 = New System.Windows.Forms.Label
    Me.frmServices = New System.Windows.Forms.GroupBox
    Me.cboFromLast = New System.Windows.Forms.ComboBox
    Me.chkRepeatDist = New System.Windows.Forms.CheckBox
    Me.txtSDist = New System.Windows.Forms.TextBox
    Me.chkRepeatTime = New System.Windows.Forms.CheckBox
    Me.txtSTime = New System.Windows.Forms.TextBox
    Me.cboRepeatUnits = New System.Windows.Forms.ComboBox
    Me.txtSName = New System.Windows.Forms.TextBox
    Me.txtSNotes = New System.Windows.Forms.TextBox
    Me._lblMasterB_5 = New System.Windows.Forms.Label
    Me.lblRepeatDist = New System.Windows.Forms.Label
    Me._lblMasterB_7 = New System.Windows.Forms.Label
    Me._lblMasterB_4 = New System.Windows.Forms.Label
    Me.frmVendor = New System.Windows.Forms.GroupBox
    Me.txtNotes = New System.Windows.Forms.TextBox
    Me.txtAddress = New System.Windows.Forms.TextBox
    Me.txtPhone = New System.Windows.Forms.TextBox
    Me.txtName = New System.Windows.Forms.TextBox
    Me._lblMasterB_3 = New System.Windows.Forms.Label
    Me._lblMasterB_2 = New System.Windows.Forms.Label
    Me._lblMasterB_1 = New System.Windows.Forms.Label
    Me._lblMasterB_0 = New System.Windows.Forms.Label
    Me.frmOil = New System.Windows.Forms.GroupBox
    Me.txtMaster1 = New System.Windows.Forms.TextBox
    Me.lblMasterA = New System.Windows.Forms.Label
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
    Me.menuNew = New System.Windows.Forms.ToolStripButton
    Me.menuEdit = New System.Windows.Forms.ToolStripButton
    Me.menuDelete = New System.Windows.Forms.ToolStripButton
    Me.mnuClearList = New System.Windows.Forms.ToolStripButton
    Me.menuSep1 = New System.Windows.Forms.ToolStripSeparator
    Me.cmdSave = New System.Windows.Forms.ToolStripButton
    Me.cmdCancel = New System.Windows.Forms.ToolStripButton
    Me.fraMaster = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
    Me.txtRECID = New System.Windows.Forms.TextBox
    Me.frmVehicle.SuspendLayout()
    Me.frmServices.SuspendLayout()
    Me.frmVendor.SuspendLayout()
    Me.frmOil.SuspendLayout()
    Me.ToolStrip1.SuspendLayout()
    CType(Me.fraMaster, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'cmdClose
    '
    Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
    Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdClose.Location = New System.Drawing.Point(14, 353)
    Me.cmdClose.Name = "cmdClose"
    Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdClose.Size = New System.Drawing.Size(49, 26)
    Me.cmdClose.TabIndex = 3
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
    Me.txtSTATUS.Location = New System.Drawing.Point(100, 369)
    Me.txtSTATUS.MaxLength = 20
    Me.txtSTATUS.Name = "txtSTATUS"
    Me.txtSTATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtSTATUS.Size = New System.Drawing.Size(71, 20)
    Me.txtSTATUS.TabIndex = 35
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
    Me.txtKey.Location = New System.Drawing.Point(100, 348)
    Me.txtKey.MaxLength = 100
    Me.txtKey.Name = "txtKey"
    Me.txtKey.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtKey.Size = New System.Drawing.Size(71, 20)
    Me.txtKey.TabIndex = 33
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
    Me.cboMasterList.Items.AddRange(New Object() {"Vehicle List", "Oil Grade List", "Fuel Grade List", "Vendor List", "Payment Type List", "Category List", "For List", "Destination List", "Why List", "Default Services List"})
    Me.cboMasterList.Location = New System.Drawing.Point(11, 30)
    Me.cboMasterList.Name = "cboMasterList"
    Me.cboMasterList.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboMasterList.Size = New System.Drawing.Size(160, 22)
    Me.cboMasterList.TabIndex = 1
    '
    'lstMasterItems
    '
    Me.lstMasterItems.BackColor = System.Drawing.SystemColors.Window
    Me.lstMasterItems.Cursor = System.Windows.Forms.Cursors.Default
    Me.lstMasterItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstMasterItems.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lstMasterItems.ItemHeight = 14
    Me.lstMasterItems.Location = New System.Drawing.Point(11, 58)
    Me.lstMasterItems.Name = "lstMasterItems"
    Me.lstMasterItems.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lstMasterItems.Size = New System.Drawing.Size(160, 284)
    Me.lstMasterItems.TabIndex = 2
    '
    'frmVehicle
    '
    Me.frmVehicle.BackColor = System.Drawing.SystemColors.Control
    Me.frmVehicle.Controls.Add(Me.Label1)
    Me.frmVehicle.Controls.Add(Me.txtVIns)
    Me.frmVehicle.Controls.Add(Me.Command1)
    Me.frmVehicle.Controls.Add(Me.txtVehID)
    Me.frmVehicle.Controls.Add(Me.cboFuel)
    Me.frmVehicle.Controls.Add(Me.cboOil)
    Me.frmVehicle.Controls.Add(Me.txtVTires)
    Me.frmVehicle.Controls.Add(Me.txtVPlate)
    Me.frmVehicle.Controls.Add(Me.txtVVin)
    Me.frmVehicle.Controls.Add(Me.txtVYear)
    Me.frmVehicle.Controls.Add(Me.txtVNotes)
    Me.frmVehicle.Controls.Add(Me.txtVMake)
    Me.frmVehicle.Controls.Add(Me.txtVName)
    Me.frmVehicle.Controls.Add(Me.txtVOdo)
    Me.frmVehicle.Controls.Add(Me.txtVModel)
    Me.frmVehicle.Controls.Add(Me._lblText_4)
    Me.frmVehicle.Controls.Add(Me._lblText_3)
    Me.frmVehicle.Controls.Add(Me._lblText_2)
    Me.frmVehicle.Controls.Add(Me._lblText_1)
    Me.frmVehicle.Controls.Add(Me._lblText_0)
    Me.frmVehicle.Controls.Add(Me._lblText_25)
    Me.frmVehicle.Controls.Add(Me._lblText_26)
    Me.frmVehicle.Controls.Add(Me._lblText_34)
    Me.frmVehicle.Controls.Add(Me._lblText_38)
    Me.frmVehicle.Controls.Add(Me._lblText_39)
    Me.frmVehicle.Controls.Add(Me._lblText_40)
    Me.frmVehicle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frmVehicle.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frmVehicle.Location = New System.Drawing.Point(181, 28)
    Me.frmVehicle.Name = "frmVehicle"
    Me.frmVehicle.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.frmVehicle.Size = New System.Drawing.Size(318, 351)
    Me.frmVehicle.TabIndex = 36
    Me.frmVehicle.TabStop = False
    Me.frmVehicle.Text = "Vehicle List"
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(6, 249)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(71, 15)
    Me.Label1.TabIndex = 50
    Me.Label1.Text = "Insurance:"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'txtVIns
    '
    Me.txtVIns.AcceptsReturn = True
    Me.txtVIns.BackColor = System.Drawing.SystemColors.Window
    Me.txtVIns.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVIns.Enabled = False
    Me.txtVIns.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVIns.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVIns.Location = New System.Drawing.Point(80, 246)
    Me.txtVIns.MaxLength = 100
    Me.txtVIns.Name = "txtVIns"
    Me.txtVIns.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVIns.Size = New System.Drawing.Size(230, 20)
    Me.txtVIns.TabIndex = 13
    '
    'Command1
    '
    Me.Command1.BackColor = System.Drawing.SystemColors.Control
    Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Command1.Location = New System.Drawing.Point(80, 320)
    Me.Command1.Name = "Command1"
    Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Command1.Size = New System.Drawing.Size(149, 21)
    Me.Command1.TabIndex = 15
    Me.Command1.Text = "Customize Services"
    Me.Command1.UseVisualStyleBackColor = False
    '
    'txtVehID
    '
    Me.txtVehID.AcceptsReturn = True
    Me.txtVehID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtVehID.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVehID.Enabled = False
    Me.txtVehID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVehID.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVehID.Location = New System.Drawing.Point(151, 46)
    Me.txtVehID.MaxLength = 200
    Me.txtVehID.Name = "txtVehID"
    Me.txtVehID.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVehID.Size = New System.Drawing.Size(159, 20)
    Me.txtVehID.TabIndex = 48
    Me.txtVehID.Visible = False
    '
    'cboFuel
    '
    Me.cboFuel.BackColor = System.Drawing.SystemColors.Window
    Me.cboFuel.Cursor = System.Windows.Forms.Cursors.Default
    Me.cboFuel.Enabled = False
    Me.cboFuel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboFuel.ForeColor = System.Drawing.SystemColors.WindowText
    Me.cboFuel.Location = New System.Drawing.Point(80, 195)
    Me.cboFuel.MaxLength = 50
    Me.cboFuel.Name = "cboFuel"
    Me.cboFuel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboFuel.Size = New System.Drawing.Size(86, 22)
    Me.cboFuel.TabIndex = 10
    '
    'cboOil
    '
    Me.cboOil.BackColor = System.Drawing.SystemColors.Window
    Me.cboOil.Cursor = System.Windows.Forms.Cursors.Default
    Me.cboOil.Enabled = False
    Me.cboOil.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboOil.ForeColor = System.Drawing.SystemColors.WindowText
    Me.cboOil.Location = New System.Drawing.Point(225, 195)
    Me.cboOil.MaxLength = 50
    Me.cboOil.Name = "cboOil"
    Me.cboOil.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboOil.Size = New System.Drawing.Size(86, 22)
    Me.cboOil.TabIndex = 11
    '
    'txtVTires
    '
    Me.txtVTires.AcceptsReturn = True
    Me.txtVTires.BackColor = System.Drawing.SystemColors.Window
    Me.txtVTires.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVTires.Enabled = False
    Me.txtVTires.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVTires.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVTires.Location = New System.Drawing.Point(80, 220)
    Me.txtVTires.MaxLength = 100
    Me.txtVTires.Name = "txtVTires"
    Me.txtVTires.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVTires.Size = New System.Drawing.Size(230, 20)
    Me.txtVTires.TabIndex = 12
    '
    'txtVPlate
    '
    Me.txtVPlate.AcceptsReturn = True
    Me.txtVPlate.BackColor = System.Drawing.SystemColors.Window
    Me.txtVPlate.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVPlate.Enabled = False
    Me.txtVPlate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVPlate.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVPlate.Location = New System.Drawing.Point(80, 170)
    Me.txtVPlate.MaxLength = 20
    Me.txtVPlate.Name = "txtVPlate"
    Me.txtVPlate.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVPlate.Size = New System.Drawing.Size(110, 20)
    Me.txtVPlate.TabIndex = 9
    '
    'txtVVin
    '
    Me.txtVVin.AcceptsReturn = True
    Me.txtVVin.BackColor = System.Drawing.SystemColors.Window
    Me.txtVVin.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVVin.Enabled = False
    Me.txtVVin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVVin.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVVin.Location = New System.Drawing.Point(80, 145)
    Me.txtVVin.MaxLength = 20
    Me.txtVVin.Name = "txtVVin"
    Me.txtVVin.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVVin.Size = New System.Drawing.Size(160, 20)
    Me.txtVVin.TabIndex = 8
    '
    'txtVYear
    '
    Me.txtVYear.AcceptsReturn = True
    Me.txtVYear.BackColor = System.Drawing.SystemColors.Window
    Me.txtVYear.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVYear.Enabled = False
    Me.txtVYear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVYear.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVYear.Location = New System.Drawing.Point(80, 45)
    Me.txtVYear.MaxLength = 5
    Me.txtVYear.Name = "txtVYear"
    Me.txtVYear.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVYear.Size = New System.Drawing.Size(65, 20)
    Me.txtVYear.TabIndex = 4
    '
    'txtVNotes
    '
    Me.txtVNotes.AcceptsReturn = True
    Me.txtVNotes.BackColor = System.Drawing.SystemColors.Window
    Me.txtVNotes.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVNotes.Enabled = False
    Me.txtVNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVNotes.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVNotes.Location = New System.Drawing.Point(80, 272)
    Me.txtVNotes.MaxLength = 2000
    Me.txtVNotes.Multiline = True
    Me.txtVNotes.Name = "txtVNotes"
    Me.txtVNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVNotes.Size = New System.Drawing.Size(230, 43)
    Me.txtVNotes.TabIndex = 14
    '
    'txtVMake
    '
    Me.txtVMake.AcceptsReturn = True
    Me.txtVMake.BackColor = System.Drawing.SystemColors.Window
    Me.txtVMake.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVMake.Enabled = False
    Me.txtVMake.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVMake.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVMake.Location = New System.Drawing.Point(80, 70)
    Me.txtVMake.MaxLength = 50
    Me.txtVMake.Name = "txtVMake"
    Me.txtVMake.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVMake.Size = New System.Drawing.Size(160, 20)
    Me.txtVMake.TabIndex = 5
    '
    'txtVName
    '
    Me.txtVName.AcceptsReturn = True
    Me.txtVName.BackColor = System.Drawing.SystemColors.Window
    Me.txtVName.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVName.Enabled = False
    Me.txtVName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVName.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVName.Location = New System.Drawing.Point(80, 20)
    Me.txtVName.MaxLength = 100
    Me.txtVName.Name = "txtVName"
    Me.txtVName.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVName.Size = New System.Drawing.Size(230, 20)
    Me.txtVName.TabIndex = 3
    '
    'txtVOdo
    '
    Me.txtVOdo.AcceptsReturn = True
    Me.txtVOdo.BackColor = System.Drawing.SystemColors.Window
    Me.txtVOdo.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVOdo.Enabled = False
    Me.txtVOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVOdo.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVOdo.Location = New System.Drawing.Point(80, 120)
    Me.txtVOdo.MaxLength = 10
    Me.txtVOdo.Name = "txtVOdo"
    Me.txtVOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVOdo.Size = New System.Drawing.Size(110, 20)
    Me.txtVOdo.TabIndex = 7
    '
    'txtVModel
    '
    Me.txtVModel.AcceptsReturn = True
    Me.txtVModel.BackColor = System.Drawing.SystemColors.Window
    Me.txtVModel.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtVModel.Enabled = False
    Me.txtVModel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVModel.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtVModel.Location = New System.Drawing.Point(80, 95)
    Me.txtVModel.MaxLength = 50
    Me.txtVModel.Name = "txtVModel"
    Me.txtVModel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtVModel.Size = New System.Drawing.Size(160, 20)
    Me.txtVModel.TabIndex = 6
    '
    '_lblText_4
    '
    Me._lblText_4.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_4.Location = New System.Drawing.Point(152, 200)
    Me._lblText_4.Name = "_lblText_4"
    Me._lblText_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_4.Size = New System.Drawing.Size(71, 15)
    Me._lblText_4.TabIndex = 47
    Me._lblText_4.Text = "Oil:"
    Me._lblText_4.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_3
    '
    Me._lblText_3.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_3.Location = New System.Drawing.Point(7, 200)
    Me._lblText_3.Name = "_lblText_3"
    Me._lblText_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_3.Size = New System.Drawing.Size(71, 15)
    Me._lblText_3.TabIndex = 46
    Me._lblText_3.Text = "Fuel:"
    Me._lblText_3.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_2
    '
    Me._lblText_2.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_2.Location = New System.Drawing.Point(7, 225)
    Me._lblText_2.Name = "_lblText_2"
    Me._lblText_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_2.Size = New System.Drawing.Size(71, 15)
    Me._lblText_2.TabIndex = 45
    Me._lblText_2.Text = "Tires:"
    Me._lblText_2.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_1
    '
    Me._lblText_1.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_1.Location = New System.Drawing.Point(7, 175)
    Me._lblText_1.Name = "_lblText_1"
    Me._lblText_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_1.Size = New System.Drawing.Size(71, 15)
    Me._lblText_1.TabIndex = 44
    Me._lblText_1.Text = "Plate:"
    Me._lblText_1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_0
    '
    Me._lblText_0.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_0.Location = New System.Drawing.Point(17, 150)
    Me._lblText_0.Name = "_lblText_0"
    Me._lblText_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_0.Size = New System.Drawing.Size(61, 15)
    Me._lblText_0.TabIndex = 43
    Me._lblText_0.Text = "VIN #:"
    Me._lblText_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_25
    '
    Me._lblText_25.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_25.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_25.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_25.Location = New System.Drawing.Point(13, 100)
    Me._lblText_25.Name = "_lblText_25"
    Me._lblText_25.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_25.Size = New System.Drawing.Size(65, 15)
    Me._lblText_25.TabIndex = 42
    Me._lblText_25.Text = "Model:"
    Me._lblText_25.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_26
    '
    Me._lblText_26.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_26.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_26.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_26.Location = New System.Drawing.Point(15, 75)
    Me._lblText_26.Name = "_lblText_26"
    Me._lblText_26.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_26.Size = New System.Drawing.Size(63, 15)
    Me._lblText_26.TabIndex = 41
    Me._lblText_26.Text = "Make:"
    Me._lblText_26.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_34
    '
    Me._lblText_34.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_34.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_34.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_34.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_34.Location = New System.Drawing.Point(13, 50)
    Me._lblText_34.Name = "_lblText_34"
    Me._lblText_34.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_34.Size = New System.Drawing.Size(65, 15)
    Me._lblText_34.TabIndex = 40
    Me._lblText_34.Text = "Year:"
    Me._lblText_34.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_38
    '
    Me._lblText_38.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_38.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_38.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_38.Location = New System.Drawing.Point(12, 125)
    Me._lblText_38.Name = "_lblText_38"
    Me._lblText_38.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_38.Size = New System.Drawing.Size(66, 15)
    Me._lblText_38.TabIndex = 39
    Me._lblText_38.Text = "Odometer:"
    Me._lblText_38.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_39
    '
    Me._lblText_39.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_39.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_39.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_39.Location = New System.Drawing.Point(25, 25)
    Me._lblText_39.Name = "_lblText_39"
    Me._lblText_39.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_39.Size = New System.Drawing.Size(53, 15)
    Me._lblText_39.TabIndex = 38
    Me._lblText_39.Text = "Name:"
    Me._lblText_39.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblText_40
    '
    Me._lblText_40.BackColor = System.Drawing.SystemColors.Control
    Me._lblText_40.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblText_40.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblText_40.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblText_40.Location = New System.Drawing.Point(15, 272)
    Me._lblText_40.Name = "_lblText_40"
    Me._lblText_40.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblText_40.Size = New System.Drawing.Size(63, 15)
    Me._lblText_40.TabIndex = 37
    Me._lblText_40.Text = "Notes:"
    Me._lblText_40.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'frmServices
    '
    Me.frmServices.BackColor = System.Drawing.SystemColors.Control
    Me.frmServices.Controls.Add(Me.cboFromLast)
    Me.frmServices.Controls.Add(Me.chkRepeatDist)
    Me.frmServices.Controls.Add(Me.txtSDist)
    Me.frmServices.Controls.Add(Me.chkRepeatTime)
    Me.frmServices.Controls.Add(Me.txtSTime)
    Me.frmServices.Controls.Add(Me.cboRepeatUnits)
    Me.frmServices.Controls.Add(Me.txtSName)
    Me.frmServices.Controls.Add(Me.txtSNotes)
    Me.frmServices.Controls.Add(Me._lblMasterB_5)
    Me.frmServices.Controls.Add(Me.lblRepeatDist)
    Me.frmServices.Controls.Add(Me._lblMasterB_7)
    Me.frmServices.Controls.Add(Me._lblMasterB_4)
    Me.frmServices.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frmServices.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frmServices.Location = New System.Drawing.Point(181, 28)
    Me.frmServices.Name = "frmServices"
    Me.frmServices.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.frmServices.Size = New System.Drawing.Size(318, 351)
    Me.frmServices.TabIndex = 56
    Me.frmServices.TabStop = False
    Me.frmServices.Text = "Default Services List:"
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
    Me.cboFromLast.Location = New System.Drawing.Point(180, 95)
    Me.cboFromLast.Name = "cboFromLast"
    Me.cboFromLast.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboFromLast.Size = New System.Drawing.Size(101, 22)
    Me.cboFromLast.TabIndex = 6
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
    Me.chkRepeatDist.Size = New System.Drawing.Size(113, 21)
    Me.chkRepeatDist.TabIndex = 1
    Me.chkRepeatDist.Text = "Repeat every"
    Me.chkRepeatDist.UseVisualStyleBackColor = False
    '
    'txtSDist
    '
    Me.txtSDist.AcceptsReturn = True
    Me.txtSDist.BackColor = System.Drawing.SystemColors.Window
    Me.txtSDist.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtSDist.Enabled = False
    Me.txtSDist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSDist.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtSDist.Location = New System.Drawing.Point(180, 45)
    Me.txtSDist.MaxLength = 6
    Me.txtSDist.Name = "txtSDist"
    Me.txtSDist.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtSDist.Size = New System.Drawing.Size(51, 20)
    Me.txtSDist.TabIndex = 2
    Me.txtSDist.Text = "300"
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
    Me.chkRepeatTime.Size = New System.Drawing.Size(113, 21)
    Me.chkRepeatTime.TabIndex = 3
    Me.chkRepeatTime.Text = "Repeat every"
    Me.chkRepeatTime.UseVisualStyleBackColor = False
    '
    'txtSTime
    '
    Me.txtSTime.AcceptsReturn = True
    Me.txtSTime.BackColor = System.Drawing.SystemColors.Window
    Me.txtSTime.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtSTime.Enabled = False
    Me.txtSTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSTime.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtSTime.Location = New System.Drawing.Point(180, 70)
    Me.txtSTime.MaxLength = 3
    Me.txtSTime.Name = "txtSTime"
    Me.txtSTime.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtSTime.Size = New System.Drawing.Size(31, 20)
    Me.txtSTime.TabIndex = 29
    Me.txtSTime.Text = "14"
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
    Me.cboRepeatUnits.Location = New System.Drawing.Point(215, 70)
    Me.cboRepeatUnits.Name = "cboRepeatUnits"
    Me.cboRepeatUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboRepeatUnits.Size = New System.Drawing.Size(66, 22)
    Me.cboRepeatUnits.TabIndex = 4
    '
    'txtSName
    '
    Me.txtSName.AcceptsReturn = True
    Me.txtSName.BackColor = System.Drawing.SystemColors.Window
    Me.txtSName.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtSName.Enabled = False
    Me.txtSName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSName.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtSName.Location = New System.Drawing.Point(65, 20)
    Me.txtSName.MaxLength = 100
    Me.txtSName.Name = "txtSName"
    Me.txtSName.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtSName.Size = New System.Drawing.Size(236, 20)
    Me.txtSName.TabIndex = 0
    '
    'txtSNotes
    '
    Me.txtSNotes.AcceptsReturn = True
    Me.txtSNotes.BackColor = System.Drawing.SystemColors.Window
    Me.txtSNotes.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtSNotes.Enabled = False
    Me.txtSNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSNotes.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtSNotes.Location = New System.Drawing.Point(65, 120)
    Me.txtSNotes.MaxLength = 2000
    Me.txtSNotes.Multiline = True
    Me.txtSNotes.Name = "txtSNotes"
    Me.txtSNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtSNotes.Size = New System.Drawing.Size(240, 70)
    Me.txtSNotes.TabIndex = 7
    '
    '_lblMasterB_5
    '
    Me._lblMasterB_5.BackColor = System.Drawing.SystemColors.Control
    Me._lblMasterB_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblMasterB_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblMasterB_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblMasterB_5.Location = New System.Drawing.Point(80, 100)
    Me._lblMasterB_5.Name = "_lblMasterB_5"
    Me._lblMasterB_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblMasterB_5.Size = New System.Drawing.Size(98, 15)
    Me._lblMasterB_5.TabIndex = 5
    Me._lblMasterB_5.Text = "Repeat from last:"
    Me._lblMasterB_5.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblRepeatDist
    '
    Me.lblRepeatDist.BackColor = System.Drawing.SystemColors.Control
    Me.lblRepeatDist.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblRepeatDist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRepeatDist.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblRepeatDist.Location = New System.Drawing.Point(235, 47)
    Me.lblRepeatDist.Name = "lblRepeatDist"
    Me.lblRepeatDist.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblRepeatDist.Size = New System.Drawing.Size(36, 16)
    Me.lblRepeatDist.TabIndex = 59
    Me.lblRepeatDist.Text = "miles"
    '
    '_lblMasterB_7
    '
    Me._lblMasterB_7.BackColor = System.Drawing.SystemColors.Control
    Me._lblMasterB_7.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblMasterB_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblMasterB_7.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblMasterB_7.Location = New System.Drawing.Point(10, 25)
    Me._lblMasterB_7.Name = "_lblMasterB_7"
    Me._lblMasterB_7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblMasterB_7.Size = New System.Drawing.Size(53, 15)
    Me._lblMasterB_7.TabIndex = 58
    Me._lblMasterB_7.Text = "Service:"
    Me._lblMasterB_7.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblMasterB_4
    '
    Me._lblMasterB_4.BackColor = System.Drawing.SystemColors.Control
    Me._lblMasterB_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblMasterB_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblMasterB_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblMasterB_4.Location = New System.Drawing.Point(30, 120)
    Me._lblMasterB_4.Name = "_lblMasterB_4"
    Me._lblMasterB_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblMasterB_4.Size = New System.Drawing.Size(33, 15)
    Me._lblMasterB_4.TabIndex = 57
    Me._lblMasterB_4.Text = "Notes:"
    Me._lblMasterB_4.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'frmVendor
    '
    Me.frmVendor.BackColor = System.Drawing.SystemColors.Control
    Me.frmVendor.Controls.Add(Me.txtNotes)
    Me.frmVendor.Controls.Add(Me.txtAddress)
    Me.frmVendor.Controls.Add(Me.txtPhone)
    Me.frmVendor.Controls.Add(Me.txtName)
    Me.frmVendor.Controls.Add(Me._lblMasterB_3)
    Me.frmVendor.Controls.Add(Me._lblMasterB_2)
    Me.frmVendor.Controls.Add(Me._lblMasterB_1)
    Me.frmVendor.Controls.Add(Me._lblMasterB_0)
    Me.frmVendor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frmVendor.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frmVendor.Location = New System.Drawing.Point(181, 28)
    Me.frmVendor.Name = "frmVendor"
    Me.frmVendor.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.frmVendor.Size = New System.Drawing.Size(318, 351)
    Me.frmVendor.TabIndex = 51
    Me.frmVendor.TabStop = False
    Me.frmVendor.Text = "Vendor"
    '
    'txtNotes
    '
    Me.txtNotes.AcceptsReturn = True
    Me.txtNotes.BackColor = System.Drawing.SystemColors.Window
    Me.txtNotes.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtNotes.Enabled = False
    Me.txtNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNotes.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtNotes.Location = New System.Drawing.Point(85, 130)
    Me.txtNotes.MaxLength = 2000
    Me.txtNotes.Multiline = True
    Me.txtNotes.Name = "txtNotes"
    Me.txtNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtNotes.Size = New System.Drawing.Size(220, 55)
    Me.txtNotes.TabIndex = 3
    '
    'txtAddress
    '
    Me.txtAddress.AcceptsReturn = True
    Me.txtAddress.BackColor = System.Drawing.SystemColors.Window
    Me.txtAddress.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtAddress.Enabled = False
    Me.txtAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtAddress.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtAddress.Location = New System.Drawing.Point(85, 70)
    Me.txtAddress.MaxLength = 500
    Me.txtAddress.Multiline = True
    Me.txtAddress.Name = "txtAddress"
    Me.txtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtAddress.Size = New System.Drawing.Size(220, 55)
    Me.txtAddress.TabIndex = 2
    '
    'txtPhone
    '
    Me.txtPhone.AcceptsReturn = True
    Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
    Me.txtPhone.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtPhone.Enabled = False
    Me.txtPhone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPhone.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtPhone.Location = New System.Drawing.Point(85, 45)
    Me.txtPhone.MaxLength = 20
    Me.txtPhone.Name = "txtPhone"
    Me.txtPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtPhone.Size = New System.Drawing.Size(160, 20)
    Me.txtPhone.TabIndex = 1
    '
    'txtName
    '
    Me.txtName.AcceptsReturn = True
    Me.txtName.BackColor = System.Drawing.SystemColors.Window
    Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtName.Enabled = False
    Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtName.Location = New System.Drawing.Point(85, 20)
    Me.txtName.MaxLength = 100
    Me.txtName.Name = "txtName"
    Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtName.Size = New System.Drawing.Size(160, 20)
    Me.txtName.TabIndex = 0
    '
    '_lblMasterB_3
    '
    Me._lblMasterB_3.BackColor = System.Drawing.SystemColors.Control
    Me._lblMasterB_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblMasterB_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblMasterB_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblMasterB_3.Location = New System.Drawing.Point(10, 130)
    Me._lblMasterB_3.Name = "_lblMasterB_3"
    Me._lblMasterB_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblMasterB_3.Size = New System.Drawing.Size(73, 15)
    Me._lblMasterB_3.TabIndex = 55
    Me._lblMasterB_3.Text = "Notes:"
    Me._lblMasterB_3.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblMasterB_2
    '
    Me._lblMasterB_2.BackColor = System.Drawing.SystemColors.Control
    Me._lblMasterB_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblMasterB_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblMasterB_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblMasterB_2.Location = New System.Drawing.Point(10, 70)
    Me._lblMasterB_2.Name = "_lblMasterB_2"
    Me._lblMasterB_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblMasterB_2.Size = New System.Drawing.Size(73, 15)
    Me._lblMasterB_2.TabIndex = 54
    Me._lblMasterB_2.Text = "Address:"
    Me._lblMasterB_2.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblMasterB_1
    '
    Me._lblMasterB_1.BackColor = System.Drawing.SystemColors.Control
    Me._lblMasterB_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblMasterB_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblMasterB_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblMasterB_1.Location = New System.Drawing.Point(10, 45)
    Me._lblMasterB_1.Name = "_lblMasterB_1"
    Me._lblMasterB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblMasterB_1.Size = New System.Drawing.Size(73, 15)
    Me._lblMasterB_1.TabIndex = 53
    Me._lblMasterB_1.Text = "Phone:"
    Me._lblMasterB_1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblMasterB_0
    '
    Me._lblMasterB_0.BackColor = System.Drawing.SystemColors.Control
    Me._lblMasterB_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblMasterB_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblMasterB_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me._lblMasterB_0.Location = New System.Drawing.Point(10, 25)
    Me._lblMasterB_0.Name = "_lblMasterB_0"
    Me._lblMasterB_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblMasterB_0.Size = New System.Drawing.Size(73, 15)
    Me._lblMasterB_0.TabIndex = 52
    Me._lblMasterB_0.Text = "Name:"
    Me._lblMasterB_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'frmOil
    '
    Me.frmOil.BackColor = System.Drawing.SystemColors.Control
    Me.frmOil.Controls.Add(Me.txtMaster1)
    Me.frmOil.Controls.Add(Me.lblMasterA)
    Me.frmOil.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frmOil.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frmOil.Location = New System.Drawing.Point(181, 28)
    Me.frmOil.Name = "frmOil"
    Me.frmOil.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.frmOil.Size = New System.Drawing.Size(318, 351)
    Me.frmOil.TabIndex = 49
    Me.frmOil.TabStop = False
    Me.frmOil.Text = "Oil Grade"
    '
    'txtMaster1
    '
    Me.txtMaster1.AcceptsReturn = True
    Me.txtMaster1.BackColor = System.Drawing.SystemColors.Window
    Me.txtMaster1.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtMaster1.Enabled = False
    Me.txtMaster1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMaster1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtMaster1.Location = New System.Drawing.Point(91, 22)
    Me.txtMaster1.MaxLength = 100
    Me.txtMaster1.Name = "txtMaster1"
    Me.txtMaster1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtMaster1.Size = New System.Drawing.Size(179, 20)
    Me.txtMaster1.TabIndex = 0
    '
    'lblMasterA
    '
    Me.lblMasterA.BackColor = System.Drawing.SystemColors.Control
    Me.lblMasterA.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblMasterA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMasterA.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblMasterA.Location = New System.Drawing.Point(6, 25)
    Me.lblMasterA.Name = "lblMasterA"
    Me.lblMasterA.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblMasterA.Size = New System.Drawing.Size(84, 15)
    Me.lblMasterA.TabIndex = 50
    Me.lblMasterA.Text = "Oil Grade:"
    Me.lblMasterA.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'ToolStrip1
    '
    Me.ToolStrip1.AllowMerge = False
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuNew, Me.menuEdit, Me.menuDelete, Me.mnuClearList, Me.menuSep1, Me.cmdSave, Me.cmdCancel})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(509, 25)
    Me.ToolStrip1.TabIndex = 0
    Me.ToolStrip1.Text = "View"
    '
    'menuNew
    '
    Me.menuNew.Image = CType(resources.GetObject("menuNew.Image"), System.Drawing.Image)
    Me.menuNew.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.menuNew.Name = "menuNew"
    Me.menuNew.Size = New System.Drawing.Size(51, 22)
    Me.menuNew.Text = "New"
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
    'mnuClearList
    '
    Me.mnuClearList.Image = CType(resources.GetObject("mnuClearList.Image"), System.Drawing.Image)
    Me.mnuClearList.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.mnuClearList.Name = "mnuClearList"
    Me.mnuClearList.Size = New System.Drawing.Size(75, 22)
    Me.mnuClearList.Text = "Clear List"
    '
    'menuSep1
    '
    Me.menuSep1.Name = "menuSep1"
    Me.menuSep1.Size = New System.Drawing.Size(6, 25)
    '
    'cmdSave
    '
    Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
    Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.Size = New System.Drawing.Size(51, 22)
    Me.cmdSave.Text = "Save"
    '
    'cmdCancel
    '
    Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
    Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(63, 22)
    Me.cmdCancel.Text = "Cancel"
    '
    'txtRECID
    '
    Me.txtRECID.AcceptsReturn = True
    Me.txtRECID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtRECID.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtRECID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRECID.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtRECID.Location = New System.Drawing.Point(69, 369)
    Me.txtRECID.MaxLength = 20
    Me.txtRECID.Name = "txtRECID"
    Me.txtRECID.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtRECID.Size = New System.Drawing.Size(71, 20)
    Me.txtRECID.TabIndex = 57
    Me.txtRECID.Tag = "hidden"
    Me.txtRECID.Text = "txtRECID"
    Me.txtRECID.Visible = False
    '
    'frmEditMaster
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.Text = "Edit Master List"
    Me.ClientSize = New System.Drawing.Size(509, 387)
    Me.ControlBox = False
    Me.Controls.Add(Me.txtRECID)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.cmdClose)
    Me.Controls.Add(Me.txtSTATUS)
    Me.Controls.Add(Me.txtKey)
    Me.Controls.Add(Me.cboMasterList)
    Me.Controls.Add(Me.lstMasterItems)
    Me.Controls.Add(Me.frmVehicle)
    Me.Controls.Add(Me.frmServices)
    Me.Controls.Add(Me.frmVendor)
    Me.Controls.Add(Me.frmOil)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Location = New System.Drawing.Point(3, 29)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmEditMaster"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.frmVehicle.ResumeLayout(False)
    Me.frmVehicle.PerformLayout()
    Me.frmServices.ResumeLayout(False)
    Me.frmServices.PerformLayout()
    Me.frmVendor.ResumeLayout(False)
    Me.frmVendor.PerformLayout()
    Me.frmOil.ResumeLayout(False)
    Me.frmOil.PerformLayout()
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    CType(Me.fraMaster, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents menuEdit As System.Windows.Forms.ToolStripButton
	Friend WithEvents menuDelete As System.Windows.Forms.ToolStripButton
	Friend WithEvents mnuClearList As System.Windows.Forms.ToolStripButton
    Public WithEvents fraMaster As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Friend WithEvents menuNew As System.Windows.Forms.ToolStripButton
	Friend WithEvents menuSep1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
	Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
  Public WithEvents Label1 As System.Windows.Forms.Label
  Public WithEvents txtVIns As System.Windows.Forms.TextBox
  Public WithEvents txtRECID As System.Windows.Forms.TextBox
#End Region 
End Class
