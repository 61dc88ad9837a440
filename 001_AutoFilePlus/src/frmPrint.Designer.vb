Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmPrint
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
    Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Public WithEvents cmdSaveFile As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmbZoomMode As System.Windows.Forms.ComboBox
    Public WithEvents cmdPrinterSetup As System.Windows.Forms.Button
    Public WithEvents cmdPageSetup As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdPrevious As System.Windows.Forms.Button
    Public WithEvents cmdLast As System.Windows.Forms.Button
    Public WithEvents cmdFirst As System.Windows.Forms.Button
    Public WithEvents scrlPage As System.Windows.Forms.HScrollBar
    Public WithEvents imgIcon As System.Windows.Forms.PictureBox
    Public WithEvents vp As AxVSPrinter8Lib.AxVSPrinter
    Public WithEvents lbl As System.Windows.Forms.Label
    Public WithEvents lblPage As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrint))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.cmdSaveFile = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmbZoomMode = New System.Windows.Forms.ComboBox
        Me.cmdPrinterSetup = New System.Windows.Forms.Button
        Me.cmdPageSetup = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.cmdLast = New System.Windows.Forms.Button
        Me.cmdFirst = New System.Windows.Forms.Button
        Me.scrlPage = New System.Windows.Forms.HScrollBar
        Me.vp = New AxVSPrinter8Lib.AxVSPrinter
        Me.imgIcon = New System.Windows.Forms.PictureBox
        Me.lbl = New System.Windows.Forms.Label
        Me.lblPage = New System.Windows.Forms.Label
        Me.vp.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolTip1.Active = True
        CType(Me.vp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Text = "Print Preview"
        Me.ClientSize = New System.Drawing.Size(629, 429)
        Me.Location = New System.Drawing.Point(51, 105)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.Name = "frmPrint"
        Me.cmdSaveFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdSaveFile.Text = "&Save to File..."
        Me.cmdSaveFile.Size = New System.Drawing.Size(83, 28)
        Me.cmdSaveFile.Location = New System.Drawing.Point(10, 320)
        Me.cmdSaveFile.TabIndex = 13
        Me.cmdSaveFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveFile.CausesValidation = True
        Me.cmdSaveFile.Enabled = True
        Me.cmdSaveFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveFile.TabStop = True
        Me.cmdSaveFile.Name = "cmdSaveFile"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(83, 28)
        Me.cmdCancel.Location = New System.Drawing.Point(10, 360)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.CausesValidation = True
        Me.cmdCancel.Enabled = True
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.TabStop = True
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPrint.Text = "&Print"
        Me.AcceptButton = Me.cmdPrint
        Me.cmdPrint.Size = New System.Drawing.Size(83, 28)
        Me.cmdPrint.Location = New System.Drawing.Point(10, 280)
        Me.cmdPrint.TabIndex = 8
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.CausesValidation = True
        Me.cmdPrint.Enabled = True
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.TabStop = True
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmbZoomMode.Size = New System.Drawing.Size(83, 21)
        Me.cmbZoomMode.Location = New System.Drawing.Point(10, 140)
        Me.cmbZoomMode.Items.AddRange(New Object() {"Thumbnail", "TwoPages", "WholePage", "PageWidth", "25%", "50%", "75%", "100%", "150%", "200%", "400%"})
        Me.cmbZoomMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZoomMode.TabIndex = 0
        Me.cmbZoomMode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZoomMode.BackColor = System.Drawing.SystemColors.Window
        Me.cmbZoomMode.CausesValidation = True
        Me.cmbZoomMode.Enabled = True
        Me.cmbZoomMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbZoomMode.IntegralHeight = True
        Me.cmbZoomMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbZoomMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbZoomMode.Sorted = False
        Me.cmbZoomMode.TabStop = True
        Me.cmbZoomMode.Visible = True
        Me.cmbZoomMode.Name = "cmbZoomMode"
        Me.cmdPrinterSetup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPrinterSetup.Text = "Printer Setup"
        Me.cmdPrinterSetup.Size = New System.Drawing.Size(82, 30)
        Me.cmdPrinterSetup.Location = New System.Drawing.Point(10, 225)
        Me.cmdPrinterSetup.TabIndex = 7
        Me.cmdPrinterSetup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrinterSetup.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrinterSetup.CausesValidation = True
        Me.cmdPrinterSetup.Enabled = True
        Me.cmdPrinterSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrinterSetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrinterSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrinterSetup.TabStop = True
        Me.cmdPrinterSetup.Name = "cmdPrinterSetup"
        Me.cmdPageSetup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPageSetup.Text = "Page Setup"
        Me.cmdPageSetup.Size = New System.Drawing.Size(82, 30)
        Me.cmdPageSetup.Location = New System.Drawing.Point(10, 185)
        Me.cmdPageSetup.TabIndex = 6
        Me.cmdPageSetup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPageSetup.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPageSetup.CausesValidation = True
        Me.cmdPageSetup.Enabled = True
        Me.cmdPageSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPageSetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPageSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPageSetup.TabStop = True
        Me.cmdPageSetup.Name = "cmdPageSetup"
        Me.cmdNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdNext.Text = ">"
        Me.cmdNext.Size = New System.Drawing.Size(37, 25)
        Me.cmdNext.Location = New System.Drawing.Point(55, 90)
        Me.cmdNext.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Next Page")
        Me.cmdNext.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.CausesValidation = True
        Me.cmdNext.Enabled = True
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNext.TabStop = True
        Me.cmdNext.Name = "cmdNext"
        Me.cmdPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPrevious.Text = "<"
        Me.cmdPrevious.Size = New System.Drawing.Size(37, 25)
        Me.cmdPrevious.Location = New System.Drawing.Point(10, 90)
        Me.cmdPrevious.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmdPrevious, "Previous Page")
        Me.cmdPrevious.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrevious.CausesValidation = True
        Me.cmdPrevious.Enabled = True
        Me.cmdPrevious.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrevious.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrevious.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrevious.TabStop = True
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdLast.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdLast.Text = ">>"
        Me.cmdLast.Size = New System.Drawing.Size(37, 25)
        Me.cmdLast.Location = New System.Drawing.Point(55, 55)
        Me.cmdLast.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdLast, "Last Page")
        Me.cmdLast.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLast.CausesValidation = True
        Me.cmdLast.Enabled = True
        Me.cmdLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLast.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLast.TabStop = True
        Me.cmdLast.Name = "cmdLast"
        Me.cmdFirst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFirst.Text = "<<"
        Me.cmdFirst.Size = New System.Drawing.Size(37, 24)
        Me.cmdFirst.Location = New System.Drawing.Point(10, 55)
        Me.cmdFirst.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdFirst, "First Page")
        Me.cmdFirst.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFirst.CausesValidation = True
        Me.cmdFirst.Enabled = True
        Me.cmdFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFirst.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFirst.TabStop = True
        Me.cmdFirst.Name = "cmdFirst"
        Me.scrlPage.Size = New System.Drawing.Size(83, 17)
        Me.scrlPage.Location = New System.Drawing.Point(10, 15)
        Me.scrlPage.Maximum = 1
        Me.scrlPage.Minimum = 1
        Me.scrlPage.TabIndex = 1
        Me.scrlPage.TabStop = False
        Me.scrlPage.Value = 1
        Me.scrlPage.CausesValidation = True
        Me.scrlPage.Enabled = True
        Me.scrlPage.LargeChange = 1
        Me.scrlPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.scrlPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scrlPage.SmallChange = 1
        Me.scrlPage.Visible = True
        Me.scrlPage.Name = "scrlPage"
        Me.vp.OcxState = CType(resources.GetObject("vp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.vp.Size = New System.Drawing.Size(245, 203)
        Me.vp.Location = New System.Drawing.Point(105, 10)
        Me.vp.TabIndex = 9
        Me.vp.Name = "vp"
        Me.imgIcon.Size = New System.Drawing.Size(32, 27)
        Me.imgIcon.Location = New System.Drawing.Point(380, 24)
        Me.imgIcon.Image = CType(resources.GetObject("imgIcon.Image"), System.Drawing.Image)
        Me.imgIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgIcon.Visible = False
        Me.imgIcon.Enabled = True
        Me.imgIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIcon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.imgIcon.Name = "imgIcon"
        Me.lbl.Text = "Zoom:"
        Me.lbl.Size = New System.Drawing.Size(37, 21)
        Me.lbl.Location = New System.Drawing.Point(10, 125)
        Me.lbl.TabIndex = 11
        Me.lbl.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Enabled = True
        Me.lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl.UseMnemonic = True
        Me.lbl.Visible = True
        Me.lbl.AutoSize = False
        Me.lbl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl.Name = "lbl"
        Me.lblPage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPage.Text = "1 of 1"
        Me.lblPage.Size = New System.Drawing.Size(78, 13)
        Me.lblPage.Location = New System.Drawing.Point(13, 35)
        Me.lblPage.TabIndex = 10
        Me.lblPage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPage.BackColor = System.Drawing.Color.Transparent
        Me.lblPage.Enabled = True
        Me.lblPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPage.UseMnemonic = True
        Me.lblPage.Visible = True
        Me.lblPage.AutoSize = True
        Me.lblPage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblPage.Name = "lblPage"
        Me.Controls.Add(cmdSaveFile)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdPrint)
        Me.Controls.Add(cmbZoomMode)
        Me.Controls.Add(cmdPrinterSetup)
        Me.Controls.Add(cmdPageSetup)
        Me.Controls.Add(cmdNext)
        Me.Controls.Add(cmdPrevious)
        Me.Controls.Add(cmdLast)
        Me.Controls.Add(cmdFirst)
        Me.Controls.Add(scrlPage)
        Me.Controls.Add(vp)
        Me.Controls.Add(lbl)
        Me.Controls.Add(lblPage)
        Me.vp.Controls.Add(imgIcon)
        CType(Me.vp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.vp.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
