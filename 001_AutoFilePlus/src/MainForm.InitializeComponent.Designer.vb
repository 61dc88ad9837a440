Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports Microsoft.Win32
Imports C1.C1Zip
Imports VSPrinter8Lib
Imports System.Drawing.SystemIcons
Imports System.ComponentModel
Imports System.Drawing
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public WithEvents dtServiceRemDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtServiceDate As System.Windows.Forms.DateTimePicker
    Public WithEvents gridViewer As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Public WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Public WithEvents cmdEdit As System.Windows.Forms.ToolStripButton
    Public WithEvents cmdDel As System.Windows.Forms.ToolStripButton
    Public WithEvents cmdNewSave As System.Windows.Forms.ToolStripButton
    Public WithEvents cmdNewCancel As System.Windows.Forms.ToolStripButton
    Public WithEvents frmTrip As System.Windows.Forms.GroupBox
    Public WithEvents dtTripEndTime As System.Windows.Forms.DateTimePicker
    Public WithEvents dtTripStartTime As System.Windows.Forms.DateTimePicker
    Public WithEvents dtTripStartDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtTripEndDate As System.Windows.Forms.DateTimePicker
    Public WithEvents txtTripDuration As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtTripNotes As System.Windows.Forms.TextBox
    Public WithEvents lblTripNotes As System.Windows.Forms.Label
    Public WithEvents txtTripStartOdo As System.Windows.Forms.TextBox
    Public WithEvents txtTripEndOdo As System.Windows.Forms.TextBox
    Public WithEvents cboTripDest As System.Windows.Forms.ComboBox
    Public WithEvents txtTripStatus As System.Windows.Forms.TextBox
    Public WithEvents txtTripIDNum As System.Windows.Forms.TextBox
    Public WithEvents txtTripKey As System.Windows.Forms.TextBox
    Public WithEvents cboTripCat As System.Windows.Forms.ComboBox
    Public WithEvents cboTripFor As System.Windows.Forms.ComboBox
    Public WithEvents cboTripWhy As System.Windows.Forms.ComboBox
    Public WithEvents txtTripDist As System.Windows.Forms.TextBox
    Public WithEvents cboTripVeh As System.Windows.Forms.ComboBox
    Public WithEvents lblTripEndOdoUnits As System.Windows.Forms.Label
    Public WithEvents lblTripEndOdo As System.Windows.Forms.Label
    Public WithEvents lblTripStartTime As System.Windows.Forms.Label
    Public WithEvents lblTripDest As System.Windows.Forms.Label
    Public WithEvents lblTripStartDate As System.Windows.Forms.Label
    Public WithEvents lblTripCat As System.Windows.Forms.Label
    Public WithEvents lblTripFor As System.Windows.Forms.Label
    Public WithEvents lblTripWhy As System.Windows.Forms.Label
    Public WithEvents lblTripStartOdo As System.Windows.Forms.Label
    Public WithEvents lblTripDist As System.Windows.Forms.Label
    Public WithEvents lblTripVeh As System.Windows.Forms.Label
    Public WithEvents lblTripStartOdoUnits As System.Windows.Forms.Label
    Public WithEvents lblTripDistUnits As System.Windows.Forms.Label
    Public WithEvents frmFuel As System.Windows.Forms.GroupBox
    Public WithEvents dtFuelDate As System.Windows.Forms.DateTimePicker
    Public WithEvents txtFuelFillup As System.Windows.Forms.TextBox
    Public WithEvents chkFillup As System.Windows.Forms.CheckBox
    Public WithEvents cboFuelVeh As System.Windows.Forms.ComboBox
    Public WithEvents txtFuelComp As System.Windows.Forms.TextBox
    Public WithEvents txtFuelEcon As System.Windows.Forms.TextBox
    Public WithEvents txtFuelCostQty As System.Windows.Forms.TextBox
    Public WithEvents txtFuelTrip As System.Windows.Forms.TextBox
    Public WithEvents txtFuelOdo As System.Windows.Forms.TextBox
    Public WithEvents cboFuelGrade As System.Windows.Forms.ComboBox
    Public WithEvents cboFuelPmtType As System.Windows.Forms.ComboBox
    Public WithEvents cboFuelFor As System.Windows.Forms.ComboBox
    Public WithEvents cboFuelCategory As System.Windows.Forms.ComboBox
    Public WithEvents txtFuelCost As System.Windows.Forms.TextBox
    Public WithEvents txtFuelKey As System.Windows.Forms.TextBox
    Public WithEvents txtFuelIDNum As System.Windows.Forms.TextBox
    Public WithEvents txtFuelSTATUS As System.Windows.Forms.TextBox
    Public WithEvents cboFuelVendor As System.Windows.Forms.ComboBox
    Public WithEvents txtFuelNotes As System.Windows.Forms.TextBox
    Public WithEvents txtFuelQty As System.Windows.Forms.TextBox
    Public WithEvents lblFuelEconUnits As System.Windows.Forms.Label
    Public WithEvents lblFuelTripUnits As System.Windows.Forms.Label
    Public WithEvents lblFuelQtyUnits As System.Windows.Forms.Label
    Public WithEvents lblFuelOdoUnits As System.Windows.Forms.Label
    Public WithEvents lblFuelVeh As System.Windows.Forms.Label
    Public WithEvents lblFuelComp As System.Windows.Forms.Label
    Public WithEvents lblFuelEcon As System.Windows.Forms.Label
    Public WithEvents lblFuelCostQty As System.Windows.Forms.Label
    Public WithEvents lblFuelTrip As System.Windows.Forms.Label
    Public WithEvents lblFuelOdo As System.Windows.Forms.Label
    Public WithEvents lblFuelGrade As System.Windows.Forms.Label
    Public WithEvents lblFuelPmt As System.Windows.Forms.Label
    Public WithEvents lblFuelFor As System.Windows.Forms.Label
    Public WithEvents lblFuelCat As System.Windows.Forms.Label
    Public WithEvents lblFuelCost As System.Windows.Forms.Label
    Public WithEvents lblFuelDate As System.Windows.Forms.Label
    Public WithEvents lblFuelVend As System.Windows.Forms.Label
    Public WithEvents lblFuelNotes As System.Windows.Forms.Label
    Public WithEvents lblFuelQty As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdMemo = New System.Windows.Forms.Button()
        Me.cmdTrip = New System.Windows.Forms.Button()
        Me.cmdService = New System.Windows.Forms.Button()
        Me.cmdFuel = New System.Windows.Forms.Button()
        Me.cmdMasterLists = New System.Windows.Forms.Button()
        Me.cmdServiceList = New System.Windows.Forms.Button()
        Me.frmServiceRem = New System.Windows.Forms.GroupBox()
        Me.dtServiceRemDate = New System.Windows.Forms.DateTimePicker()
        Me.chkServiceRemDist = New System.Windows.Forms.CheckBox()
        Me.chkServiceRemDate = New System.Windows.Forms.CheckBox()
        Me.cboServiceRemVeh = New System.Windows.Forms.ComboBox()
        Me.txtRemDist = New System.Windows.Forms.TextBox()
        Me.txtServiceRemKey = New System.Windows.Forms.TextBox()
        Me.txtServiceRemIDNum = New System.Windows.Forms.TextBox()
        Me.txtServiceRemStatus = New System.Windows.Forms.TextBox()
        Me.cboServiceRem = New System.Windows.Forms.ComboBox()
        Me.lblRemDistUnits = New System.Windows.Forms.Label()
        Me.lblRemVeh = New System.Windows.Forms.Label()
        Me.lblRemService = New System.Windows.Forms.Label()
        Me.frmService = New System.Windows.Forms.GroupBox()
        Me.dtServiceDate = New System.Windows.Forms.DateTimePicker()
        Me.cboService = New System.Windows.Forms.ComboBox()
        Me.txtServDesc = New System.Windows.Forms.TextBox()
        Me.txtServTotal = New System.Windows.Forms.TextBox()
        Me.txtServNotes = New System.Windows.Forms.TextBox()
        Me.cboServiceVend = New System.Windows.Forms.ComboBox()
        Me.txtServiceStatus = New System.Windows.Forms.TextBox()
        Me.txtServiceIDNum = New System.Windows.Forms.TextBox()
        Me.txtServiceKey = New System.Windows.Forms.TextBox()
        Me.txtServParts = New System.Windows.Forms.TextBox()
        Me.cboServiceCat = New System.Windows.Forms.ComboBox()
        Me.cboServicePmt = New System.Windows.Forms.ComboBox()
        Me.txtServOdo = New System.Windows.Forms.TextBox()
        Me.txtServTax = New System.Windows.Forms.TextBox()
        Me.txtServLabor = New System.Windows.Forms.TextBox()
        Me.cboServiceVeh = New System.Windows.Forms.ComboBox()
        Me.chkWarranty = New System.Windows.Forms.CheckBox()
        Me.txtServWarranty = New System.Windows.Forms.TextBox()
        Me.lblServServ = New System.Windows.Forms.Label()
        Me.lblServDesc = New System.Windows.Forms.Label()
        Me.lblServTotal = New System.Windows.Forms.Label()
        Me.lblServNotes = New System.Windows.Forms.Label()
        Me.lblServVend = New System.Windows.Forms.Label()
        Me.lblServDate = New System.Windows.Forms.Label()
        Me.lblServParts = New System.Windows.Forms.Label()
        Me.lblServCat = New System.Windows.Forms.Label()
        Me.lblServPmt = New System.Windows.Forms.Label()
        Me.lblServOdo = New System.Windows.Forms.Label()
        Me.lblServTax = New System.Windows.Forms.Label()
        Me.lblServLabor = New System.Windows.Forms.Label()
        Me.lblServVeh = New System.Windows.Forms.Label()
        Me.lblServOdoUnits = New System.Windows.Forms.Label()
        Me.cboVehicles = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lstKeys = New System.Windows.Forms.ListBox()
        Me.frmMemo = New System.Windows.Forms.GroupBox()
        Me.txtMemoTitle = New System.Windows.Forms.TextBox()
        Me.txtMemoKey = New System.Windows.Forms.TextBox()
        Me.txtMemoIDNum = New System.Windows.Forms.TextBox()
        Me.txtMemoStatus = New System.Windows.Forms.TextBox()
        Me.txtMemoNotes = New System.Windows.Forms.TextBox()
        Me.lblMemoTitle = New System.Windows.Forms.Label()
        Me.lblMemoNotes = New System.Windows.Forms.Label()
        Me.frmViewer = New System.Windows.Forms.Panel()
        Me.gridViewer = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblGridTitle = New System.Windows.Forms.Label()
        Me.lblButtons = New System.Windows.Forms.Label()
        Me.lblList = New System.Windows.Forms.Label()
        Me.mnuEditMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHandheld = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepEdit2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrefs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPurchase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuH1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDnldUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.cmdEdit = New System.Windows.Forms.ToolStripButton()
        Me.cmdDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdNewSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdNewCancel = New System.Windows.Forms.ToolStripButton()
        Me.frmTrip = New System.Windows.Forms.GroupBox()
        Me.dtTripEndTime = New System.Windows.Forms.DateTimePicker()
        Me.dtTripStartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtTripStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dtTripEndDate = New System.Windows.Forms.DateTimePicker()
        Me.txtTripDuration = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTripNotes = New System.Windows.Forms.TextBox()
        Me.lblTripNotes = New System.Windows.Forms.Label()
        Me.txtTripStartOdo = New System.Windows.Forms.TextBox()
        Me.txtTripEndOdo = New System.Windows.Forms.TextBox()
        Me.cboTripDest = New System.Windows.Forms.ComboBox()
        Me.txtTripStatus = New System.Windows.Forms.TextBox()
        Me.txtTripIDNum = New System.Windows.Forms.TextBox()
        Me.txtTripKey = New System.Windows.Forms.TextBox()
        Me.cboTripCat = New System.Windows.Forms.ComboBox()
        Me.cboTripFor = New System.Windows.Forms.ComboBox()
        Me.cboTripWhy = New System.Windows.Forms.ComboBox()
        Me.txtTripDist = New System.Windows.Forms.TextBox()
        Me.cboTripVeh = New System.Windows.Forms.ComboBox()
        Me.lblTripEndOdoUnits = New System.Windows.Forms.Label()
        Me.lblTripEndOdo = New System.Windows.Forms.Label()
        Me.lblTripStartTime = New System.Windows.Forms.Label()
        Me.lblTripDest = New System.Windows.Forms.Label()
        Me.lblTripStartDate = New System.Windows.Forms.Label()
        Me.lblTripCat = New System.Windows.Forms.Label()
        Me.lblTripFor = New System.Windows.Forms.Label()
        Me.lblTripWhy = New System.Windows.Forms.Label()
        Me.lblTripStartOdo = New System.Windows.Forms.Label()
        Me.lblTripDist = New System.Windows.Forms.Label()
        Me.lblTripVeh = New System.Windows.Forms.Label()
        Me.lblTripStartOdoUnits = New System.Windows.Forms.Label()
        Me.lblTripDistUnits = New System.Windows.Forms.Label()
        Me.frmFuel = New System.Windows.Forms.GroupBox()
        Me.dtFuelDate = New System.Windows.Forms.DateTimePicker()
        Me.txtFuelFillup = New System.Windows.Forms.TextBox()
        Me.chkFillup = New System.Windows.Forms.CheckBox()
        Me.cboFuelVeh = New System.Windows.Forms.ComboBox()
        Me.txtFuelComp = New System.Windows.Forms.TextBox()
        Me.txtFuelEcon = New System.Windows.Forms.TextBox()
        Me.txtFuelCostQty = New System.Windows.Forms.TextBox()
        Me.txtFuelTrip = New System.Windows.Forms.TextBox()
        Me.txtFuelOdo = New System.Windows.Forms.TextBox()
        Me.cboFuelGrade = New System.Windows.Forms.ComboBox()
        Me.cboFuelPmtType = New System.Windows.Forms.ComboBox()
        Me.cboFuelFor = New System.Windows.Forms.ComboBox()
        Me.cboFuelCategory = New System.Windows.Forms.ComboBox()
        Me.txtFuelCost = New System.Windows.Forms.TextBox()
        Me.txtFuelKey = New System.Windows.Forms.TextBox()
        Me.txtFuelIDNum = New System.Windows.Forms.TextBox()
        Me.txtFuelSTATUS = New System.Windows.Forms.TextBox()
        Me.cboFuelVendor = New System.Windows.Forms.ComboBox()
        Me.txtFuelNotes = New System.Windows.Forms.TextBox()
        Me.txtFuelQty = New System.Windows.Forms.TextBox()
        Me.lblFuelEconUnits = New System.Windows.Forms.Label()
        Me.lblFuelTripUnits = New System.Windows.Forms.Label()
        Me.lblFuelQtyUnits = New System.Windows.Forms.Label()
        Me.lblFuelOdoUnits = New System.Windows.Forms.Label()
        Me.lblFuelVeh = New System.Windows.Forms.Label()
        Me.lblFuelComp = New System.Windows.Forms.Label()
        Me.lblFuelEcon = New System.Windows.Forms.Label()
        Me.lblFuelCostQty = New System.Windows.Forms.Label()
        Me.lblFuelTrip = New System.Windows.Forms.Label()
        Me.lblFuelOdo = New System.Windows.Forms.Label()
        Me.lblFuelGrade = New System.Windows.Forms.Label()
        Me.lblFuelPmt = New System.Windows.Forms.Label()
        Me.lblFuelFor = New System.Windows.Forms.Label()
        Me.lblFuelCat = New System.Windows.Forms.Label()
        Me.lblFuelCost = New System.Windows.Forms.Label()
        Me.lblFuelDate = New System.Windows.Forms.Label()
        Me.lblFuelVend = New System.Windows.Forms.Label()
        Me.lblFuelNotes = New System.Windows.Forms.Label()
        Me.lblFuelQty = New System.Windows.Forms.Label()
        Me.frmServiceRem.SuspendLayout()
        Me.frmService.SuspendLayout()
        Me.frmMemo.SuspendLayout()
        Me.frmViewer.SuspendLayout()
        CType(Me.gridViewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.frmTrip.SuspendLayout()
        Me.frmFuel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdMemo
        '
        Me.cmdMemo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMemo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMemo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMemo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMemo.Image = CType(resources.GetObject("cmdMemo.Image"), System.Drawing.Image)
        Me.cmdMemo.Location = New System.Drawing.Point(107, 223)
        Me.cmdMemo.Name = "cmdMemo"
        Me.cmdMemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMemo.Size = New System.Drawing.Size(87, 82)
        Me.cmdMemo.TabIndex = 4
        Me.cmdMemo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdMemo, "View or edit memo records")
        Me.cmdMemo.UseVisualStyleBackColor = False
        '
        'cmdTrip
        '
        Me.cmdTrip.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTrip.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTrip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTrip.Image = CType(resources.GetObject("cmdTrip.Image"), System.Drawing.Image)
        Me.cmdTrip.Location = New System.Drawing.Point(12, 223)
        Me.cmdTrip.Name = "cmdTrip"
        Me.cmdTrip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTrip.Size = New System.Drawing.Size(89, 82)
        Me.cmdTrip.TabIndex = 3
        Me.cmdTrip.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdTrip, "View or enter Trip records")
        Me.cmdTrip.UseVisualStyleBackColor = False
        '
        'cmdService
        '
        Me.cmdService.BackColor = System.Drawing.SystemColors.Control
        Me.cmdService.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdService.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdService.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdService.Image = CType(resources.GetObject("cmdService.Image"), System.Drawing.Image)
        Me.cmdService.Location = New System.Drawing.Point(107, 128)
        Me.cmdService.Name = "cmdService"
        Me.cmdService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdService.Size = New System.Drawing.Size(89, 82)
        Me.cmdService.TabIndex = 2
        Me.cmdService.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdService, "View or enter service records")
        Me.cmdService.UseVisualStyleBackColor = False
        '
        'cmdFuel
        '
        Me.cmdFuel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFuel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFuel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFuel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFuel.Image = CType(resources.GetObject("cmdFuel.Image"), System.Drawing.Image)
        Me.cmdFuel.Location = New System.Drawing.Point(12, 128)
        Me.cmdFuel.Name = "cmdFuel"
        Me.cmdFuel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFuel.Size = New System.Drawing.Size(89, 82)
        Me.cmdFuel.TabIndex = 1
        Me.cmdFuel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdFuel, "View or enter fuel records")
        Me.cmdFuel.UseVisualStyleBackColor = False
        '
        'cmdMasterLists
        '
        Me.cmdMasterLists.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMasterLists.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMasterLists.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMasterLists.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMasterLists.Location = New System.Drawing.Point(39, 321)
        Me.cmdMasterLists.Name = "cmdMasterLists"
        Me.cmdMasterLists.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMasterLists.Size = New System.Drawing.Size(132, 25)
        Me.cmdMasterLists.TabIndex = 5
        Me.cmdMasterLists.Text = "Master Lists..."
        Me.ToolTip1.SetToolTip(Me.cmdMasterLists, "Edit Master Lists")
        Me.cmdMasterLists.UseVisualStyleBackColor = False
        '
        'cmdServiceList
        '
        Me.cmdServiceList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdServiceList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdServiceList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdServiceList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdServiceList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdServiceList.Location = New System.Drawing.Point(434, 447)
        Me.cmdServiceList.Name = "cmdServiceList"
        Me.cmdServiceList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdServiceList.Size = New System.Drawing.Size(125, 25)
        Me.cmdServiceList.TabIndex = 8
        Me.cmdServiceList.Text = "Service Reminders..."
        Me.ToolTip1.SetToolTip(Me.cmdServiceList, "Delete item being viewed")
        Me.cmdServiceList.UseVisualStyleBackColor = False
        '
        'frmServiceRem
        '
        Me.frmServiceRem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmServiceRem.BackColor = System.Drawing.SystemColors.Control
        Me.frmServiceRem.Controls.Add(Me.dtServiceRemDate)
        Me.frmServiceRem.Controls.Add(Me.chkServiceRemDist)
        Me.frmServiceRem.Controls.Add(Me.chkServiceRemDate)
        Me.frmServiceRem.Controls.Add(Me.cboServiceRemVeh)
        Me.frmServiceRem.Controls.Add(Me.txtRemDist)
        Me.frmServiceRem.Controls.Add(Me.txtServiceRemKey)
        Me.frmServiceRem.Controls.Add(Me.txtServiceRemIDNum)
        Me.frmServiceRem.Controls.Add(Me.txtServiceRemStatus)
        Me.frmServiceRem.Controls.Add(Me.cboServiceRem)
        Me.frmServiceRem.Controls.Add(Me.lblRemDistUnits)
        Me.frmServiceRem.Controls.Add(Me.lblRemVeh)
        Me.frmServiceRem.Controls.Add(Me.lblRemService)
        Me.frmServiceRem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmServiceRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmServiceRem.Location = New System.Drawing.Point(210, 58)
        Me.frmServiceRem.Name = "frmServiceRem"
        Me.frmServiceRem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmServiceRem.Size = New System.Drawing.Size(562, 475)
        Me.frmServiceRem.TabIndex = 136
        Me.frmServiceRem.TabStop = False
        Me.frmServiceRem.Text = "Service Reminder:"
        '
        'dtServiceRemDate
        '
        Me.dtServiceRemDate.AllowDrop = True
        Me.dtServiceRemDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtServiceRemDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtServiceRemDate.Location = New System.Drawing.Point(225, 71)
        Me.dtServiceRemDate.Name = "dtServiceRemDate"
        Me.dtServiceRemDate.Size = New System.Drawing.Size(98, 20)
        Me.dtServiceRemDate.TabIndex = 143
        '
        'chkServiceRemDist
        '
        Me.chkServiceRemDist.BackColor = System.Drawing.SystemColors.Control
        Me.chkServiceRemDist.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkServiceRemDist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkServiceRemDist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkServiceRemDist.Location = New System.Drawing.Point(80, 100)
        Me.chkServiceRemDist.Name = "chkServiceRemDist"
        Me.chkServiceRemDist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkServiceRemDist.Size = New System.Drawing.Size(141, 16)
        Me.chkServiceRemDist.TabIndex = 43
        Me.chkServiceRemDist.Text = "Remind before Odometer:"
        Me.chkServiceRemDist.UseVisualStyleBackColor = False
        '
        'chkServiceRemDate
        '
        Me.chkServiceRemDate.BackColor = System.Drawing.SystemColors.Control
        Me.chkServiceRemDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkServiceRemDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkServiceRemDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkServiceRemDate.Location = New System.Drawing.Point(80, 73)
        Me.chkServiceRemDate.Name = "chkServiceRemDate"
        Me.chkServiceRemDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkServiceRemDate.Size = New System.Drawing.Size(121, 16)
        Me.chkServiceRemDate.TabIndex = 41
        Me.chkServiceRemDate.Text = "Remind before Date:"
        Me.chkServiceRemDate.UseVisualStyleBackColor = False
        '
        'cboServiceRemVeh
        '
        Me.cboServiceRemVeh.BackColor = System.Drawing.SystemColors.Window
        Me.cboServiceRemVeh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboServiceRemVeh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServiceRemVeh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServiceRemVeh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboServiceRemVeh.Location = New System.Drawing.Point(80, 20)
        Me.cboServiceRemVeh.Name = "cboServiceRemVeh"
        Me.cboServiceRemVeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboServiceRemVeh.Size = New System.Drawing.Size(160, 22)
        Me.cboServiceRemVeh.TabIndex = 39
        '
        'txtRemDist
        '
        Me.txtRemDist.AcceptsReturn = True
        Me.txtRemDist.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemDist.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemDist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemDist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemDist.Location = New System.Drawing.Point(225, 98)
        Me.txtRemDist.MaxLength = 10
        Me.txtRemDist.Name = "txtRemDist"
        Me.txtRemDist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemDist.Size = New System.Drawing.Size(98, 20)
        Me.txtRemDist.TabIndex = 44
        Me.txtRemDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtServiceRemKey
        '
        Me.txtServiceRemKey.AcceptsReturn = True
        Me.txtServiceRemKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtServiceRemKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServiceRemKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceRemKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServiceRemKey.Location = New System.Drawing.Point(355, 160)
        Me.txtServiceRemKey.MaxLength = 100
        Me.txtServiceRemKey.Name = "txtServiceRemKey"
        Me.txtServiceRemKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServiceRemKey.Size = New System.Drawing.Size(71, 20)
        Me.txtServiceRemKey.TabIndex = 139
        Me.txtServiceRemKey.Tag = "hidden"
        Me.txtServiceRemKey.Visible = False
        '
        'txtServiceRemIDNum
        '
        Me.txtServiceRemIDNum.AcceptsReturn = True
        Me.txtServiceRemIDNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtServiceRemIDNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServiceRemIDNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceRemIDNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServiceRemIDNum.Location = New System.Drawing.Point(355, 180)
        Me.txtServiceRemIDNum.MaxLength = 12
        Me.txtServiceRemIDNum.Name = "txtServiceRemIDNum"
        Me.txtServiceRemIDNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServiceRemIDNum.Size = New System.Drawing.Size(71, 20)
        Me.txtServiceRemIDNum.TabIndex = 138
        Me.txtServiceRemIDNum.Tag = "hidden"
        Me.txtServiceRemIDNum.Text = "ID"
        Me.txtServiceRemIDNum.Visible = False
        '
        'txtServiceRemStatus
        '
        Me.txtServiceRemStatus.AcceptsReturn = True
        Me.txtServiceRemStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtServiceRemStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServiceRemStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceRemStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServiceRemStatus.Location = New System.Drawing.Point(355, 200)
        Me.txtServiceRemStatus.MaxLength = 20
        Me.txtServiceRemStatus.Name = "txtServiceRemStatus"
        Me.txtServiceRemStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServiceRemStatus.Size = New System.Drawing.Size(71, 20)
        Me.txtServiceRemStatus.TabIndex = 137
        Me.txtServiceRemStatus.Tag = "hidden"
        Me.txtServiceRemStatus.Text = "STATUS"
        Me.txtServiceRemStatus.Visible = False
        '
        'cboServiceRem
        '
        Me.cboServiceRem.BackColor = System.Drawing.SystemColors.Window
        Me.cboServiceRem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboServiceRem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServiceRem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboServiceRem.Location = New System.Drawing.Point(80, 45)
        Me.cboServiceRem.MaxLength = 100
        Me.cboServiceRem.Name = "cboServiceRem"
        Me.cboServiceRem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboServiceRem.Size = New System.Drawing.Size(160, 22)
        Me.cboServiceRem.TabIndex = 40
        '
        'lblRemDistUnits
        '
        Me.lblRemDistUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemDistUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemDistUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemDistUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemDistUnits.Location = New System.Drawing.Point(330, 100)
        Me.lblRemDistUnits.Name = "lblRemDistUnits"
        Me.lblRemDistUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemDistUnits.Size = New System.Drawing.Size(60, 15)
        Me.lblRemDistUnits.TabIndex = 142
        Me.lblRemDistUnits.Text = "miles"
        '
        'lblRemVeh
        '
        Me.lblRemVeh.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemVeh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemVeh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemVeh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemVeh.Location = New System.Drawing.Point(25, 25)
        Me.lblRemVeh.Name = "lblRemVeh"
        Me.lblRemVeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemVeh.Size = New System.Drawing.Size(53, 15)
        Me.lblRemVeh.TabIndex = 141
        Me.lblRemVeh.Text = "Vehicle:"
        Me.lblRemVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRemService
        '
        Me.lblRemService.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemService.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemService.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemService.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemService.Location = New System.Drawing.Point(10, 50)
        Me.lblRemService.Name = "lblRemService"
        Me.lblRemService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemService.Size = New System.Drawing.Size(68, 15)
        Me.lblRemService.TabIndex = 140
        Me.lblRemService.Text = "Service:"
        Me.lblRemService.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmService
        '
        Me.frmService.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmService.BackColor = System.Drawing.SystemColors.Control
        Me.frmService.Controls.Add(Me.dtServiceDate)
        Me.frmService.Controls.Add(Me.cboService)
        Me.frmService.Controls.Add(Me.txtServDesc)
        Me.frmService.Controls.Add(Me.txtServTotal)
        Me.frmService.Controls.Add(Me.txtServNotes)
        Me.frmService.Controls.Add(Me.cboServiceVend)
        Me.frmService.Controls.Add(Me.txtServiceStatus)
        Me.frmService.Controls.Add(Me.txtServiceIDNum)
        Me.frmService.Controls.Add(Me.txtServiceKey)
        Me.frmService.Controls.Add(Me.txtServParts)
        Me.frmService.Controls.Add(Me.cboServiceCat)
        Me.frmService.Controls.Add(Me.cboServicePmt)
        Me.frmService.Controls.Add(Me.txtServOdo)
        Me.frmService.Controls.Add(Me.txtServTax)
        Me.frmService.Controls.Add(Me.txtServLabor)
        Me.frmService.Controls.Add(Me.cboServiceVeh)
        Me.frmService.Controls.Add(Me.chkWarranty)
        Me.frmService.Controls.Add(Me.txtServWarranty)
        Me.frmService.Controls.Add(Me.lblServServ)
        Me.frmService.Controls.Add(Me.lblServDesc)
        Me.frmService.Controls.Add(Me.lblServTotal)
        Me.frmService.Controls.Add(Me.lblServNotes)
        Me.frmService.Controls.Add(Me.lblServVend)
        Me.frmService.Controls.Add(Me.lblServDate)
        Me.frmService.Controls.Add(Me.lblServParts)
        Me.frmService.Controls.Add(Me.lblServCat)
        Me.frmService.Controls.Add(Me.lblServPmt)
        Me.frmService.Controls.Add(Me.lblServOdo)
        Me.frmService.Controls.Add(Me.lblServTax)
        Me.frmService.Controls.Add(Me.lblServLabor)
        Me.frmService.Controls.Add(Me.lblServVeh)
        Me.frmService.Controls.Add(Me.lblServOdoUnits)
        Me.frmService.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmService.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmService.Location = New System.Drawing.Point(210, 58)
        Me.frmService.Name = "frmService"
        Me.frmService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmService.Size = New System.Drawing.Size(562, 475)
        Me.frmService.TabIndex = 111
        Me.frmService.TabStop = False
        Me.frmService.Text = "Service / Expense Record:"
        '
        'dtServiceDate
        '
        Me.dtServiceDate.AllowDrop = True
        Me.dtServiceDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtServiceDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtServiceDate.Location = New System.Drawing.Point(80, 71)
        Me.dtServiceDate.Name = "dtServiceDate"
        Me.dtServiceDate.Size = New System.Drawing.Size(98, 20)
        Me.dtServiceDate.TabIndex = 130
        '
        'cboService
        '
        Me.cboService.BackColor = System.Drawing.SystemColors.Window
        Me.cboService.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboService.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboService.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboService.Location = New System.Drawing.Point(80, 45)
        Me.cboService.MaxLength = 100
        Me.cboService.Name = "cboService"
        Me.cboService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboService.Size = New System.Drawing.Size(160, 22)
        Me.cboService.TabIndex = 46
        '
        'txtServDesc
        '
        Me.txtServDesc.AcceptsReturn = True
        Me.txtServDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtServDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServDesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServDesc.Location = New System.Drawing.Point(80, 245)
        Me.txtServDesc.MaxLength = 2000
        Me.txtServDesc.Multiline = True
        Me.txtServDesc.Name = "txtServDesc"
        Me.txtServDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServDesc.Size = New System.Drawing.Size(345, 50)
        Me.txtServDesc.TabIndex = 56
        '
        'txtServTotal
        '
        Me.txtServTotal.AcceptsReturn = True
        Me.txtServTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtServTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServTotal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServTotal.Location = New System.Drawing.Point(80, 120)
        Me.txtServTotal.MaxLength = 10
        Me.txtServTotal.Name = "txtServTotal"
        Me.txtServTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServTotal.Size = New System.Drawing.Size(98, 20)
        Me.txtServTotal.TabIndex = 49
        Me.txtServTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtServNotes
        '
        Me.txtServNotes.AcceptsReturn = True
        Me.txtServNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtServNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServNotes.Location = New System.Drawing.Point(80, 300)
        Me.txtServNotes.MaxLength = 2000
        Me.txtServNotes.Multiline = True
        Me.txtServNotes.Name = "txtServNotes"
        Me.txtServNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServNotes.Size = New System.Drawing.Size(345, 47)
        Me.txtServNotes.TabIndex = 57
        '
        'cboServiceVend
        '
        Me.cboServiceVend.BackColor = System.Drawing.SystemColors.Window
        Me.cboServiceVend.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboServiceVend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServiceVend.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboServiceVend.Location = New System.Drawing.Point(80, 170)
        Me.cboServiceVend.MaxLength = 100
        Me.cboServiceVend.Name = "cboServiceVend"
        Me.cboServiceVend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboServiceVend.Size = New System.Drawing.Size(135, 22)
        Me.cboServiceVend.TabIndex = 53
        '
        'txtServiceStatus
        '
        Me.txtServiceStatus.AcceptsReturn = True
        Me.txtServiceStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtServiceStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServiceStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServiceStatus.Location = New System.Drawing.Point(355, 200)
        Me.txtServiceStatus.MaxLength = 20
        Me.txtServiceStatus.Name = "txtServiceStatus"
        Me.txtServiceStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServiceStatus.Size = New System.Drawing.Size(71, 20)
        Me.txtServiceStatus.TabIndex = 115
        Me.txtServiceStatus.Tag = "hidden"
        Me.txtServiceStatus.Text = "STATUS"
        Me.txtServiceStatus.Visible = False
        '
        'txtServiceIDNum
        '
        Me.txtServiceIDNum.AcceptsReturn = True
        Me.txtServiceIDNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtServiceIDNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServiceIDNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceIDNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServiceIDNum.Location = New System.Drawing.Point(355, 180)
        Me.txtServiceIDNum.MaxLength = 12
        Me.txtServiceIDNum.Name = "txtServiceIDNum"
        Me.txtServiceIDNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServiceIDNum.Size = New System.Drawing.Size(71, 20)
        Me.txtServiceIDNum.TabIndex = 114
        Me.txtServiceIDNum.Tag = "hidden"
        Me.txtServiceIDNum.Text = "ID"
        Me.txtServiceIDNum.Visible = False
        '
        'txtServiceKey
        '
        Me.txtServiceKey.AcceptsReturn = True
        Me.txtServiceKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtServiceKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServiceKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServiceKey.Location = New System.Drawing.Point(355, 160)
        Me.txtServiceKey.MaxLength = 100
        Me.txtServiceKey.Name = "txtServiceKey"
        Me.txtServiceKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServiceKey.Size = New System.Drawing.Size(71, 20)
        Me.txtServiceKey.TabIndex = 113
        Me.txtServiceKey.Tag = "hidden"
        Me.txtServiceKey.Visible = False
        '
        'txtServParts
        '
        Me.txtServParts.AcceptsReturn = True
        Me.txtServParts.BackColor = System.Drawing.SystemColors.Window
        Me.txtServParts.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServParts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServParts.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServParts.Location = New System.Drawing.Point(295, 95)
        Me.txtServParts.MaxLength = 10
        Me.txtServParts.Name = "txtServParts"
        Me.txtServParts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServParts.Size = New System.Drawing.Size(78, 20)
        Me.txtServParts.TabIndex = 50
        Me.txtServParts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboServiceCat
        '
        Me.cboServiceCat.BackColor = System.Drawing.SystemColors.Window
        Me.cboServiceCat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboServiceCat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServiceCat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboServiceCat.Location = New System.Drawing.Point(80, 220)
        Me.cboServiceCat.MaxLength = 100
        Me.cboServiceCat.Name = "cboServiceCat"
        Me.cboServiceCat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboServiceCat.Size = New System.Drawing.Size(135, 22)
        Me.cboServiceCat.TabIndex = 55
        '
        'cboServicePmt
        '
        Me.cboServicePmt.BackColor = System.Drawing.SystemColors.Window
        Me.cboServicePmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboServicePmt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServicePmt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboServicePmt.Location = New System.Drawing.Point(80, 195)
        Me.cboServicePmt.MaxLength = 100
        Me.cboServicePmt.Name = "cboServicePmt"
        Me.cboServicePmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboServicePmt.Size = New System.Drawing.Size(135, 22)
        Me.cboServicePmt.TabIndex = 54
        '
        'txtServOdo
        '
        Me.txtServOdo.AcceptsReturn = True
        Me.txtServOdo.BackColor = System.Drawing.SystemColors.Window
        Me.txtServOdo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServOdo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServOdo.Location = New System.Drawing.Point(80, 95)
        Me.txtServOdo.MaxLength = 10
        Me.txtServOdo.Name = "txtServOdo"
        Me.txtServOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServOdo.Size = New System.Drawing.Size(98, 20)
        Me.txtServOdo.TabIndex = 48
        Me.txtServOdo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtServTax
        '
        Me.txtServTax.AcceptsReturn = True
        Me.txtServTax.BackColor = System.Drawing.SystemColors.Window
        Me.txtServTax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServTax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServTax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServTax.Location = New System.Drawing.Point(295, 145)
        Me.txtServTax.MaxLength = 10
        Me.txtServTax.Name = "txtServTax"
        Me.txtServTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServTax.Size = New System.Drawing.Size(78, 20)
        Me.txtServTax.TabIndex = 52
        Me.txtServTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtServLabor
        '
        Me.txtServLabor.AcceptsReturn = True
        Me.txtServLabor.BackColor = System.Drawing.SystemColors.Window
        Me.txtServLabor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServLabor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServLabor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServLabor.Location = New System.Drawing.Point(295, 120)
        Me.txtServLabor.MaxLength = 10
        Me.txtServLabor.Name = "txtServLabor"
        Me.txtServLabor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServLabor.Size = New System.Drawing.Size(78, 20)
        Me.txtServLabor.TabIndex = 51
        Me.txtServLabor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboServiceVeh
        '
        Me.cboServiceVeh.BackColor = System.Drawing.SystemColors.Window
        Me.cboServiceVeh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboServiceVeh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServiceVeh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServiceVeh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboServiceVeh.Location = New System.Drawing.Point(80, 20)
        Me.cboServiceVeh.Name = "cboServiceVeh"
        Me.cboServiceVeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboServiceVeh.Size = New System.Drawing.Size(160, 22)
        Me.cboServiceVeh.TabIndex = 45
        '
        'chkWarranty
        '
        Me.chkWarranty.BackColor = System.Drawing.SystemColors.Control
        Me.chkWarranty.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWarranty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWarranty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWarranty.Location = New System.Drawing.Point(80, 147)
        Me.chkWarranty.Name = "chkWarranty"
        Me.chkWarranty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWarranty.Size = New System.Drawing.Size(84, 16)
        Me.chkWarranty.TabIndex = 60
        Me.chkWarranty.Text = "Warranty"
        Me.chkWarranty.UseVisualStyleBackColor = False
        '
        'txtServWarranty
        '
        Me.txtServWarranty.AcceptsReturn = True
        Me.txtServWarranty.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtServWarranty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServWarranty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServWarranty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServWarranty.Location = New System.Drawing.Point(162, 145)
        Me.txtServWarranty.MaxLength = 200
        Me.txtServWarranty.Name = "txtServWarranty"
        Me.txtServWarranty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServWarranty.Size = New System.Drawing.Size(33, 20)
        Me.txtServWarranty.TabIndex = 112
        Me.txtServWarranty.Tag = "hidden"
        Me.txtServWarranty.Text = "1"
        Me.txtServWarranty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServWarranty.Visible = False
        '
        'lblServServ
        '
        Me.lblServServ.BackColor = System.Drawing.SystemColors.Control
        Me.lblServServ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServServ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServServ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServServ.Location = New System.Drawing.Point(10, 50)
        Me.lblServServ.Name = "lblServServ"
        Me.lblServServ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServServ.Size = New System.Drawing.Size(68, 15)
        Me.lblServServ.TabIndex = 129
        Me.lblServServ.Text = "Service:"
        Me.lblServServ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServDesc
        '
        Me.lblServDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblServDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServDesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServDesc.Location = New System.Drawing.Point(12, 250)
        Me.lblServDesc.Name = "lblServDesc"
        Me.lblServDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServDesc.Size = New System.Drawing.Size(66, 15)
        Me.lblServDesc.TabIndex = 128
        Me.lblServDesc.Text = "Description:"
        Me.lblServDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServTotal
        '
        Me.lblServTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblServTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServTotal.Location = New System.Drawing.Point(9, 125)
        Me.lblServTotal.Name = "lblServTotal"
        Me.lblServTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServTotal.Size = New System.Drawing.Size(69, 15)
        Me.lblServTotal.TabIndex = 127
        Me.lblServTotal.Text = "Total:"
        Me.lblServTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServNotes
        '
        Me.lblServNotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblServNotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServNotes.Location = New System.Drawing.Point(37, 300)
        Me.lblServNotes.Name = "lblServNotes"
        Me.lblServNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServNotes.Size = New System.Drawing.Size(41, 15)
        Me.lblServNotes.TabIndex = 126
        Me.lblServNotes.Text = "Notes:"
        Me.lblServNotes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServVend
        '
        Me.lblServVend.BackColor = System.Drawing.SystemColors.Control
        Me.lblServVend.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServVend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServVend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServVend.Location = New System.Drawing.Point(25, 175)
        Me.lblServVend.Name = "lblServVend"
        Me.lblServVend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServVend.Size = New System.Drawing.Size(53, 15)
        Me.lblServVend.TabIndex = 125
        Me.lblServVend.Text = "Vendor:"
        Me.lblServVend.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServDate
        '
        Me.lblServDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblServDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServDate.Location = New System.Drawing.Point(36, 75)
        Me.lblServDate.Name = "lblServDate"
        Me.lblServDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServDate.Size = New System.Drawing.Size(42, 15)
        Me.lblServDate.TabIndex = 124
        Me.lblServDate.Text = "Date:"
        Me.lblServDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServParts
        '
        Me.lblServParts.BackColor = System.Drawing.SystemColors.Control
        Me.lblServParts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServParts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServParts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServParts.Location = New System.Drawing.Point(225, 100)
        Me.lblServParts.Name = "lblServParts"
        Me.lblServParts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServParts.Size = New System.Drawing.Size(68, 15)
        Me.lblServParts.TabIndex = 123
        Me.lblServParts.Text = "Parts:"
        Me.lblServParts.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServCat
        '
        Me.lblServCat.BackColor = System.Drawing.SystemColors.Control
        Me.lblServCat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServCat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServCat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServCat.Location = New System.Drawing.Point(9, 225)
        Me.lblServCat.Name = "lblServCat"
        Me.lblServCat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServCat.Size = New System.Drawing.Size(69, 15)
        Me.lblServCat.TabIndex = 122
        Me.lblServCat.Text = "Category:"
        Me.lblServCat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServPmt
        '
        Me.lblServPmt.BackColor = System.Drawing.SystemColors.Control
        Me.lblServPmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServPmt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServPmt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServPmt.Location = New System.Drawing.Point(5, 200)
        Me.lblServPmt.Name = "lblServPmt"
        Me.lblServPmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServPmt.Size = New System.Drawing.Size(73, 15)
        Me.lblServPmt.TabIndex = 121
        Me.lblServPmt.Text = "Payment Type:"
        Me.lblServPmt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServOdo
        '
        Me.lblServOdo.BackColor = System.Drawing.SystemColors.Control
        Me.lblServOdo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServOdo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServOdo.Location = New System.Drawing.Point(6, 100)
        Me.lblServOdo.Name = "lblServOdo"
        Me.lblServOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServOdo.Size = New System.Drawing.Size(72, 15)
        Me.lblServOdo.TabIndex = 120
        Me.lblServOdo.Text = "Odometer:"
        Me.lblServOdo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServTax
        '
        Me.lblServTax.BackColor = System.Drawing.SystemColors.Control
        Me.lblServTax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServTax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServTax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServTax.Location = New System.Drawing.Point(225, 150)
        Me.lblServTax.Name = "lblServTax"
        Me.lblServTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServTax.Size = New System.Drawing.Size(68, 15)
        Me.lblServTax.TabIndex = 119
        Me.lblServTax.Text = "Tax:"
        Me.lblServTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServLabor
        '
        Me.lblServLabor.BackColor = System.Drawing.SystemColors.Control
        Me.lblServLabor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServLabor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServLabor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServLabor.Location = New System.Drawing.Point(225, 125)
        Me.lblServLabor.Name = "lblServLabor"
        Me.lblServLabor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServLabor.Size = New System.Drawing.Size(68, 15)
        Me.lblServLabor.TabIndex = 118
        Me.lblServLabor.Text = "Labor:"
        Me.lblServLabor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServVeh
        '
        Me.lblServVeh.BackColor = System.Drawing.SystemColors.Control
        Me.lblServVeh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServVeh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServVeh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServVeh.Location = New System.Drawing.Point(25, 25)
        Me.lblServVeh.Name = "lblServVeh"
        Me.lblServVeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServVeh.Size = New System.Drawing.Size(53, 15)
        Me.lblServVeh.TabIndex = 117
        Me.lblServVeh.Text = "Vehicle:"
        Me.lblServVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblServOdoUnits
        '
        Me.lblServOdoUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblServOdoUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServOdoUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServOdoUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServOdoUnits.Location = New System.Drawing.Point(185, 98)
        Me.lblServOdoUnits.Name = "lblServOdoUnits"
        Me.lblServOdoUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServOdoUnits.Size = New System.Drawing.Size(60, 15)
        Me.lblServOdoUnits.TabIndex = 116
        Me.lblServOdoUnits.Text = "miles"
        '
        'cboVehicles
        '
        Me.cboVehicles.BackColor = System.Drawing.SystemColors.Window
        Me.cboVehicles.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVehicles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVehicles.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVehicles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVehicles.Location = New System.Drawing.Point(12, 73)
        Me.cboVehicles.Name = "cboVehicles"
        Me.cboVehicles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVehicles.Size = New System.Drawing.Size(182, 22)
        Me.cboVehicles.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lstKeys
        '
        Me.lstKeys.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstKeys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstKeys.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstKeys.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstKeys.ItemHeight = 14
        Me.lstKeys.Location = New System.Drawing.Point(87, 80)
        Me.lstKeys.Name = "lstKeys"
        Me.lstKeys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstKeys.Size = New System.Drawing.Size(113, 32)
        Me.lstKeys.TabIndex = 75
        Me.lstKeys.Tag = "hidden"
        Me.lstKeys.Visible = False
        '
        'frmMemo
        '
        Me.frmMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmMemo.BackColor = System.Drawing.SystemColors.Control
        Me.frmMemo.Controls.Add(Me.txtMemoTitle)
        Me.frmMemo.Controls.Add(Me.txtMemoKey)
        Me.frmMemo.Controls.Add(Me.txtMemoIDNum)
        Me.frmMemo.Controls.Add(Me.txtMemoStatus)
        Me.frmMemo.Controls.Add(Me.txtMemoNotes)
        Me.frmMemo.Controls.Add(Me.lblMemoTitle)
        Me.frmMemo.Controls.Add(Me.lblMemoNotes)
        Me.frmMemo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMemo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMemo.Location = New System.Drawing.Point(210, 58)
        Me.frmMemo.Name = "frmMemo"
        Me.frmMemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMemo.Size = New System.Drawing.Size(562, 475)
        Me.frmMemo.TabIndex = 130
        Me.frmMemo.TabStop = False
        Me.frmMemo.Text = "Memo Record:"
        '
        'txtMemoTitle
        '
        Me.txtMemoTitle.AcceptsReturn = True
        Me.txtMemoTitle.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemoTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemoTitle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemoTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemoTitle.Location = New System.Drawing.Point(80, 25)
        Me.txtMemoTitle.MaxLength = 100
        Me.txtMemoTitle.Name = "txtMemoTitle"
        Me.txtMemoTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemoTitle.Size = New System.Drawing.Size(424, 20)
        Me.txtMemoTitle.TabIndex = 58
        '
        'txtMemoKey
        '
        Me.txtMemoKey.AcceptsReturn = True
        Me.txtMemoKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMemoKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemoKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemoKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemoKey.Location = New System.Drawing.Point(485, 19)
        Me.txtMemoKey.MaxLength = 100
        Me.txtMemoKey.Name = "txtMemoKey"
        Me.txtMemoKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemoKey.Size = New System.Drawing.Size(71, 20)
        Me.txtMemoKey.TabIndex = 133
        Me.txtMemoKey.Tag = "hidden"
        Me.txtMemoKey.Visible = False
        '
        'txtMemoIDNum
        '
        Me.txtMemoIDNum.AcceptsReturn = True
        Me.txtMemoIDNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMemoIDNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemoIDNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemoIDNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemoIDNum.Location = New System.Drawing.Point(485, 39)
        Me.txtMemoIDNum.MaxLength = 12
        Me.txtMemoIDNum.Name = "txtMemoIDNum"
        Me.txtMemoIDNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemoIDNum.Size = New System.Drawing.Size(71, 20)
        Me.txtMemoIDNum.TabIndex = 132
        Me.txtMemoIDNum.Tag = "hidden"
        Me.txtMemoIDNum.Text = "ID"
        Me.txtMemoIDNum.Visible = False
        '
        'txtMemoStatus
        '
        Me.txtMemoStatus.AcceptsReturn = True
        Me.txtMemoStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMemoStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemoStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemoStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemoStatus.Location = New System.Drawing.Point(485, 59)
        Me.txtMemoStatus.MaxLength = 20
        Me.txtMemoStatus.Name = "txtMemoStatus"
        Me.txtMemoStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemoStatus.Size = New System.Drawing.Size(71, 20)
        Me.txtMemoStatus.TabIndex = 131
        Me.txtMemoStatus.Tag = "hidden"
        Me.txtMemoStatus.Text = "STATUS"
        Me.txtMemoStatus.Visible = False
        '
        'txtMemoNotes
        '
        Me.txtMemoNotes.AcceptsReturn = True
        Me.txtMemoNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemoNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMemoNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemoNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMemoNotes.Location = New System.Drawing.Point(80, 50)
        Me.txtMemoNotes.MaxLength = 2000
        Me.txtMemoNotes.Multiline = True
        Me.txtMemoNotes.Name = "txtMemoNotes"
        Me.txtMemoNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMemoNotes.Size = New System.Drawing.Size(424, 408)
        Me.txtMemoNotes.TabIndex = 59
        '
        'lblMemoTitle
        '
        Me.lblMemoTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblMemoTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemoTitle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemoTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemoTitle.Location = New System.Drawing.Point(19, 30)
        Me.lblMemoTitle.Name = "lblMemoTitle"
        Me.lblMemoTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemoTitle.Size = New System.Drawing.Size(57, 15)
        Me.lblMemoTitle.TabIndex = 135
        Me.lblMemoTitle.Text = "Title:"
        Me.lblMemoTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMemoNotes
        '
        Me.lblMemoNotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblMemoNotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemoNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemoNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemoNotes.Location = New System.Drawing.Point(13, 50)
        Me.lblMemoNotes.Name = "lblMemoNotes"
        Me.lblMemoNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemoNotes.Size = New System.Drawing.Size(63, 15)
        Me.lblMemoNotes.TabIndex = 134
        Me.lblMemoNotes.Text = "Notes:"
        Me.lblMemoNotes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmViewer
        '
        Me.frmViewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmViewer.BackColor = System.Drawing.SystemColors.Control
        Me.frmViewer.Controls.Add(Me.gridViewer)
        Me.frmViewer.Controls.Add(Me.cmdServiceList)
        Me.frmViewer.Controls.Add(Me.lblGridTitle)
        Me.frmViewer.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmViewer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmViewer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmViewer.Location = New System.Drawing.Point(210, 58)
        Me.frmViewer.Name = "frmViewer"
        Me.frmViewer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmViewer.Size = New System.Drawing.Size(562, 475)
        Me.frmViewer.TabIndex = 64
        '
        'gridViewer
        '
        Me.gridViewer.AllowEditing = False
        Me.gridViewer.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridViewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridViewer.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.gridViewer.AutoSearchDelay = 2.0R
        Me.gridViewer.ColumnInfo = "3,0,0,0,0,85,Columns:"
        Me.gridViewer.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridViewer.Location = New System.Drawing.Point(6, 15)
        Me.gridViewer.Name = "gridViewer"
        Me.gridViewer.Rows.Count = 1
        Me.gridViewer.Rows.DefaultSize = 17
        Me.gridViewer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridViewer.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.gridViewer.ShowSort = False
        Me.gridViewer.Size = New System.Drawing.Size(553, 426)
        Me.gridViewer.StyleInfo = resources.GetString("gridViewer.StyleInfo")
        Me.gridViewer.TabIndex = 92
        '
        'lblGridTitle
        '
        Me.lblGridTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblGridTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGridTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGridTitle.Location = New System.Drawing.Point(5, 0)
        Me.lblGridTitle.Name = "lblGridTitle"
        Me.lblGridTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGridTitle.Size = New System.Drawing.Size(252, 15)
        Me.lblGridTitle.TabIndex = 91
        Me.lblGridTitle.Text = "Fuel Records:"
        '
        'lblButtons
        '
        Me.lblButtons.BackColor = System.Drawing.SystemColors.Control
        Me.lblButtons.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblButtons.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblButtons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblButtons.Location = New System.Drawing.Point(13, 113)
        Me.lblButtons.Name = "lblButtons"
        Me.lblButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblButtons.Size = New System.Drawing.Size(147, 15)
        Me.lblButtons.TabIndex = 63
        Me.lblButtons.Text = "Choose a Topic:"
        '
        'lblList
        '
        Me.lblList.BackColor = System.Drawing.SystemColors.Control
        Me.lblList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblList.Location = New System.Drawing.Point(13, 58)
        Me.lblList.Name = "lblList"
        Me.lblList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblList.Size = New System.Drawing.Size(147, 15)
        Me.lblList.TabIndex = 62
        Me.lblList.Text = "Vehicle:"
        '
        'mnuEditMaster
        '
        Me.mnuEditMaster.Name = "mnuEditMaster"
        Me.mnuEditMaster.Size = New System.Drawing.Size(177, 22)
        Me.mnuEditMaster.Text = "Edit Master Lists..."
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(784, 24)
        Me.MainMenu1.TabIndex = 137
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveAll, Me.mnuSep6, Me.mnuPrint, Me.mnuPrintMaster, Me.mnuGraph, Me.mnuSep3, Me.mnuBackup, Me.mnuRestore, Me.mnuSep10, Me.mnuImport, Me.mnuExport, Me.mnuSep4, Me.mnuHandheld, Me.mnuSep5, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuSaveAll
        '
        Me.mnuSaveAll.Name = "mnuSaveAll"
        Me.mnuSaveAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveAll.Size = New System.Drawing.Size(231, 22)
        Me.mnuSaveAll.Text = "&Save All"
        '
        'mnuSep6
        '
        Me.mnuSep6.Name = "mnuSep6"
        Me.mnuSep6.Size = New System.Drawing.Size(228, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(231, 22)
        Me.mnuPrint.Text = "&Print Reports..."
        '
        'mnuPrintMaster
        '
        Me.mnuPrintMaster.Enabled = False
        Me.mnuPrintMaster.Name = "mnuPrintMaster"
        Me.mnuPrintMaster.Size = New System.Drawing.Size(231, 22)
        Me.mnuPrintMaster.Text = "Print &Master Lists..."
        Me.mnuPrintMaster.Visible = False
        '
        'mnuGraph
        '
        Me.mnuGraph.Name = "mnuGraph"
        Me.mnuGraph.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuGraph.Size = New System.Drawing.Size(231, 22)
        Me.mnuGraph.Text = "&Graph Data..."
        '
        'mnuSep3
        '
        Me.mnuSep3.Name = "mnuSep3"
        Me.mnuSep3.Size = New System.Drawing.Size(228, 6)
        '
        'mnuBackup
        '
        Me.mnuBackup.Name = "mnuBackup"
        Me.mnuBackup.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuBackup.Size = New System.Drawing.Size(231, 22)
        Me.mnuBackup.Text = "&Backup Records..."
        '
        'mnuRestore
        '
        Me.mnuRestore.Name = "mnuRestore"
        Me.mnuRestore.Size = New System.Drawing.Size(231, 22)
        Me.mnuRestore.Text = "&Restore Records..."
        '
        'mnuSep10
        '
        Me.mnuSep10.Name = "mnuSep10"
        Me.mnuSep10.Size = New System.Drawing.Size(228, 6)
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuImport.Size = New System.Drawing.Size(231, 22)
        Me.mnuImport.Text = "&Import Data..."
        '
        'mnuExport
        '
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuExport.Size = New System.Drawing.Size(231, 22)
        Me.mnuExport.Text = "&Export Data..."
        '
        'mnuSep4
        '
        Me.mnuSep4.Name = "mnuSep4"
        Me.mnuSep4.Size = New System.Drawing.Size(228, 6)
        '
        'mnuHandheld
        '
        Me.mnuHandheld.Name = "mnuHandheld"
        Me.mnuHandheld.Size = New System.Drawing.Size(231, 22)
        Me.mnuHandheld.Text = "Reinstall Handheld Software..."
        '
        'mnuSep5
        '
        Me.mnuSep5.Name = "mnuSep5"
        Me.mnuSep5.Size = New System.Drawing.Size(228, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(231, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditMaster, Me.mnuSepEdit2, Me.mnuPrefs, Me.mnuPassword})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "Edit"
        '
        'mnuSepEdit2
        '
        Me.mnuSepEdit2.Name = "mnuSepEdit2"
        Me.mnuSepEdit2.Size = New System.Drawing.Size(174, 6)
        '
        'mnuPrefs
        '
        Me.mnuPrefs.Name = "mnuPrefs"
        Me.mnuPrefs.Size = New System.Drawing.Size(177, 22)
        Me.mnuPrefs.Text = "Preferences..."
        '
        'mnuPassword
        '
        Me.mnuPassword.Name = "mnuPassword"
        Me.mnuPassword.Size = New System.Drawing.Size(177, 22)
        Me.mnuPassword.Text = "Change &Password..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPurchase, Me.mnuRegister, Me.mnuManual, Me.mnuAbout, Me.mnuH1, Me.mnuWebsite, Me.mnuDnldUpdate})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'mnuPurchase
        '
        Me.mnuPurchase.Name = "mnuPurchase"
        Me.mnuPurchase.Size = New System.Drawing.Size(178, 22)
        Me.mnuPurchase.Text = "&Purchase..."
        '
        'mnuRegister
        '
        Me.mnuRegister.Name = "mnuRegister"
        Me.mnuRegister.Size = New System.Drawing.Size(178, 22)
        Me.mnuRegister.Text = "&Register..."
        '
        'mnuManual
        '
        Me.mnuManual.Name = "mnuManual"
        Me.mnuManual.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuManual.Size = New System.Drawing.Size(178, 22)
        Me.mnuManual.Text = "&Help File..."
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(178, 22)
        Me.mnuAbout.Text = "&About..."
        '
        'mnuH1
        '
        Me.mnuH1.Name = "mnuH1"
        Me.mnuH1.Size = New System.Drawing.Size(175, 6)
        '
        'mnuWebsite
        '
        Me.mnuWebsite.Name = "mnuWebsite"
        Me.mnuWebsite.Size = New System.Drawing.Size(178, 22)
        Me.mnuWebsite.Text = "&Website..."
        '
        'mnuDnldUpdate
        '
        Me.mnuDnldUpdate.Name = "mnuDnldUpdate"
        Me.mnuDnldUpdate.Size = New System.Drawing.Size(178, 22)
        Me.mnuDnldUpdate.Text = "Download &Update..."
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "AutoFile Help.chm"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 542)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(784, 22)
        Me.StatusBar1.TabIndex = 138
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel1.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(673, 22)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "Total Records:"
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.AutoSize = False
        Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(96, 22)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.cmdAdd, Me.cmdEdit, Me.cmdDel, Me.ToolStripSeparator1, Me.cmdNewSave, Me.cmdNewCancel})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 25)
        Me.ToolStrip1.TabIndex = 139
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 22)
        Me.cmdAdd.Text = "Add"
        '
        'cmdEdit
        '
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(47, 22)
        Me.cmdEdit.Text = "Edit"
        '
        'cmdDel
        '
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(60, 22)
        Me.cmdDel.Text = "Delete"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdNewSave
        '
        Me.cmdNewSave.Image = CType(resources.GetObject("cmdNewSave.Image"), System.Drawing.Image)
        Me.cmdNewSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNewSave.Name = "cmdNewSave"
        Me.cmdNewSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdNewSave.Text = "Save"
        '
        'cmdNewCancel
        '
        Me.cmdNewCancel.Image = CType(resources.GetObject("cmdNewCancel.Image"), System.Drawing.Image)
        Me.cmdNewCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNewCancel.Name = "cmdNewCancel"
        Me.cmdNewCancel.Size = New System.Drawing.Size(63, 22)
        Me.cmdNewCancel.Text = "Cancel"
        '
        'frmTrip
        '
        Me.frmTrip.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmTrip.BackColor = System.Drawing.SystemColors.Control
        Me.frmTrip.Controls.Add(Me.dtTripEndTime)
        Me.frmTrip.Controls.Add(Me.dtTripStartTime)
        Me.frmTrip.Controls.Add(Me.dtTripStartDate)
        Me.frmTrip.Controls.Add(Me.dtTripEndDate)
        Me.frmTrip.Controls.Add(Me.txtTripDuration)
        Me.frmTrip.Controls.Add(Me.Label3)
        Me.frmTrip.Controls.Add(Me.Label4)
        Me.frmTrip.Controls.Add(Me.Label1)
        Me.frmTrip.Controls.Add(Me.Label2)
        Me.frmTrip.Controls.Add(Me.txtTripNotes)
        Me.frmTrip.Controls.Add(Me.lblTripNotes)
        Me.frmTrip.Controls.Add(Me.txtTripStartOdo)
        Me.frmTrip.Controls.Add(Me.txtTripEndOdo)
        Me.frmTrip.Controls.Add(Me.cboTripDest)
        Me.frmTrip.Controls.Add(Me.txtTripStatus)
        Me.frmTrip.Controls.Add(Me.txtTripIDNum)
        Me.frmTrip.Controls.Add(Me.txtTripKey)
        Me.frmTrip.Controls.Add(Me.cboTripCat)
        Me.frmTrip.Controls.Add(Me.cboTripFor)
        Me.frmTrip.Controls.Add(Me.cboTripWhy)
        Me.frmTrip.Controls.Add(Me.txtTripDist)
        Me.frmTrip.Controls.Add(Me.cboTripVeh)
        Me.frmTrip.Controls.Add(Me.lblTripEndOdoUnits)
        Me.frmTrip.Controls.Add(Me.lblTripEndOdo)
        Me.frmTrip.Controls.Add(Me.lblTripStartTime)
        Me.frmTrip.Controls.Add(Me.lblTripDest)
        Me.frmTrip.Controls.Add(Me.lblTripStartDate)
        Me.frmTrip.Controls.Add(Me.lblTripCat)
        Me.frmTrip.Controls.Add(Me.lblTripFor)
        Me.frmTrip.Controls.Add(Me.lblTripWhy)
        Me.frmTrip.Controls.Add(Me.lblTripStartOdo)
        Me.frmTrip.Controls.Add(Me.lblTripDist)
        Me.frmTrip.Controls.Add(Me.lblTripVeh)
        Me.frmTrip.Controls.Add(Me.lblTripStartOdoUnits)
        Me.frmTrip.Controls.Add(Me.lblTripDistUnits)
        Me.frmTrip.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmTrip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTrip.Location = New System.Drawing.Point(210, 58)
        Me.frmTrip.Name = "frmTrip"
        Me.frmTrip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmTrip.Size = New System.Drawing.Size(562, 475)
        Me.frmTrip.TabIndex = 140
        Me.frmTrip.TabStop = False
        Me.frmTrip.Text = "Trip Record:"
        '
        'dtTripEndTime
        '
        Me.dtTripEndTime.AllowDrop = True
        Me.dtTripEndTime.CustomFormat = "h:mm tt"
        Me.dtTripEndTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTripEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTripEndTime.Location = New System.Drawing.Point(314, 80)
        Me.dtTripEndTime.Name = "dtTripEndTime"
        Me.dtTripEndTime.ShowUpDown = True
        Me.dtTripEndTime.Size = New System.Drawing.Size(97, 20)
        Me.dtTripEndTime.TabIndex = 123
        '
        'dtTripStartTime
        '
        Me.dtTripStartTime.AllowDrop = True
        Me.dtTripStartTime.CustomFormat = "h:mm tt"
        Me.dtTripStartTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTripStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTripStartTime.Location = New System.Drawing.Point(314, 52)
        Me.dtTripStartTime.Name = "dtTripStartTime"
        Me.dtTripStartTime.ShowUpDown = True
        Me.dtTripStartTime.Size = New System.Drawing.Size(97, 20)
        Me.dtTripStartTime.TabIndex = 122
        '
        'dtTripStartDate
        '
        Me.dtTripStartDate.AllowDrop = True
        Me.dtTripStartDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTripStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTripStartDate.Location = New System.Drawing.Point(104, 52)
        Me.dtTripStartDate.Name = "dtTripStartDate"
        Me.dtTripStartDate.Size = New System.Drawing.Size(97, 20)
        Me.dtTripStartDate.TabIndex = 121
        '
        'dtTripEndDate
        '
        Me.dtTripEndDate.AllowDrop = True
        Me.dtTripEndDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTripEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTripEndDate.Location = New System.Drawing.Point(104, 79)
        Me.dtTripEndDate.Name = "dtTripEndDate"
        Me.dtTripEndDate.Size = New System.Drawing.Size(97, 20)
        Me.dtTripEndDate.TabIndex = 120
        '
        'txtTripDuration
        '
        Me.txtTripDuration.AcceptsReturn = True
        Me.txtTripDuration.BackColor = System.Drawing.SystemColors.Window
        Me.txtTripDuration.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTripDuration.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTripDuration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTripDuration.Location = New System.Drawing.Point(104, 105)
        Me.txtTripDuration.MaxLength = 10
        Me.txtTripDuration.Name = "txtTripDuration"
        Me.txtTripDuration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTripDuration.Size = New System.Drawing.Size(98, 20)
        Me.txtTripDuration.TabIndex = 117
        Me.txtTripDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(27, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "Duration:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(209, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(45, 15)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "hh:mm"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(250, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "End Time:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(40, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "End Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTripNotes
        '
        Me.txtTripNotes.AcceptsReturn = True
        Me.txtTripNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtTripNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTripNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTripNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTripNotes.Location = New System.Drawing.Point(104, 378)
        Me.txtTripNotes.MaxLength = 2000
        Me.txtTripNotes.Multiline = True
        Me.txtTripNotes.Name = "txtTripNotes"
        Me.txtTripNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTripNotes.Size = New System.Drawing.Size(410, 80)
        Me.txtTripNotes.TabIndex = 111
        '
        'lblTripNotes
        '
        Me.lblTripNotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripNotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripNotes.Location = New System.Drawing.Point(9, 383)
        Me.lblTripNotes.Name = "lblTripNotes"
        Me.lblTripNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripNotes.Size = New System.Drawing.Size(93, 15)
        Me.lblTripNotes.TabIndex = 112
        Me.lblTripNotes.Text = "Notes:"
        Me.lblTripNotes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTripStartOdo
        '
        Me.txtTripStartOdo.AcceptsReturn = True
        Me.txtTripStartOdo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTripStartOdo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTripStartOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTripStartOdo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTripStartOdo.Location = New System.Drawing.Point(104, 148)
        Me.txtTripStartOdo.MaxLength = 10
        Me.txtTripStartOdo.Name = "txtTripStartOdo"
        Me.txtTripStartOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTripStartOdo.Size = New System.Drawing.Size(98, 20)
        Me.txtTripStartOdo.TabIndex = 15
        Me.txtTripStartOdo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTripEndOdo
        '
        Me.txtTripEndOdo.AcceptsReturn = True
        Me.txtTripEndOdo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTripEndOdo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTripEndOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTripEndOdo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTripEndOdo.Location = New System.Drawing.Point(104, 173)
        Me.txtTripEndOdo.MaxLength = 10
        Me.txtTripEndOdo.Name = "txtTripEndOdo"
        Me.txtTripEndOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTripEndOdo.Size = New System.Drawing.Size(98, 20)
        Me.txtTripEndOdo.TabIndex = 16
        Me.txtTripEndOdo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTripDest
        '
        Me.cboTripDest.BackColor = System.Drawing.SystemColors.Window
        Me.cboTripDest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTripDest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTripDest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTripDest.Location = New System.Drawing.Point(104, 278)
        Me.cboTripDest.MaxLength = 100
        Me.cboTripDest.Name = "cboTripDest"
        Me.cboTripDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTripDest.Size = New System.Drawing.Size(160, 22)
        Me.cboTripDest.TabIndex = 19
        '
        'txtTripStatus
        '
        Me.txtTripStatus.AcceptsReturn = True
        Me.txtTripStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTripStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTripStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTripStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTripStatus.Location = New System.Drawing.Point(374, 200)
        Me.txtTripStatus.MaxLength = 20
        Me.txtTripStatus.Name = "txtTripStatus"
        Me.txtTripStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTripStatus.Size = New System.Drawing.Size(71, 20)
        Me.txtTripStatus.TabIndex = 95
        Me.txtTripStatus.Tag = "hidden"
        Me.txtTripStatus.Text = "STATUS"
        Me.txtTripStatus.Visible = False
        '
        'txtTripIDNum
        '
        Me.txtTripIDNum.AcceptsReturn = True
        Me.txtTripIDNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTripIDNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTripIDNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTripIDNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTripIDNum.Location = New System.Drawing.Point(374, 180)
        Me.txtTripIDNum.MaxLength = 12
        Me.txtTripIDNum.Name = "txtTripIDNum"
        Me.txtTripIDNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTripIDNum.Size = New System.Drawing.Size(71, 20)
        Me.txtTripIDNum.TabIndex = 94
        Me.txtTripIDNum.Tag = "hidden"
        Me.txtTripIDNum.Text = "ID"
        Me.txtTripIDNum.Visible = False
        '
        'txtTripKey
        '
        Me.txtTripKey.AcceptsReturn = True
        Me.txtTripKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTripKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTripKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTripKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTripKey.Location = New System.Drawing.Point(374, 160)
        Me.txtTripKey.MaxLength = 100
        Me.txtTripKey.Name = "txtTripKey"
        Me.txtTripKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTripKey.Size = New System.Drawing.Size(71, 20)
        Me.txtTripKey.TabIndex = 93
        Me.txtTripKey.Tag = "hidden"
        Me.txtTripKey.Visible = False
        '
        'cboTripCat
        '
        Me.cboTripCat.BackColor = System.Drawing.SystemColors.Window
        Me.cboTripCat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTripCat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTripCat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTripCat.Location = New System.Drawing.Point(104, 303)
        Me.cboTripCat.MaxLength = 100
        Me.cboTripCat.Name = "cboTripCat"
        Me.cboTripCat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTripCat.Size = New System.Drawing.Size(160, 22)
        Me.cboTripCat.TabIndex = 20
        '
        'cboTripFor
        '
        Me.cboTripFor.BackColor = System.Drawing.SystemColors.Window
        Me.cboTripFor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTripFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTripFor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTripFor.Location = New System.Drawing.Point(104, 328)
        Me.cboTripFor.MaxLength = 100
        Me.cboTripFor.Name = "cboTripFor"
        Me.cboTripFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTripFor.Size = New System.Drawing.Size(160, 22)
        Me.cboTripFor.TabIndex = 21
        '
        'cboTripWhy
        '
        Me.cboTripWhy.BackColor = System.Drawing.SystemColors.Window
        Me.cboTripWhy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTripWhy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTripWhy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTripWhy.Location = New System.Drawing.Point(104, 253)
        Me.cboTripWhy.MaxLength = 100
        Me.cboTripWhy.Name = "cboTripWhy"
        Me.cboTripWhy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTripWhy.Size = New System.Drawing.Size(160, 22)
        Me.cboTripWhy.TabIndex = 18
        '
        'txtTripDist
        '
        Me.txtTripDist.AcceptsReturn = True
        Me.txtTripDist.BackColor = System.Drawing.SystemColors.Window
        Me.txtTripDist.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTripDist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTripDist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTripDist.Location = New System.Drawing.Point(104, 198)
        Me.txtTripDist.MaxLength = 10
        Me.txtTripDist.Name = "txtTripDist"
        Me.txtTripDist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTripDist.Size = New System.Drawing.Size(98, 20)
        Me.txtTripDist.TabIndex = 17
        Me.txtTripDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTripVeh
        '
        Me.cboTripVeh.BackColor = System.Drawing.SystemColors.Window
        Me.cboTripVeh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTripVeh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTripVeh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTripVeh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTripVeh.Location = New System.Drawing.Point(104, 20)
        Me.cboTripVeh.MaxLength = 100
        Me.cboTripVeh.Name = "cboTripVeh"
        Me.cboTripVeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTripVeh.Size = New System.Drawing.Size(160, 22)
        Me.cboTripVeh.TabIndex = 12
        '
        'lblTripEndOdoUnits
        '
        Me.lblTripEndOdoUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripEndOdoUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripEndOdoUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripEndOdoUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripEndOdoUnits.Location = New System.Drawing.Point(209, 176)
        Me.lblTripEndOdoUnits.Name = "lblTripEndOdoUnits"
        Me.lblTripEndOdoUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripEndOdoUnits.Size = New System.Drawing.Size(60, 15)
        Me.lblTripEndOdoUnits.TabIndex = 110
        Me.lblTripEndOdoUnits.Text = "miles"
        '
        'lblTripEndOdo
        '
        Me.lblTripEndOdo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripEndOdo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripEndOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripEndOdo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripEndOdo.Location = New System.Drawing.Point(13, 178)
        Me.lblTripEndOdo.Name = "lblTripEndOdo"
        Me.lblTripEndOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripEndOdo.Size = New System.Drawing.Size(89, 15)
        Me.lblTripEndOdo.TabIndex = 109
        Me.lblTripEndOdo.Text = "End Odometer:"
        Me.lblTripEndOdo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripStartTime
        '
        Me.lblTripStartTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripStartTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripStartTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripStartTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripStartTime.Location = New System.Drawing.Point(250, 57)
        Me.lblTripStartTime.Name = "lblTripStartTime"
        Me.lblTripStartTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripStartTime.Size = New System.Drawing.Size(62, 15)
        Me.lblTripStartTime.TabIndex = 107
        Me.lblTripStartTime.Text = "Start Time:"
        Me.lblTripStartTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripDest
        '
        Me.lblTripDest.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripDest.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripDest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripDest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripDest.Location = New System.Drawing.Point(13, 283)
        Me.lblTripDest.Name = "lblTripDest"
        Me.lblTripDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripDest.Size = New System.Drawing.Size(89, 15)
        Me.lblTripDest.TabIndex = 105
        Me.lblTripDest.Text = "Destination:"
        Me.lblTripDest.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripStartDate
        '
        Me.lblTripStartDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripStartDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripStartDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripStartDate.Location = New System.Drawing.Point(40, 57)
        Me.lblTripStartDate.Name = "lblTripStartDate"
        Me.lblTripStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripStartDate.Size = New System.Drawing.Size(62, 15)
        Me.lblTripStartDate.TabIndex = 104
        Me.lblTripStartDate.Text = "Start Date:"
        Me.lblTripStartDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripCat
        '
        Me.lblTripCat.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripCat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripCat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripCat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripCat.Location = New System.Drawing.Point(22, 308)
        Me.lblTripCat.Name = "lblTripCat"
        Me.lblTripCat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripCat.Size = New System.Drawing.Size(80, 15)
        Me.lblTripCat.TabIndex = 103
        Me.lblTripCat.Text = "Category:"
        Me.lblTripCat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripFor
        '
        Me.lblTripFor.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripFor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripFor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripFor.Location = New System.Drawing.Point(49, 333)
        Me.lblTripFor.Name = "lblTripFor"
        Me.lblTripFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripFor.Size = New System.Drawing.Size(53, 15)
        Me.lblTripFor.TabIndex = 102
        Me.lblTripFor.Text = "For:"
        Me.lblTripFor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripWhy
        '
        Me.lblTripWhy.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripWhy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripWhy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripWhy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripWhy.Location = New System.Drawing.Point(49, 258)
        Me.lblTripWhy.Name = "lblTripWhy"
        Me.lblTripWhy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripWhy.Size = New System.Drawing.Size(53, 15)
        Me.lblTripWhy.TabIndex = 101
        Me.lblTripWhy.Text = "Why:"
        Me.lblTripWhy.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripStartOdo
        '
        Me.lblTripStartOdo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripStartOdo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripStartOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripStartOdo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripStartOdo.Location = New System.Drawing.Point(16, 153)
        Me.lblTripStartOdo.Name = "lblTripStartOdo"
        Me.lblTripStartOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripStartOdo.Size = New System.Drawing.Size(86, 15)
        Me.lblTripStartOdo.TabIndex = 100
        Me.lblTripStartOdo.Text = "Start Odometer:"
        Me.lblTripStartOdo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripDist
        '
        Me.lblTripDist.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripDist.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripDist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripDist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripDist.Location = New System.Drawing.Point(27, 203)
        Me.lblTripDist.Name = "lblTripDist"
        Me.lblTripDist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripDist.Size = New System.Drawing.Size(75, 15)
        Me.lblTripDist.TabIndex = 99
        Me.lblTripDist.Text = "Distance:"
        Me.lblTripDist.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripVeh
        '
        Me.lblTripVeh.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripVeh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripVeh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripVeh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripVeh.Location = New System.Drawing.Point(25, 25)
        Me.lblTripVeh.Name = "lblTripVeh"
        Me.lblTripVeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripVeh.Size = New System.Drawing.Size(77, 15)
        Me.lblTripVeh.TabIndex = 98
        Me.lblTripVeh.Text = "Vehicle:"
        Me.lblTripVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTripStartOdoUnits
        '
        Me.lblTripStartOdoUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripStartOdoUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripStartOdoUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripStartOdoUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripStartOdoUnits.Location = New System.Drawing.Point(209, 151)
        Me.lblTripStartOdoUnits.Name = "lblTripStartOdoUnits"
        Me.lblTripStartOdoUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripStartOdoUnits.Size = New System.Drawing.Size(60, 15)
        Me.lblTripStartOdoUnits.TabIndex = 97
        Me.lblTripStartOdoUnits.Text = "miles"
        '
        'lblTripDistUnits
        '
        Me.lblTripDistUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblTripDistUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTripDistUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTripDistUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTripDistUnits.Location = New System.Drawing.Point(209, 201)
        Me.lblTripDistUnits.Name = "lblTripDistUnits"
        Me.lblTripDistUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTripDistUnits.Size = New System.Drawing.Size(45, 15)
        Me.lblTripDistUnits.TabIndex = 96
        Me.lblTripDistUnits.Text = "miles"
        '
        'frmFuel
        '
        Me.frmFuel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmFuel.BackColor = System.Drawing.SystemColors.Control
        Me.frmFuel.Controls.Add(Me.dtFuelDate)
        Me.frmFuel.Controls.Add(Me.txtFuelFillup)
        Me.frmFuel.Controls.Add(Me.chkFillup)
        Me.frmFuel.Controls.Add(Me.cboFuelVeh)
        Me.frmFuel.Controls.Add(Me.txtFuelComp)
        Me.frmFuel.Controls.Add(Me.txtFuelEcon)
        Me.frmFuel.Controls.Add(Me.txtFuelCostQty)
        Me.frmFuel.Controls.Add(Me.txtFuelTrip)
        Me.frmFuel.Controls.Add(Me.txtFuelOdo)
        Me.frmFuel.Controls.Add(Me.cboFuelGrade)
        Me.frmFuel.Controls.Add(Me.cboFuelPmtType)
        Me.frmFuel.Controls.Add(Me.cboFuelFor)
        Me.frmFuel.Controls.Add(Me.cboFuelCategory)
        Me.frmFuel.Controls.Add(Me.txtFuelCost)
        Me.frmFuel.Controls.Add(Me.txtFuelKey)
        Me.frmFuel.Controls.Add(Me.txtFuelIDNum)
        Me.frmFuel.Controls.Add(Me.txtFuelSTATUS)
        Me.frmFuel.Controls.Add(Me.cboFuelVendor)
        Me.frmFuel.Controls.Add(Me.txtFuelNotes)
        Me.frmFuel.Controls.Add(Me.txtFuelQty)
        Me.frmFuel.Controls.Add(Me.lblFuelEconUnits)
        Me.frmFuel.Controls.Add(Me.lblFuelTripUnits)
        Me.frmFuel.Controls.Add(Me.lblFuelQtyUnits)
        Me.frmFuel.Controls.Add(Me.lblFuelOdoUnits)
        Me.frmFuel.Controls.Add(Me.lblFuelVeh)
        Me.frmFuel.Controls.Add(Me.lblFuelComp)
        Me.frmFuel.Controls.Add(Me.lblFuelEcon)
        Me.frmFuel.Controls.Add(Me.lblFuelCostQty)
        Me.frmFuel.Controls.Add(Me.lblFuelTrip)
        Me.frmFuel.Controls.Add(Me.lblFuelOdo)
        Me.frmFuel.Controls.Add(Me.lblFuelGrade)
        Me.frmFuel.Controls.Add(Me.lblFuelPmt)
        Me.frmFuel.Controls.Add(Me.lblFuelFor)
        Me.frmFuel.Controls.Add(Me.lblFuelCat)
        Me.frmFuel.Controls.Add(Me.lblFuelCost)
        Me.frmFuel.Controls.Add(Me.lblFuelDate)
        Me.frmFuel.Controls.Add(Me.lblFuelVend)
        Me.frmFuel.Controls.Add(Me.lblFuelNotes)
        Me.frmFuel.Controls.Add(Me.lblFuelQty)
        Me.frmFuel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmFuel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmFuel.Location = New System.Drawing.Point(210, 58)
        Me.frmFuel.Name = "frmFuel"
        Me.frmFuel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmFuel.Size = New System.Drawing.Size(562, 475)
        Me.frmFuel.TabIndex = 141
        Me.frmFuel.TabStop = False
        Me.frmFuel.Text = "Fuel Record:"
        '
        'dtFuelDate
        '
        Me.dtFuelDate.AllowDrop = True
        Me.dtFuelDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFuelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFuelDate.Location = New System.Drawing.Point(84, 48)
        Me.dtFuelDate.Name = "dtFuelDate"
        Me.dtFuelDate.Size = New System.Drawing.Size(98, 20)
        Me.dtFuelDate.TabIndex = 92
        '
        'txtFuelFillup
        '
        Me.txtFuelFillup.AcceptsReturn = True
        Me.txtFuelFillup.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtFuelFillup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelFillup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelFillup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelFillup.Location = New System.Drawing.Point(384, 98)
        Me.txtFuelFillup.MaxLength = 200
        Me.txtFuelFillup.Name = "txtFuelFillup"
        Me.txtFuelFillup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelFillup.Size = New System.Drawing.Size(33, 20)
        Me.txtFuelFillup.TabIndex = 90
        Me.txtFuelFillup.Tag = "hidden"
        Me.txtFuelFillup.Text = "1"
        Me.txtFuelFillup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFuelFillup.Visible = False
        '
        'chkFillup
        '
        Me.chkFillup.BackColor = System.Drawing.SystemColors.Control
        Me.chkFillup.Checked = True
        Me.chkFillup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFillup.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFillup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFillup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFillup.Location = New System.Drawing.Point(309, 100)
        Me.chkFillup.Name = "chkFillup"
        Me.chkFillup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFillup.Size = New System.Drawing.Size(66, 16)
        Me.chkFillup.TabIndex = 28
        Me.chkFillup.Text = "Fillup"
        Me.chkFillup.UseVisualStyleBackColor = False
        '
        'cboFuelVeh
        '
        Me.cboFuelVeh.BackColor = System.Drawing.SystemColors.Window
        Me.cboFuelVeh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFuelVeh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFuelVeh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFuelVeh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFuelVeh.Location = New System.Drawing.Point(84, 23)
        Me.cboFuelVeh.MaxLength = 100
        Me.cboFuelVeh.Name = "cboFuelVeh"
        Me.cboFuelVeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFuelVeh.Size = New System.Drawing.Size(160, 22)
        Me.cboFuelVeh.TabIndex = 23
        '
        'txtFuelComp
        '
        Me.txtFuelComp.AcceptsReturn = True
        Me.txtFuelComp.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuelComp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelComp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelComp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelComp.Location = New System.Drawing.Point(84, 173)
        Me.txtFuelComp.MaxLength = 10
        Me.txtFuelComp.Name = "txtFuelComp"
        Me.txtFuelComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelComp.Size = New System.Drawing.Size(98, 20)
        Me.txtFuelComp.TabIndex = 32
        Me.txtFuelComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuelEcon
        '
        Me.txtFuelEcon.AcceptsReturn = True
        Me.txtFuelEcon.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuelEcon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelEcon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelEcon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelEcon.Location = New System.Drawing.Point(84, 148)
        Me.txtFuelEcon.MaxLength = 10
        Me.txtFuelEcon.Name = "txtFuelEcon"
        Me.txtFuelEcon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelEcon.Size = New System.Drawing.Size(98, 20)
        Me.txtFuelEcon.TabIndex = 31
        Me.txtFuelEcon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuelCostQty
        '
        Me.txtFuelCostQty.AcceptsReturn = True
        Me.txtFuelCostQty.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuelCostQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelCostQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelCostQty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelCostQty.Location = New System.Drawing.Point(309, 123)
        Me.txtFuelCostQty.MaxLength = 10
        Me.txtFuelCostQty.Name = "txtFuelCostQty"
        Me.txtFuelCostQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelCostQty.Size = New System.Drawing.Size(78, 20)
        Me.txtFuelCostQty.TabIndex = 30
        Me.txtFuelCostQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuelTrip
        '
        Me.txtFuelTrip.AcceptsReturn = True
        Me.txtFuelTrip.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuelTrip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelTrip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelTrip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelTrip.Location = New System.Drawing.Point(309, 73)
        Me.txtFuelTrip.MaxLength = 200
        Me.txtFuelTrip.Name = "txtFuelTrip"
        Me.txtFuelTrip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelTrip.Size = New System.Drawing.Size(78, 20)
        Me.txtFuelTrip.TabIndex = 26
        Me.txtFuelTrip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuelOdo
        '
        Me.txtFuelOdo.AcceptsReturn = True
        Me.txtFuelOdo.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuelOdo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelOdo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelOdo.Location = New System.Drawing.Point(84, 73)
        Me.txtFuelOdo.MaxLength = 10
        Me.txtFuelOdo.Name = "txtFuelOdo"
        Me.txtFuelOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelOdo.Size = New System.Drawing.Size(98, 20)
        Me.txtFuelOdo.TabIndex = 25
        Me.txtFuelOdo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboFuelGrade
        '
        Me.cboFuelGrade.BackColor = System.Drawing.SystemColors.Window
        Me.cboFuelGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFuelGrade.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFuelGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFuelGrade.Location = New System.Drawing.Point(84, 198)
        Me.cboFuelGrade.MaxLength = 50
        Me.cboFuelGrade.Name = "cboFuelGrade"
        Me.cboFuelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFuelGrade.Size = New System.Drawing.Size(100, 22)
        Me.cboFuelGrade.TabIndex = 33
        '
        'cboFuelPmtType
        '
        Me.cboFuelPmtType.BackColor = System.Drawing.SystemColors.Window
        Me.cboFuelPmtType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFuelPmtType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFuelPmtType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFuelPmtType.Location = New System.Drawing.Point(84, 275)
        Me.cboFuelPmtType.MaxLength = 100
        Me.cboFuelPmtType.Name = "cboFuelPmtType"
        Me.cboFuelPmtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFuelPmtType.Size = New System.Drawing.Size(135, 22)
        Me.cboFuelPmtType.TabIndex = 35
        '
        'cboFuelFor
        '
        Me.cboFuelFor.BackColor = System.Drawing.SystemColors.Window
        Me.cboFuelFor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFuelFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFuelFor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFuelFor.Location = New System.Drawing.Point(84, 300)
        Me.cboFuelFor.MaxLength = 100
        Me.cboFuelFor.Name = "cboFuelFor"
        Me.cboFuelFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFuelFor.Size = New System.Drawing.Size(135, 22)
        Me.cboFuelFor.TabIndex = 37
        '
        'cboFuelCategory
        '
        Me.cboFuelCategory.BackColor = System.Drawing.SystemColors.Window
        Me.cboFuelCategory.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFuelCategory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFuelCategory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFuelCategory.Location = New System.Drawing.Point(84, 248)
        Me.cboFuelCategory.MaxLength = 100
        Me.cboFuelCategory.Name = "cboFuelCategory"
        Me.cboFuelCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFuelCategory.Size = New System.Drawing.Size(135, 22)
        Me.cboFuelCategory.TabIndex = 36
        '
        'txtFuelCost
        '
        Me.txtFuelCost.AcceptsReturn = True
        Me.txtFuelCost.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuelCost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelCost.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelCost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelCost.Location = New System.Drawing.Point(84, 123)
        Me.txtFuelCost.MaxLength = 10
        Me.txtFuelCost.Name = "txtFuelCost"
        Me.txtFuelCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelCost.Size = New System.Drawing.Size(98, 20)
        Me.txtFuelCost.TabIndex = 29
        Me.txtFuelCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuelKey
        '
        Me.txtFuelKey.AcceptsReturn = True
        Me.txtFuelKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFuelKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelKey.Location = New System.Drawing.Point(369, 163)
        Me.txtFuelKey.MaxLength = 100
        Me.txtFuelKey.Name = "txtFuelKey"
        Me.txtFuelKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelKey.Size = New System.Drawing.Size(71, 20)
        Me.txtFuelKey.TabIndex = 69
        Me.txtFuelKey.Tag = "hidden"
        Me.txtFuelKey.Visible = False
        '
        'txtFuelIDNum
        '
        Me.txtFuelIDNum.AcceptsReturn = True
        Me.txtFuelIDNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFuelIDNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelIDNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelIDNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelIDNum.Location = New System.Drawing.Point(369, 183)
        Me.txtFuelIDNum.MaxLength = 12
        Me.txtFuelIDNum.Name = "txtFuelIDNum"
        Me.txtFuelIDNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelIDNum.Size = New System.Drawing.Size(71, 20)
        Me.txtFuelIDNum.TabIndex = 68
        Me.txtFuelIDNum.Tag = "hidden"
        Me.txtFuelIDNum.Text = "ID"
        Me.txtFuelIDNum.Visible = False
        '
        'txtFuelSTATUS
        '
        Me.txtFuelSTATUS.AcceptsReturn = True
        Me.txtFuelSTATUS.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFuelSTATUS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelSTATUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelSTATUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelSTATUS.Location = New System.Drawing.Point(369, 203)
        Me.txtFuelSTATUS.MaxLength = 20
        Me.txtFuelSTATUS.Name = "txtFuelSTATUS"
        Me.txtFuelSTATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelSTATUS.Size = New System.Drawing.Size(71, 20)
        Me.txtFuelSTATUS.TabIndex = 67
        Me.txtFuelSTATUS.Tag = "hidden"
        Me.txtFuelSTATUS.Text = "STATUS"
        Me.txtFuelSTATUS.Visible = False
        '
        'cboFuelVendor
        '
        Me.cboFuelVendor.BackColor = System.Drawing.SystemColors.Window
        Me.cboFuelVendor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFuelVendor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFuelVendor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFuelVendor.Location = New System.Drawing.Point(84, 223)
        Me.cboFuelVendor.MaxLength = 100
        Me.cboFuelVendor.Name = "cboFuelVendor"
        Me.cboFuelVendor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFuelVendor.Size = New System.Drawing.Size(135, 22)
        Me.cboFuelVendor.TabIndex = 34
        '
        'txtFuelNotes
        '
        Me.txtFuelNotes.AcceptsReturn = True
        Me.txtFuelNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuelNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelNotes.Location = New System.Drawing.Point(84, 328)
        Me.txtFuelNotes.MaxLength = 2000
        Me.txtFuelNotes.Multiline = True
        Me.txtFuelNotes.Name = "txtFuelNotes"
        Me.txtFuelNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelNotes.Size = New System.Drawing.Size(355, 80)
        Me.txtFuelNotes.TabIndex = 38
        '
        'txtFuelQty
        '
        Me.txtFuelQty.AcceptsReturn = True
        Me.txtFuelQty.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuelQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuelQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuelQty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuelQty.Location = New System.Drawing.Point(84, 98)
        Me.txtFuelQty.MaxLength = 10
        Me.txtFuelQty.Name = "txtFuelQty"
        Me.txtFuelQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuelQty.Size = New System.Drawing.Size(98, 20)
        Me.txtFuelQty.TabIndex = 27
        Me.txtFuelQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFuelEconUnits
        '
        Me.lblFuelEconUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelEconUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelEconUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelEconUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelEconUnits.Location = New System.Drawing.Point(189, 151)
        Me.lblFuelEconUnits.Name = "lblFuelEconUnits"
        Me.lblFuelEconUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelEconUnits.Size = New System.Drawing.Size(75, 15)
        Me.lblFuelEconUnits.TabIndex = 89
        Me.lblFuelEconUnits.Text = "mpg"
        '
        'lblFuelTripUnits
        '
        Me.lblFuelTripUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelTripUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelTripUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelTripUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelTripUnits.Location = New System.Drawing.Point(394, 76)
        Me.lblFuelTripUnits.Name = "lblFuelTripUnits"
        Me.lblFuelTripUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelTripUnits.Size = New System.Drawing.Size(45, 15)
        Me.lblFuelTripUnits.TabIndex = 88
        Me.lblFuelTripUnits.Text = "miles"
        '
        'lblFuelQtyUnits
        '
        Me.lblFuelQtyUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelQtyUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelQtyUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelQtyUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelQtyUnits.Location = New System.Drawing.Point(189, 101)
        Me.lblFuelQtyUnits.Name = "lblFuelQtyUnits"
        Me.lblFuelQtyUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelQtyUnits.Size = New System.Drawing.Size(55, 15)
        Me.lblFuelQtyUnits.TabIndex = 87
        Me.lblFuelQtyUnits.Text = "gal"
        '
        'lblFuelOdoUnits
        '
        Me.lblFuelOdoUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelOdoUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelOdoUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelOdoUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelOdoUnits.Location = New System.Drawing.Point(189, 76)
        Me.lblFuelOdoUnits.Name = "lblFuelOdoUnits"
        Me.lblFuelOdoUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelOdoUnits.Size = New System.Drawing.Size(60, 15)
        Me.lblFuelOdoUnits.TabIndex = 86
        Me.lblFuelOdoUnits.Text = "miles"
        '
        'lblFuelVeh
        '
        Me.lblFuelVeh.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelVeh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelVeh.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelVeh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelVeh.Location = New System.Drawing.Point(8, 28)
        Me.lblFuelVeh.Name = "lblFuelVeh"
        Me.lblFuelVeh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelVeh.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelVeh.TabIndex = 85
        Me.lblFuelVeh.Text = "Vehicle:"
        Me.lblFuelVeh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelComp
        '
        Me.lblFuelComp.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelComp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelComp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelComp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelComp.Location = New System.Drawing.Point(8, 178)
        Me.lblFuelComp.Name = "lblFuelComp"
        Me.lblFuelComp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelComp.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelComp.TabIndex = 84
        Me.lblFuelComp.Text = "Computer:"
        Me.lblFuelComp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelEcon
        '
        Me.lblFuelEcon.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelEcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelEcon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelEcon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelEcon.Location = New System.Drawing.Point(8, 153)
        Me.lblFuelEcon.Name = "lblFuelEcon"
        Me.lblFuelEcon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelEcon.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelEcon.TabIndex = 83
        Me.lblFuelEcon.Text = "Economy:"
        Me.lblFuelEcon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelCostQty
        '
        Me.lblFuelCostQty.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelCostQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelCostQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelCostQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelCostQty.Location = New System.Drawing.Point(239, 128)
        Me.lblFuelCostQty.Name = "lblFuelCostQty"
        Me.lblFuelCostQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelCostQty.Size = New System.Drawing.Size(68, 15)
        Me.lblFuelCostQty.TabIndex = 82
        Me.lblFuelCostQty.Text = "Cost/Qty:"
        Me.lblFuelCostQty.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelTrip
        '
        Me.lblFuelTrip.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelTrip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelTrip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelTrip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelTrip.Location = New System.Drawing.Point(257, 78)
        Me.lblFuelTrip.Name = "lblFuelTrip"
        Me.lblFuelTrip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelTrip.Size = New System.Drawing.Size(50, 15)
        Me.lblFuelTrip.TabIndex = 81
        Me.lblFuelTrip.Text = "Trip:"
        Me.lblFuelTrip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelOdo
        '
        Me.lblFuelOdo.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelOdo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelOdo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelOdo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelOdo.Location = New System.Drawing.Point(8, 78)
        Me.lblFuelOdo.Name = "lblFuelOdo"
        Me.lblFuelOdo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelOdo.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelOdo.TabIndex = 80
        Me.lblFuelOdo.Text = "Odometer:"
        Me.lblFuelOdo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelGrade
        '
        Me.lblFuelGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelGrade.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelGrade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelGrade.Location = New System.Drawing.Point(8, 203)
        Me.lblFuelGrade.Name = "lblFuelGrade"
        Me.lblFuelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelGrade.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelGrade.TabIndex = 79
        Me.lblFuelGrade.Text = "Fuel Grade:"
        Me.lblFuelGrade.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelPmt
        '
        Me.lblFuelPmt.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelPmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelPmt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelPmt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelPmt.Location = New System.Drawing.Point(8, 280)
        Me.lblFuelPmt.Name = "lblFuelPmt"
        Me.lblFuelPmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelPmt.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelPmt.TabIndex = 78
        Me.lblFuelPmt.Text = "Payment Type:"
        Me.lblFuelPmt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelFor
        '
        Me.lblFuelFor.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelFor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelFor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelFor.Location = New System.Drawing.Point(8, 305)
        Me.lblFuelFor.Name = "lblFuelFor"
        Me.lblFuelFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelFor.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelFor.TabIndex = 77
        Me.lblFuelFor.Text = "For:"
        Me.lblFuelFor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelCat
        '
        Me.lblFuelCat.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelCat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelCat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelCat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelCat.Location = New System.Drawing.Point(8, 253)
        Me.lblFuelCat.Name = "lblFuelCat"
        Me.lblFuelCat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelCat.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelCat.TabIndex = 76
        Me.lblFuelCat.Text = "Category:"
        Me.lblFuelCat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelCost
        '
        Me.lblFuelCost.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelCost.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelCost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelCost.Location = New System.Drawing.Point(8, 128)
        Me.lblFuelCost.Name = "lblFuelCost"
        Me.lblFuelCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelCost.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelCost.TabIndex = 74
        Me.lblFuelCost.Text = "Cost:"
        Me.lblFuelCost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelDate
        '
        Me.lblFuelDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelDate.Location = New System.Drawing.Point(8, 53)
        Me.lblFuelDate.Name = "lblFuelDate"
        Me.lblFuelDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelDate.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelDate.TabIndex = 73
        Me.lblFuelDate.Text = "Date:"
        Me.lblFuelDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelVend
        '
        Me.lblFuelVend.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelVend.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelVend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelVend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelVend.Location = New System.Drawing.Point(8, 228)
        Me.lblFuelVend.Name = "lblFuelVend"
        Me.lblFuelVend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelVend.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelVend.TabIndex = 72
        Me.lblFuelVend.Text = "Vendor:"
        Me.lblFuelVend.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelNotes
        '
        Me.lblFuelNotes.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelNotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelNotes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelNotes.Location = New System.Drawing.Point(8, 333)
        Me.lblFuelNotes.Name = "lblFuelNotes"
        Me.lblFuelNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelNotes.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelNotes.TabIndex = 71
        Me.lblFuelNotes.Text = "Notes:"
        Me.lblFuelNotes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelQty
        '
        Me.lblFuelQty.BackColor = System.Drawing.SystemColors.Control
        Me.lblFuelQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuelQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuelQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuelQty.Location = New System.Drawing.Point(8, 103)
        Me.lblFuelQty.Name = "lblFuelQty"
        Me.lblFuelQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuelQty.Size = New System.Drawing.Size(74, 15)
        Me.lblFuelQty.TabIndex = 70
        Me.lblFuelQty.Text = "Quantity:"
        Me.lblFuelQty.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.frmViewer)
        Me.Controls.Add(Me.frmServiceRem)
        Me.Controls.Add(Me.frmFuel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.cmdMemo)
        Me.Controls.Add(Me.cmdTrip)
        Me.Controls.Add(Me.cmdService)
        Me.Controls.Add(Me.cmdFuel)
        Me.Controls.Add(Me.cboVehicles)
        Me.Controls.Add(Me.cmdMasterLists)
        Me.Controls.Add(Me.lstKeys)
        Me.Controls.Add(Me.lblButtons)
        Me.Controls.Add(Me.lblList)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.frmTrip)
        Me.Controls.Add(Me.frmService)
        Me.Controls.Add(Me.frmMemo)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 30)
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AutoFile Plus - PC Companion"
        Me.frmServiceRem.ResumeLayout(False)
        Me.frmServiceRem.PerformLayout()
        Me.frmService.ResumeLayout(False)
        Me.frmService.PerformLayout()
        Me.frmMemo.ResumeLayout(False)
        Me.frmMemo.PerformLayout()
        Me.frmViewer.ResumeLayout(False)
        CType(Me.gridViewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.frmTrip.ResumeLayout(False)
        Me.frmTrip.PerformLayout()
        Me.frmFuel.ResumeLayout(False)
        Me.frmFuel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
