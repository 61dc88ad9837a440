Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmImport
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
	Public WithEvents cboVehicles As System.Windows.Forms.ComboBox
	Public WithEvents cboImport As System.Windows.Forms.ComboBox
	Public WithEvents lblDataFor As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cboDistance As System.Windows.Forms.ComboBox
	Public WithEvents cboVolume As System.Windows.Forms.ComboBox
	Public WithEvents cboDateFmt As System.Windows.Forms.ComboBox
	Public WithEvents chkHeader As System.Windows.Forms.CheckBox
	Public WithEvents cmdFileName As System.Windows.Forms.Button
	Public WithEvents lblDistance As System.Windows.Forms.Label
	Public WithEvents lblVolume As System.Windows.Forms.Label
	Public WithEvents _lblDateFmt_2 As System.Windows.Forms.Label
	Public WithEvents txtFileName As System.Windows.Forms.Label
	Public WithEvents lblFilename As System.Windows.Forms.Label
	Public WithEvents txtSample As System.Windows.Forms.Label
	Public WithEvents lblSample As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents optDLtab As System.Windows.Forms.RadioButton
	Public WithEvents optDLcomma As System.Windows.Forms.RadioButton
	Public WithEvents lstFieldsSelected As System.Windows.Forms.ListBox
	Public WithEvents lstFieldsAvailable As System.Windows.Forms.ListBox
	Public WithEvents _lblListFields_0 As System.Windows.Forms.Label
	Public WithEvents _lblListFields_1 As System.Windows.Forms.Label
	Public WithEvents lblDL As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdImport As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblNum As System.Windows.Forms.Label
	Public WithEvents lblImported As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboDateFmt = New System.Windows.Forms.ComboBox()
        Me.lstFieldsAvailable = New System.Windows.Forms.ListBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.optFormatOldVersion = New System.Windows.Forms.RadioButton()
        Me.optFormatCSV = New System.Windows.Forms.RadioButton()
        Me.cboVehicles = New System.Windows.Forms.ComboBox()
        Me.cboImport = New System.Windows.Forms.ComboBox()
        Me.lblDataFor = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cboDistance = New System.Windows.Forms.ComboBox()
        Me.cboVolume = New System.Windows.Forms.ComboBox()
        Me.chkHeader = New System.Windows.Forms.CheckBox()
        Me.cmdFileName = New System.Windows.Forms.Button()
        Me.lblDistance = New System.Windows.Forms.Label()
        Me.lblVolume = New System.Windows.Forms.Label()
        Me._lblDateFmt_2 = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.Label()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.txtSample = New System.Windows.Forms.Label()
        Me.lblSample = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cmdAll = New System.Windows.Forms.Button()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.lblOrder = New System.Windows.Forms.Label()
        Me.optDLtab = New System.Windows.Forms.RadioButton()
        Me.optDLcomma = New System.Windows.Forms.RadioButton()
        Me.lstFieldsSelected = New System.Windows.Forms.ListBox()
        Me._lblListFields_0 = New System.Windows.Forms.Label()
        Me._lblListFields_1 = New System.Windows.Forms.Label()
        Me.lblDL = New System.Windows.Forms.Label()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblNum = New System.Windows.Forms.Label()
        Me.lblImported = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboDateFmt
        '
        Me.cboDateFmt.BackColor = System.Drawing.SystemColors.Window
        Me.cboDateFmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDateFmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateFmt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDateFmt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDateFmt.Items.AddRange(New Object() {"mm/dd/yyyy", "dd/mm/yyyy"})
        Me.cboDateFmt.Location = New System.Drawing.Point(130, 140)
        Me.cboDateFmt.Name = "cboDateFmt"
        Me.cboDateFmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDateFmt.Size = New System.Drawing.Size(91, 22)
        Me.cboDateFmt.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cboDateFmt, "Select date format")
        '
        'lstFieldsAvailable
        '
        Me.lstFieldsAvailable.BackColor = System.Drawing.SystemColors.Window
        Me.lstFieldsAvailable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFieldsAvailable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFieldsAvailable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFieldsAvailable.ItemHeight = 14
        Me.lstFieldsAvailable.Location = New System.Drawing.Point(14, 37)
        Me.lstFieldsAvailable.Name = "lstFieldsAvailable"
        Me.lstFieldsAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFieldsAvailable.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFieldsAvailable.Size = New System.Drawing.Size(131, 102)
        Me.lstFieldsAvailable.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.lstFieldsAvailable, "Hold CTRL to select more than one field")
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optFormatOldVersion)
        Me.Frame3.Controls.Add(Me.optFormatCSV)
        Me.Frame3.Controls.Add(Me.cboVehicles)
        Me.Frame3.Controls.Add(Me.cboImport)
        Me.Frame3.Controls.Add(Me.lblDataFor)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(5, 5)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(491, 93)
        Me.Frame3.TabIndex = 31
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Topic Data to Import"
        '
        'optFormatOldVersion
        '
        Me.optFormatOldVersion.BackColor = System.Drawing.SystemColors.Control
        Me.optFormatOldVersion.Checked = True
        Me.optFormatOldVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFormatOldVersion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFormatOldVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormatOldVersion.Location = New System.Drawing.Point(27, 19)
        Me.optFormatOldVersion.Name = "optFormatOldVersion"
        Me.optFormatOldVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFormatOldVersion.Size = New System.Drawing.Size(380, 22)
        Me.optFormatOldVersion.TabIndex = 34
        Me.optFormatOldVersion.TabStop = True
        Me.optFormatOldVersion.Text = "AutoFile Older Version Data (4.x and older)"
        Me.optFormatOldVersion.UseVisualStyleBackColor = False
        '
        'optFormatCSV
        '
        Me.optFormatCSV.BackColor = System.Drawing.SystemColors.Control
        Me.optFormatCSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFormatCSV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFormatCSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormatCSV.Location = New System.Drawing.Point(27, 41)
        Me.optFormatCSV.Name = "optFormatCSV"
        Me.optFormatCSV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFormatCSV.Size = New System.Drawing.Size(380, 22)
        Me.optFormatCSV.TabIndex = 35
        Me.optFormatCSV.Text = "CSV file (specify topic and import field order below)"
        Me.optFormatCSV.UseVisualStyleBackColor = False
        '
        'cboVehicles
        '
        Me.cboVehicles.BackColor = System.Drawing.SystemColors.Window
        Me.cboVehicles.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVehicles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVehicles.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVehicles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVehicles.Location = New System.Drawing.Point(231, 65)
        Me.cboVehicles.Name = "cboVehicles"
        Me.cboVehicles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVehicles.Size = New System.Drawing.Size(162, 22)
        Me.cboVehicles.TabIndex = 1
        '
        'cboImport
        '
        Me.cboImport.BackColor = System.Drawing.SystemColors.Window
        Me.cboImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboImport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboImport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboImport.Items.AddRange(New Object() {"Fuel Data", "Trip Data", "Service Data", "Memo Data"})
        Me.cboImport.Location = New System.Drawing.Point(55, 65)
        Me.cboImport.Name = "cboImport"
        Me.cboImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboImport.Size = New System.Drawing.Size(137, 22)
        Me.cboImport.TabIndex = 0
        '
        'lblDataFor
        '
        Me.lblDataFor.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataFor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDataFor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataFor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataFor.Location = New System.Drawing.Point(201, 70)
        Me.lblDataFor.Name = "lblDataFor"
        Me.lblDataFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDataFor.Size = New System.Drawing.Size(24, 13)
        Me.lblDataFor.TabIndex = 33
        Me.lblDataFor.Text = "for <name>"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cboDistance)
        Me.Frame1.Controls.Add(Me.cboVolume)
        Me.Frame1.Controls.Add(Me.cboDateFmt)
        Me.Frame1.Controls.Add(Me.chkHeader)
        Me.Frame1.Controls.Add(Me.cmdFileName)
        Me.Frame1.Controls.Add(Me.lblDistance)
        Me.Frame1.Controls.Add(Me.lblVolume)
        Me.Frame1.Controls.Add(Me._lblDateFmt_2)
        Me.Frame1.Controls.Add(Me.txtFileName)
        Me.Frame1.Controls.Add(Me.lblFilename)
        Me.Frame1.Controls.Add(Me.txtSample)
        Me.Frame1.Controls.Add(Me.lblSample)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 104)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(491, 171)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Import File Name"
        '
        'cboDistance
        '
        Me.cboDistance.BackColor = System.Drawing.SystemColors.Window
        Me.cboDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDistance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDistance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDistance.Items.AddRange(New Object() {"miles", "km"})
        Me.cboDistance.Location = New System.Drawing.Point(405, 140)
        Me.cboDistance.Name = "cboDistance"
        Me.cboDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDistance.Size = New System.Drawing.Size(76, 22)
        Me.cboDistance.TabIndex = 6
        '
        'cboVolume
        '
        Me.cboVolume.BackColor = System.Drawing.SystemColors.Window
        Me.cboVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVolume.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVolume.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVolume.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVolume.Items.AddRange(New Object() {"US gal", "UK gal", "Liters"})
        Me.cboVolume.Location = New System.Drawing.Point(405, 115)
        Me.cboVolume.Name = "cboVolume"
        Me.cboVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVolume.Size = New System.Drawing.Size(76, 22)
        Me.cboVolume.TabIndex = 4
        '
        'chkHeader
        '
        Me.chkHeader.BackColor = System.Drawing.SystemColors.Control
        Me.chkHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHeader.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHeader.Location = New System.Drawing.Point(15, 120)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHeader.Size = New System.Drawing.Size(226, 16)
        Me.chkHeader.TabIndex = 3
        Me.chkHeader.Text = "First row is header information, do not import"
        Me.chkHeader.UseVisualStyleBackColor = False
        '
        'cmdFileName
        '
        Me.cmdFileName.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFileName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFileName.Location = New System.Drawing.Point(15, 20)
        Me.cmdFileName.Name = "cmdFileName"
        Me.cmdFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFileName.Size = New System.Drawing.Size(70, 21)
        Me.cmdFileName.TabIndex = 2
        Me.cmdFileName.Text = "Select File..."
        Me.cmdFileName.UseVisualStyleBackColor = False
        '
        'lblDistance
        '
        Me.lblDistance.BackColor = System.Drawing.SystemColors.Control
        Me.lblDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDistance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDistance.Location = New System.Drawing.Point(310, 145)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDistance.Size = New System.Drawing.Size(91, 16)
        Me.lblDistance.TabIndex = 35
        Me.lblDistance.Text = "Distance Units:"
        Me.lblDistance.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVolume
        '
        Me.lblVolume.BackColor = System.Drawing.SystemColors.Control
        Me.lblVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVolume.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVolume.Location = New System.Drawing.Point(310, 120)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVolume.Size = New System.Drawing.Size(91, 16)
        Me.lblVolume.TabIndex = 34
        Me.lblVolume.Text = "Volume Units:"
        Me.lblVolume.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblDateFmt_2
        '
        Me._lblDateFmt_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblDateFmt_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDateFmt_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDateFmt_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDateFmt_2.Location = New System.Drawing.Point(15, 145)
        Me._lblDateFmt_2.Name = "_lblDateFmt_2"
        Me._lblDateFmt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDateFmt_2.Size = New System.Drawing.Size(111, 16)
        Me._lblDateFmt_2.TabIndex = 32
        Me._lblDateFmt_2.Text = "Import date format:"
        Me._lblDateFmt_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.SystemColors.Control
        Me.txtFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtFileName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFileName.Location = New System.Drawing.Point(6, 50)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileName.Size = New System.Drawing.Size(71, 13)
        Me.txtFileName.TabIndex = 30
        Me.txtFileName.Text = "Filename:"
        '
        'lblFilename
        '
        Me.lblFilename.BackColor = System.Drawing.SystemColors.Control
        Me.lblFilename.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFilename.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilename.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFilename.Location = New System.Drawing.Point(83, 50)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFilename.Size = New System.Drawing.Size(400, 28)
        Me.lblFilename.TabIndex = 24
        Me.lblFilename.Text = "No file selected"
        '
        'txtSample
        '
        Me.txtSample.BackColor = System.Drawing.SystemColors.Control
        Me.txtSample.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSample.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSample.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSample.Location = New System.Drawing.Point(7, 80)
        Me.txtSample.Name = "txtSample"
        Me.txtSample.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSample.Size = New System.Drawing.Size(74, 19)
        Me.txtSample.TabIndex = 23
        Me.txtSample.Text = "Sample Line:"
        '
        'lblSample
        '
        Me.lblSample.BackColor = System.Drawing.SystemColors.Control
        Me.lblSample.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSample.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSample.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSample.Location = New System.Drawing.Point(80, 80)
        Me.lblSample.Name = "lblSample"
        Me.lblSample.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSample.Size = New System.Drawing.Size(403, 31)
        Me.lblSample.TabIndex = 22
        Me.lblSample.Text = "No file selected"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdAll)
        Me.Frame2.Controls.Add(Me.cmdNone)
        Me.Frame2.Controls.Add(Me.cmdRemove)
        Me.Frame2.Controls.Add(Me.cmdAdd)
        Me.Frame2.Controls.Add(Me.cmdUp)
        Me.Frame2.Controls.Add(Me.cmdDown)
        Me.Frame2.Controls.Add(Me.lblOrder)
        Me.Frame2.Controls.Add(Me.optDLtab)
        Me.Frame2.Controls.Add(Me.optDLcomma)
        Me.Frame2.Controls.Add(Me.lstFieldsSelected)
        Me.Frame2.Controls.Add(Me.lstFieldsAvailable)
        Me.Frame2.Controls.Add(Me._lblListFields_0)
        Me.Frame2.Controls.Add(Me._lblListFields_1)
        Me.Frame2.Controls.Add(Me.lblDL)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(5, 279)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(407, 181)
        Me.Frame2.TabIndex = 25
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Import File Format"
        '
        'cmdAll
        '
        Me.cmdAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAll.Location = New System.Drawing.Point(151, 97)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAll.Size = New System.Drawing.Size(74, 21)
        Me.cmdAll.TabIndex = 34
        Me.cmdAll.Text = "&All >>"
        Me.cmdAll.UseVisualStyleBackColor = False
        '
        'cmdNone
        '
        Me.cmdNone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNone.Location = New System.Drawing.Point(151, 121)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNone.Size = New System.Drawing.Size(74, 21)
        Me.cmdNone.TabIndex = 35
        Me.cmdNone.Text = "<< &None"
        Me.cmdNone.UseVisualStyleBackColor = False
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.Location = New System.Drawing.Point(151, 64)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(74, 21)
        Me.cmdRemove.TabIndex = 33
        Me.cmdRemove.Text = "<< &Remove"
        Me.cmdRemove.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(151, 37)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(74, 21)
        Me.cmdAdd.TabIndex = 32
        Me.cmdAdd.Text = "A&dd >>"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cmdUp
        '
        Me.cmdUp.AutoSize = True
        Me.cmdUp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(370, 55)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUp.Size = New System.Drawing.Size(22, 22)
        Me.cmdUp.TabIndex = 29
        Me.cmdUp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdUp.UseVisualStyleBackColor = False
        '
        'cmdDown
        '
        Me.cmdDown.AutoSize = True
        Me.cmdDown.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdDown.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDown.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(370, 104)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDown.Size = New System.Drawing.Size(22, 22)
        Me.cmdDown.TabIndex = 30
        Me.cmdDown.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDown.UseVisualStyleBackColor = False
        '
        'lblOrder
        '
        Me.lblOrder.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOrder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrder.Location = New System.Drawing.Point(366, 80)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOrder.Size = New System.Drawing.Size(35, 13)
        Me.lblOrder.TabIndex = 31
        Me.lblOrder.Text = "Move"
        Me.lblOrder.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optDLtab
        '
        Me.optDLtab.BackColor = System.Drawing.SystemColors.Control
        Me.optDLtab.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDLtab.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDLtab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDLtab.Location = New System.Drawing.Point(245, 156)
        Me.optDLtab.Name = "optDLtab"
        Me.optDLtab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDLtab.Size = New System.Drawing.Size(85, 15)
        Me.optDLtab.TabIndex = 16
        Me.optDLtab.TabStop = True
        Me.optDLtab.Text = "Tab"
        Me.optDLtab.UseVisualStyleBackColor = False
        '
        'optDLcomma
        '
        Me.optDLcomma.BackColor = System.Drawing.SystemColors.Control
        Me.optDLcomma.Checked = True
        Me.optDLcomma.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDLcomma.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDLcomma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDLcomma.Location = New System.Drawing.Point(161, 156)
        Me.optDLcomma.Name = "optDLcomma"
        Me.optDLcomma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDLcomma.Size = New System.Drawing.Size(64, 15)
        Me.optDLcomma.TabIndex = 15
        Me.optDLcomma.TabStop = True
        Me.optDLcomma.Text = "Comma"
        Me.optDLcomma.UseVisualStyleBackColor = False
        '
        'lstFieldsSelected
        '
        Me.lstFieldsSelected.BackColor = System.Drawing.SystemColors.Window
        Me.lstFieldsSelected.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstFieldsSelected.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFieldsSelected.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstFieldsSelected.ItemHeight = 14
        Me.lstFieldsSelected.Location = New System.Drawing.Point(231, 37)
        Me.lstFieldsSelected.Name = "lstFieldsSelected"
        Me.lstFieldsSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstFieldsSelected.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFieldsSelected.Size = New System.Drawing.Size(131, 102)
        Me.lstFieldsSelected.TabIndex = 12
        '
        '_lblListFields_0
        '
        Me._lblListFields_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblListFields_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblListFields_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblListFields_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblListFields_0.Location = New System.Drawing.Point(14, 22)
        Me._lblListFields_0.Name = "_lblListFields_0"
        Me._lblListFields_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblListFields_0.Size = New System.Drawing.Size(117, 13)
        Me._lblListFields_0.TabIndex = 28
        Me._lblListFields_0.Text = "Available Fields:"
        '
        '_lblListFields_1
        '
        Me._lblListFields_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblListFields_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblListFields_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblListFields_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblListFields_1.Location = New System.Drawing.Point(231, 22)
        Me._lblListFields_1.Name = "_lblListFields_1"
        Me._lblListFields_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblListFields_1.Size = New System.Drawing.Size(146, 13)
        Me._lblListFields_1.TabIndex = 27
        Me._lblListFields_1.Text = "Field Order In File to Import:"
        '
        'lblDL
        '
        Me.lblDL.BackColor = System.Drawing.SystemColors.Control
        Me.lblDL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDL.Location = New System.Drawing.Point(54, 156)
        Me.lblDL.Name = "lblDL"
        Me.lblDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDL.Size = New System.Drawing.Size(93, 16)
        Me.lblDL.TabIndex = 26
        Me.lblDL.Text = "Field Delimiter:"
        Me.lblDL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImport.Location = New System.Drawing.Point(422, 284)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImport.Size = New System.Drawing.Size(73, 25)
        Me.cmdImport.TabIndex = 17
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
        Me.cmdCancel.Location = New System.Drawing.Point(422, 322)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCancel.TabIndex = 18
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'lblNum
        '
        Me.lblNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNum.Location = New System.Drawing.Point(422, 394)
        Me.lblNum.Name = "lblNum"
        Me.lblNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNum.Size = New System.Drawing.Size(70, 17)
        Me.lblNum.TabIndex = 20
        Me.lblNum.Text = "none"
        '
        'lblImported
        '
        Me.lblImported.BackColor = System.Drawing.SystemColors.Control
        Me.lblImported.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblImported.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImported.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblImported.Location = New System.Drawing.Point(422, 359)
        Me.lblImported.Name = "lblImported"
        Me.lblImported.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblImported.Size = New System.Drawing.Size(69, 29)
        Me.lblImported.TabIndex = 19
        Me.lblImported.Text = "Records Imported:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "AutoFile v4 files (*.cdb)|AutoFileVeh.cdb|CSV files (*.csv)|*.csv|All files (*.*)|*" &
    ".*"
        Me.OpenFileDialog1.FilterIndex = 0
        '
        'frmImport
        '
        Me.AcceptButton = Me.cmdImport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.Text = "Import Data"
        Me.ClientSize = New System.Drawing.Size(502, 468)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblNum)
        Me.Controls.Add(Me.lblImported)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(24, 156)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents optFormatOldVersion As System.Windows.Forms.RadioButton
	Public WithEvents optFormatCSV As System.Windows.Forms.RadioButton
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Public WithEvents cmdUp As System.Windows.Forms.Button
	Public WithEvents cmdDown As System.Windows.Forms.Button
	Public WithEvents lblOrder As System.Windows.Forms.Label
	Public WithEvents cmdAll As System.Windows.Forms.Button
	Public WithEvents cmdNone As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
#End Region 
End Class
