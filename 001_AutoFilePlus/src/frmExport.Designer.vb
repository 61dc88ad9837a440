<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmExport
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cboVehicles As System.Windows.Forms.ComboBox
	Public WithEvents cboExport As System.Windows.Forms.ComboBox
	Public WithEvents lblDataFor As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtDelim As System.Windows.Forms.TextBox
	Public WithEvents optDLcustom As System.Windows.Forms.RadioButton
	Public WithEvents cmdAll As System.Windows.Forms.Button
	Public WithEvents cmdNone As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents lstFieldsAvailable As System.Windows.Forms.ListBox
	Public WithEvents lstFieldsSelected As System.Windows.Forms.ListBox
	Public WithEvents optDLcomma As System.Windows.Forms.RadioButton
	Public WithEvents optDLtab As System.Windows.Forms.RadioButton
	Public WithEvents lblDL As System.Windows.Forms.Label
	Public WithEvents _lblListFields_1 As System.Windows.Forms.Label
	Public WithEvents _lblListFields_0 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdGetDir As System.Windows.Forms.Button
	Public WithEvents lblFilename As System.Windows.Forms.Label
	Public WithEvents txtFileName As System.Windows.Forms.Label
	Public WithEvents frameExport As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdExport As System.Windows.Forms.Button
	Public WithEvents lblExported As System.Windows.Forms.Label
	Public WithEvents lblNum As System.Windows.Forms.Label
	Public WithEvents cmdUp As System.Windows.Forms.Button
	Public WithEvents cmdDown As System.Windows.Forms.Button
	Public WithEvents lblOrder As System.Windows.Forms.Label
	Public WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lstFieldsAvailable = New System.Windows.Forms.ListBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.cboVehicles = New System.Windows.Forms.ComboBox()
		Me.cboExport = New System.Windows.Forms.ComboBox()
		Me.lblDataFor = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.cmdUp = New System.Windows.Forms.Button()
		Me.cmdDown = New System.Windows.Forms.Button()
		Me.lblOrder = New System.Windows.Forms.Label()
		Me.txtDelim = New System.Windows.Forms.TextBox()
		Me.optDLcustom = New System.Windows.Forms.RadioButton()
		Me.cmdAll = New System.Windows.Forms.Button()
		Me.cmdNone = New System.Windows.Forms.Button()
		Me.cmdRemove = New System.Windows.Forms.Button()
		Me.cmdAdd = New System.Windows.Forms.Button()
		Me.lstFieldsSelected = New System.Windows.Forms.ListBox()
		Me.optDLcomma = New System.Windows.Forms.RadioButton()
		Me.optDLtab = New System.Windows.Forms.RadioButton()
		Me.lblDL = New System.Windows.Forms.Label()
		Me._lblListFields_1 = New System.Windows.Forms.Label()
		Me._lblListFields_0 = New System.Windows.Forms.Label()
		Me.frameExport = New System.Windows.Forms.GroupBox()
		Me.cmdGetDir = New System.Windows.Forms.Button()
		Me.lblFilename = New System.Windows.Forms.Label()
		Me.txtFileName = New System.Windows.Forms.Label()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdExport = New System.Windows.Forms.Button()
		Me.lblExported = New System.Windows.Forms.Label()
		Me.lblNum = New System.Windows.Forms.Label()
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.frameExport.SuspendLayout()
		Me.SuspendLayout()
		'
		'lstFieldsAvailable
		'
		Me.lstFieldsAvailable.BackColor = System.Drawing.SystemColors.Window
		Me.lstFieldsAvailable.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFieldsAvailable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFieldsAvailable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFieldsAvailable.ItemHeight = 14
		Me.lstFieldsAvailable.Location = New System.Drawing.Point(15, 42)
		Me.lstFieldsAvailable.Name = "lstFieldsAvailable"
		Me.lstFieldsAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFieldsAvailable.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstFieldsAvailable.Size = New System.Drawing.Size(131, 102)
		Me.lstFieldsAvailable.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.lstFieldsAvailable, "Hold CTRL to select more than one field")
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cboVehicles)
		Me.Frame1.Controls.Add(Me.cboExport)
		Me.Frame1.Controls.Add(Me.lblDataFor)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(9, 10)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(408, 69)
		Me.Frame1.TabIndex = 27
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Topic Data to Export"
		'
		'cboVehicles
		'
		Me.cboVehicles.BackColor = System.Drawing.SystemColors.Window
		Me.cboVehicles.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboVehicles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboVehicles.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboVehicles.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboVehicles.Location = New System.Drawing.Point(207, 30)
		Me.cboVehicles.Name = "cboVehicles"
		Me.cboVehicles.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboVehicles.Size = New System.Drawing.Size(162, 22)
		Me.cboVehicles.TabIndex = 1
		'
		'cboExport
		'
		Me.cboExport.BackColor = System.Drawing.SystemColors.Window
		Me.cboExport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboExport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboExport.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboExport.Items.AddRange(New Object() {"Fuel Data", "Trip Data", "Service Data", "Memo Data"})
		Me.cboExport.Location = New System.Drawing.Point(20, 30)
		Me.cboExport.Name = "cboExport"
		Me.cboExport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboExport.Size = New System.Drawing.Size(142, 22)
		Me.cboExport.TabIndex = 0
		'
		'lblDataFor
		'
		Me.lblDataFor.BackColor = System.Drawing.SystemColors.Control
		Me.lblDataFor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDataFor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDataFor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDataFor.Location = New System.Drawing.Point(170, 35)
		Me.lblDataFor.Name = "lblDataFor"
		Me.lblDataFor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDataFor.Size = New System.Drawing.Size(31, 13)
		Me.lblDataFor.TabIndex = 28
		Me.lblDataFor.Text = "for <name>"
		Me.lblDataFor.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.cmdUp)
		Me.Frame2.Controls.Add(Me.cmdDown)
		Me.Frame2.Controls.Add(Me.lblOrder)
		Me.Frame2.Controls.Add(Me.txtDelim)
		Me.Frame2.Controls.Add(Me.optDLcustom)
		Me.Frame2.Controls.Add(Me.cmdAll)
		Me.Frame2.Controls.Add(Me.cmdNone)
		Me.Frame2.Controls.Add(Me.cmdRemove)
		Me.Frame2.Controls.Add(Me.cmdAdd)
		Me.Frame2.Controls.Add(Me.lstFieldsAvailable)
		Me.Frame2.Controls.Add(Me.lstFieldsSelected)
		Me.Frame2.Controls.Add(Me.optDLcomma)
		Me.Frame2.Controls.Add(Me.optDLtab)
		Me.Frame2.Controls.Add(Me.lblDL)
		Me.Frame2.Controls.Add(Me._lblListFields_1)
		Me.Frame2.Controls.Add(Me._lblListFields_0)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(9, 210)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(407, 186)
		Me.Frame2.TabIndex = 5
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Export File Format"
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
		Me.cmdUp.Location = New System.Drawing.Point(368, 52)
		Me.cmdUp.Name = "cmdUp"
		Me.cmdUp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUp.Size = New System.Drawing.Size(22, 22)
		Me.cmdUp.TabIndex = 26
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
		Me.cmdDown.Location = New System.Drawing.Point(368, 101)
		Me.cmdDown.Name = "cmdDown"
		Me.cmdDown.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDown.Size = New System.Drawing.Size(22, 22)
		Me.cmdDown.TabIndex = 27
		Me.cmdDown.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdDown.UseVisualStyleBackColor = False
		'
		'lblOrder
		'
		Me.lblOrder.BackColor = System.Drawing.SystemColors.Control
		Me.lblOrder.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOrder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOrder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOrder.Location = New System.Drawing.Point(364, 77)
		Me.lblOrder.Name = "lblOrder"
		Me.lblOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOrder.Size = New System.Drawing.Size(35, 13)
		Me.lblOrder.TabIndex = 28
		Me.lblOrder.Text = "Move"
		Me.lblOrder.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'txtDelim
		'
		Me.txtDelim.AcceptsReturn = True
		Me.txtDelim.BackColor = System.Drawing.SystemColors.Window
		Me.txtDelim.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDelim.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDelim.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDelim.Location = New System.Drawing.Point(312, 160)
		Me.txtDelim.MaxLength = 5
		Me.txtDelim.Name = "txtDelim"
		Me.txtDelim.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDelim.Size = New System.Drawing.Size(34, 20)
		Me.txtDelim.TabIndex = 15
		'
		'optDLcustom
		'
		Me.optDLcustom.BackColor = System.Drawing.SystemColors.Control
		Me.optDLcustom.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDLcustom.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDLcustom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDLcustom.Location = New System.Drawing.Point(252, 162)
		Me.optDLcustom.Name = "optDLcustom"
		Me.optDLcustom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDLcustom.Size = New System.Drawing.Size(61, 15)
		Me.optDLcustom.TabIndex = 14
		Me.optDLcustom.TabStop = True
		Me.optDLcustom.Text = "Custom"
		Me.optDLcustom.UseVisualStyleBackColor = False
		'
		'cmdAll
		'
		Me.cmdAll.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAll.Location = New System.Drawing.Point(152, 102)
		Me.cmdAll.Name = "cmdAll"
		Me.cmdAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAll.Size = New System.Drawing.Size(73, 21)
		Me.cmdAll.TabIndex = 7
		Me.cmdAll.Text = "&All >>"
		Me.cmdAll.UseVisualStyleBackColor = False
		'
		'cmdNone
		'
		Me.cmdNone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNone.Location = New System.Drawing.Point(152, 129)
		Me.cmdNone.Name = "cmdNone"
		Me.cmdNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNone.Size = New System.Drawing.Size(73, 21)
		Me.cmdNone.TabIndex = 8
		Me.cmdNone.Text = "<< &None"
		Me.cmdNone.UseVisualStyleBackColor = False
		'
		'cmdRemove
		'
		Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemove.Location = New System.Drawing.Point(152, 69)
		Me.cmdRemove.Name = "cmdRemove"
		Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemove.Size = New System.Drawing.Size(73, 21)
		Me.cmdRemove.TabIndex = 6
		Me.cmdRemove.Text = "<< &Remove"
		Me.cmdRemove.UseVisualStyleBackColor = False
		'
		'cmdAdd
		'
		Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd.Location = New System.Drawing.Point(152, 42)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd.Size = New System.Drawing.Size(73, 21)
		Me.cmdAdd.TabIndex = 4
		Me.cmdAdd.Text = "A&dd >>"
		Me.cmdAdd.UseVisualStyleBackColor = False
		'
		'lstFieldsSelected
		'
		Me.lstFieldsSelected.BackColor = System.Drawing.SystemColors.Window
		Me.lstFieldsSelected.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFieldsSelected.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFieldsSelected.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFieldsSelected.ItemHeight = 14
		Me.lstFieldsSelected.Location = New System.Drawing.Point(231, 42)
		Me.lstFieldsSelected.Name = "lstFieldsSelected"
		Me.lstFieldsSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFieldsSelected.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstFieldsSelected.Size = New System.Drawing.Size(131, 102)
		Me.lstFieldsSelected.TabIndex = 9
		'
		'optDLcomma
		'
		Me.optDLcomma.BackColor = System.Drawing.SystemColors.Control
		Me.optDLcomma.Checked = True
		Me.optDLcomma.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDLcomma.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDLcomma.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDLcomma.Location = New System.Drawing.Point(107, 162)
		Me.optDLcomma.Name = "optDLcomma"
		Me.optDLcomma.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDLcomma.Size = New System.Drawing.Size(64, 15)
		Me.optDLcomma.TabIndex = 12
		Me.optDLcomma.TabStop = True
		Me.optDLcomma.Text = "Comma"
		Me.optDLcomma.UseVisualStyleBackColor = False
		'
		'optDLtab
		'
		Me.optDLtab.BackColor = System.Drawing.SystemColors.Control
		Me.optDLtab.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDLtab.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDLtab.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDLtab.Location = New System.Drawing.Point(186, 162)
		Me.optDLtab.Name = "optDLtab"
		Me.optDLtab.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDLtab.Size = New System.Drawing.Size(52, 15)
		Me.optDLtab.TabIndex = 13
		Me.optDLtab.TabStop = True
		Me.optDLtab.Text = "Tab"
		Me.optDLtab.UseVisualStyleBackColor = False
		'
		'lblDL
		'
		Me.lblDL.BackColor = System.Drawing.SystemColors.Control
		Me.lblDL.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDL.Location = New System.Drawing.Point(18, 161)
		Me.lblDL.Name = "lblDL"
		Me.lblDL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDL.Size = New System.Drawing.Size(78, 16)
		Me.lblDL.TabIndex = 25
		Me.lblDL.Text = "Field Delimiter:"
		Me.lblDL.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblListFields_1
		'
		Me._lblListFields_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblListFields_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblListFields_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblListFields_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblListFields_1.Location = New System.Drawing.Point(231, 25)
		Me._lblListFields_1.Name = "_lblListFields_1"
		Me._lblListFields_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblListFields_1.Size = New System.Drawing.Size(138, 13)
		Me._lblListFields_1.TabIndex = 24
		Me._lblListFields_1.Text = "Field Order In File to Export:"
		'
		'_lblListFields_0
		'
		Me._lblListFields_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblListFields_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblListFields_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblListFields_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblListFields_0.Location = New System.Drawing.Point(15, 25)
		Me._lblListFields_0.Name = "_lblListFields_0"
		Me._lblListFields_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblListFields_0.Size = New System.Drawing.Size(117, 13)
		Me._lblListFields_0.TabIndex = 23
		Me._lblListFields_0.Text = "Available Fields:"
		'
		'frameExport
		'
		Me.frameExport.BackColor = System.Drawing.SystemColors.Control
		Me.frameExport.Controls.Add(Me.cmdGetDir)
		Me.frameExport.Controls.Add(Me.lblFilename)
		Me.frameExport.Controls.Add(Me.txtFileName)
		Me.frameExport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameExport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameExport.Location = New System.Drawing.Point(9, 85)
		Me.frameExport.Name = "frameExport"
		Me.frameExport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameExport.Size = New System.Drawing.Size(408, 120)
		Me.frameExport.TabIndex = 20
		Me.frameExport.TabStop = False
		Me.frameExport.Text = "Select directory and filename for exported file"
		'
		'cmdGetDir
		'
		Me.cmdGetDir.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetDir.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetDir.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetDir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetDir.Location = New System.Drawing.Point(18, 30)
		Me.cmdGetDir.Name = "cmdGetDir"
		Me.cmdGetDir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetDir.Size = New System.Drawing.Size(70, 21)
		Me.cmdGetDir.TabIndex = 2
		Me.cmdGetDir.Text = "Select File..."
		Me.cmdGetDir.UseVisualStyleBackColor = False
		'
		'lblFilename
		'
		Me.lblFilename.BackColor = System.Drawing.SystemColors.Control
		Me.lblFilename.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFilename.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFilename.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFilename.Location = New System.Drawing.Point(75, 60)
		Me.lblFilename.Name = "lblFilename"
		Me.lblFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFilename.Size = New System.Drawing.Size(324, 57)
		Me.lblFilename.TabIndex = 26
		Me.lblFilename.Text = "No Filename Selected"
		'
		'txtFileName
		'
		Me.txtFileName.BackColor = System.Drawing.SystemColors.Control
		Me.txtFileName.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtFileName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFileName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtFileName.Location = New System.Drawing.Point(10, 60)
		Me.txtFileName.Name = "txtFileName"
		Me.txtFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFileName.Size = New System.Drawing.Size(59, 13)
		Me.txtFileName.TabIndex = 21
		Me.txtFileName.Text = "Filename:"
		Me.txtFileName.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(425, 45)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.TabIndex = 17
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'cmdExport
		'
		Me.cmdExport.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExport.Location = New System.Drawing.Point(425, 15)
		Me.cmdExport.Name = "cmdExport"
		Me.cmdExport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExport.Size = New System.Drawing.Size(73, 25)
		Me.cmdExport.TabIndex = 16
		Me.cmdExport.Text = "&Export"
		Me.cmdExport.UseVisualStyleBackColor = False
		'
		'lblExported
		'
		Me.lblExported.BackColor = System.Drawing.SystemColors.Control
		Me.lblExported.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblExported.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblExported.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblExported.Location = New System.Drawing.Point(425, 81)
		Me.lblExported.Name = "lblExported"
		Me.lblExported.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblExported.Size = New System.Drawing.Size(68, 29)
		Me.lblExported.TabIndex = 19
		Me.lblExported.Text = "Records Exported:"
		Me.lblExported.Visible = False
		'
		'lblNum
		'
		Me.lblNum.BackColor = System.Drawing.SystemColors.Control
		Me.lblNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNum.Location = New System.Drawing.Point(425, 113)
		Me.lblNum.Name = "lblNum"
		Me.lblNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNum.Size = New System.Drawing.Size(72, 13)
		Me.lblNum.TabIndex = 18
		Me.lblNum.Text = "none"
		Me.lblNum.Visible = False
		'
		'SaveFileDialog1
		'
		Me.SaveFileDialog1.Filter = "Text Files (*.txt,*.csv)|*.txt;*.csv|All Files (*.*)|*.*"
		Me.SaveFileDialog1.Title = "Select Export Filename"
		'
		'frmExport
		'
		Me.AcceptButton = Me.cmdExport
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.Text = "Export Data"
		Me.ClientSize = New System.Drawing.Size(506, 405)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.frameExport)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdExport)
		Me.Controls.Add(Me.lblExported)
		Me.Controls.Add(Me.lblNum)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(132, 153)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmExport"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.frameExport.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
