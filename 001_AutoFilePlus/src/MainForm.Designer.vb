<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkServiceRemDist As System.Windows.Forms.CheckBox
    Public WithEvents chkServiceRemDate As System.Windows.Forms.CheckBox
    Public WithEvents cboServiceRemVeh As System.Windows.Forms.ComboBox
    Public WithEvents txtRemDist As System.Windows.Forms.TextBox
    Public WithEvents txtServiceRemKey As System.Windows.Forms.TextBox
    Public WithEvents txtServiceRemIDNum As System.Windows.Forms.TextBox
    Public WithEvents txtServiceRemStatus As System.Windows.Forms.TextBox
    Public WithEvents cboServiceRem As System.Windows.Forms.ComboBox
    Public WithEvents lblRemDistUnits As System.Windows.Forms.Label
    Public WithEvents lblRemVeh As System.Windows.Forms.Label
    Public WithEvents lblRemService As System.Windows.Forms.Label
    Public WithEvents frmServiceRem As System.Windows.Forms.GroupBox
    Public WithEvents cmdMemo As System.Windows.Forms.Button
    Public WithEvents cmdTrip As System.Windows.Forms.Button
    Public WithEvents cmdService As System.Windows.Forms.Button
    Public WithEvents cmdFuel As System.Windows.Forms.Button
    Public WithEvents cboVehicles As System.Windows.Forms.ComboBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmdMasterLists As System.Windows.Forms.Button
    Public WithEvents lstKeys As System.Windows.Forms.ListBox
    Public WithEvents txtMemoTitle As System.Windows.Forms.TextBox
    Public WithEvents txtMemoKey As System.Windows.Forms.TextBox
    Public WithEvents txtMemoIDNum As System.Windows.Forms.TextBox
    Public WithEvents txtMemoStatus As System.Windows.Forms.TextBox
    Public WithEvents txtMemoNotes As System.Windows.Forms.TextBox
    Public WithEvents lblMemoTitle As System.Windows.Forms.Label
    Public WithEvents lblMemoNotes As System.Windows.Forms.Label
    Public WithEvents frmMemo As System.Windows.Forms.GroupBox
    Public WithEvents cboService As System.Windows.Forms.ComboBox
    Public WithEvents txtServDesc As System.Windows.Forms.TextBox
    Public WithEvents txtServTotal As System.Windows.Forms.TextBox
    Public WithEvents txtServNotes As System.Windows.Forms.TextBox
    Public WithEvents cboServiceVend As System.Windows.Forms.ComboBox
    Public WithEvents txtServiceStatus As System.Windows.Forms.TextBox
    Public WithEvents txtServiceIDNum As System.Windows.Forms.TextBox
    Public WithEvents txtServiceKey As System.Windows.Forms.TextBox
    Public WithEvents txtServParts As System.Windows.Forms.TextBox
    Public WithEvents cboServiceCat As System.Windows.Forms.ComboBox
    Public WithEvents cboServicePmt As System.Windows.Forms.ComboBox
    Public WithEvents txtServOdo As System.Windows.Forms.TextBox
    Public WithEvents txtServTax As System.Windows.Forms.TextBox
    Public WithEvents txtServLabor As System.Windows.Forms.TextBox
    Public WithEvents cboServiceVeh As System.Windows.Forms.ComboBox
    Friend WithEvents chkIgnoreWarranty As System.Windows.Forms.CheckBox
    Friend WithEvents txtServiceVehMileage As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceVeh As System.Windows.Forms.Label
    Friend WithEvents lblServiceDateIn As System.Windows.Forms.Label
    Friend WithEvents lblServiceDateOut As System.Windows.Forms.Label
    Friend WithEvents lblServiceOdo As System.Windows.Forms.Label
    Friend WithEvents lblServiceOdoUnits As System.Windows.Forms.Label
    Friend WithEvents lblServiceCat As System.Windows.Forms.Label
    Friend WithEvents lblServiceVend As System.Windows.Forms.Label
    Friend WithEvents lblServicePmt As System.Windows.Forms.Label
    Friend WithEvents lblServiceParts As System.Windows.Forms.Label
    Friend WithEvents lblServiceLabor As System.Windows.Forms.Label
    Friend WithEvents lblServiceTax As System.Windows.Forms.Label
    Friend WithEvents lblServiceTotal As System.Windows.Forms.Label
    Friend WithEvents lblServiceDesc As System.Windows.Forms.Label
    Friend WithEvents lblServiceNotes As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFileStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents prnPrintItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportsSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTripReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFuelReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMemoReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents newBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAutoBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ServiceReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintAllReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResetDefaults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents grdServLineItem As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbItemForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpTitle As System.Windows.Forms.GroupBox
    Friend WithEvents txtServTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblFeedback As System.Windows.Forms.Label
    Friend WithEvents txtTripOdoStart As System.Windows.Forms.TextBox
    Friend WithEvents txtTripOdoStop As System.Windows.Forms.TextBox
    Friend WithEvents cboTripPurpose As System.Windows.Forms.ComboBox
    Friend WithEvents cboTripDriver As System.Windows.Forms.ComboBox
    Friend WithEvents lblTripOdoStart As System.Windows.Forms.Label
    Friend WithEvents lblTripOdoStop As System.Windows.Forms.Label
    Friend WithEvents lblTripPurpose As System.Windows.Forms.Label
    Friend WithEvents lblTripDriver As System.Windows.Forms.Label
    Friend WithEvents lblTripDateStart As System.Windows.Forms.Label
    Friend WithEvents lblTripDateStop As System.Windows.Forms.Label
    Friend WithEvents lblTripDistance As System.Windows.Forms.Label
    Friend WithEvents lblTripOdoUnits As System.Windows.Forms.Label
    Friend WithEvents lblTripRecent As System.Windows.Forms.Label
    Friend WithEvents txtFuelGPS As System.Windows.Forms.TextBox
    Friend WithEvents chkShow As System.Windows.Forms.CheckBox
    Friend WithEvents txtFuelType As System.Windows.Forms.TextBox
    Friend WithEvents txtFuelPrice As System.Windows.Forms.TextBox
    Friend WithEvents cboFuelUnits As System.Windows.Forms.ComboBox
    Friend WithEvents cboFuelStation As System.Windows.Forms.ComboBox
    Friend WithEvents cboFuelTransax As System.Windows.Forms.ComboBox
    Friend WithEvents cboFuelFS As System.Windows.Forms.ComboBox
    Friend WithEvents txtFuelGallons As System.Windows.Forms.TextBox
    Friend WithEvents txtFuelOctane As System.Windows.Forms.TextBox
    Friend WithEvents txtFuelTaxOther As System.Windows.Forms.TextBox
    Friend WithEvents cboFuelDriving As System.Windows.Forms.ComboBox
    Friend WithEvents txtFuelTax As System.Windows.Forms.TextBox
    Friend WithEvents lblFuelLevel As System.Windows.Forms.Label
    Friend WithEvents lblFuelVolume As System.Windows.Forms.Label
    Friend WithEvents lblFuelType As System.Windows.Forms.Label
    Friend WithEvents lblFuelPrice As System.Windows.Forms.Label
    Friend WithEvents lblFuelTax As System.Windows.Forms.Label
    Friend WithEvents lblFuelStation As System.Windows.Forms.Label
    Friend WithEvents lblFuelUnits As System.Windows.Forms.Label
    Friend WithEvents lblFuelOctane As System.Windows.Forms.Label
    Friend WithEvents lblFuelTaxOther As System.Windows.Forms.Label
    Friend WithEvents lblFuelTransax As System.Windows.Forms.Label
    Friend WithEvents lblFuelFS As System.Windows.Forms.Label
    Friend WithEvents lblFuelDriving As System.Windows.Forms.Label
    Friend WithEvents lblFuelGPS As System.Windows.Forms.Label
    Friend WithEvents lblFuelDateStart As System.Windows.Forms.Label
    Friend WithEvents lblFuelDateStop As System.Windows.Forms.Label
    Friend WithEvents txtServGallons As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblServGallons As System.Windows.Forms.Label
    Friend WithEvents lblServGallonsUnits As System.Windows.Forms.Label
    Friend WithEvents lblServiceVehMileage As System.Windows.Forms.Label
    Friend WithEvents dtpFuelDateStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFuelDateStop As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFuelDateStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFuelDateStopTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTripDateStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTripDateStop As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpServDateIn As System.Windows.Forms.DateTimePicker

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
