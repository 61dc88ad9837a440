<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintOptions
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
	Public WithEvents lstFieldsSelected As System.Windows.Forms.ListBox
	Public WithEvents lstFieldsAvailable As System.Windows.Forms.ListBox
	Public WithEvents lblOrder As System.Windows.Forms.Label
	Public WithEvents _lblListFields_0 As System.Windows.Forms.Label
	Public WithEvents _lblListFields_1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents chkPrintSummary As System.Windows.Forms.CheckBox
	Public WithEvents chkPrintDateRange As System.Windows.Forms.CheckBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cboVehicles As System.Windows.Forms.ComboBox
	Public WithEvents cboPrintData As System.Windows.Forms.ComboBox
	Public WithEvents lblDataFor As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintOptions))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lstFieldsAvailable = New System.Windows.Forms.ListBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.cmdAll = New System.Windows.Forms.Button
		Me.cmdNone = New System.Windows.Forms.Button
		Me.cmdRemove = New System.Windows.Forms.Button
		Me.cmdAddOne = New System.Windows.Forms.Button
		Me.cmdUp = New System.Windows.Forms.Button
		Me.cmdDown = New System.Windows.Forms.Button
		Me.lstFieldsSelected = New System.Windows.Forms.ListBox
		Me.lblOrder = New System.Windows.Forms.Label
		Me._lblListFields_0 = New System.Windows.Forms.Label
		Me._lblListFields_1 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.DTPrintStart = New System.Windows.Forms.DateTimePicker
		Me.DTPrintEnd = New System.Windows.Forms.DateTimePicker
		Me.chkPrintSummary = New System.Windows.Forms.CheckBox
		Me.chkPrintDateRange = New System.Windows.Forms.CheckBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Command1 = New System.Windows.Forms.Button
		Me.cmdPrint = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.cboVehicles = New System.Windows.Forms.ComboBox
		Me.cboPrintData = New System.Windows.Forms.ComboBox
		Me.lblDataFor = New System.Windows.Forms.Label
		Me.Frame3.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.SuspendLayout()
		'
		'lstFieldsAvailable
		'
		Me.lstFieldsAvailable.BackColor = System.Drawing.SystemColors.Window
		Me.lstFieldsAvailable.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFieldsAvailable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFieldsAvailable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFieldsAvailable.ItemHeight = 14
		Me.lstFieldsAvailable.Location = New System.Drawing.Point(15, 42)
		Me.lstFieldsAvailable.Name = "lstFieldsAvailable"
		Me.lstFieldsAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFieldsAvailable.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstFieldsAvailable.Size = New System.Drawing.Size(131, 102)
		Me.lstFieldsAvailable.TabIndex = 16
		Me.ToolTip1.SetToolTip(Me.lstFieldsAvailable, "Hold CTRL to select more than one field")
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.cmdAll)
		Me.Frame3.Controls.Add(Me.cmdNone)
		Me.Frame3.Controls.Add(Me.cmdRemove)
		Me.Frame3.Controls.Add(Me.cmdAddOne)
		Me.Frame3.Controls.Add(Me.cmdUp)
		Me.Frame3.Controls.Add(Me.cmdDown)
		Me.Frame3.Controls.Add(Me.lstFieldsSelected)
		Me.Frame3.Controls.Add(Me.lstFieldsAvailable)
		Me.Frame3.Controls.Add(Me.lblOrder)
		Me.Frame3.Controls.Add(Me._lblListFields_0)
		Me.Frame3.Controls.Add(Me._lblListFields_1)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(5, 195)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(407, 161)
		Me.Frame3.TabIndex = 11
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Fields to Print"
		'
		'cmdAll
		'
		Me.cmdAll.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAll.Location = New System.Drawing.Point(160, 99)
		Me.cmdAll.Name = "cmdAll"
		Me.cmdAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAll.Size = New System.Drawing.Size(65, 21)
		Me.cmdAll.TabIndex = 32
		Me.cmdAll.Text = "&All >>"
		Me.cmdAll.UseVisualStyleBackColor = False
		'
		'cmdNone
		'
		Me.cmdNone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNone.Location = New System.Drawing.Point(160, 123)
		Me.cmdNone.Name = "cmdNone"
		Me.cmdNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNone.Size = New System.Drawing.Size(65, 21)
		Me.cmdNone.TabIndex = 33
		Me.cmdNone.Text = "<< &None"
		Me.cmdNone.UseVisualStyleBackColor = False
		'
		'cmdRemove
		'
		Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemove.Location = New System.Drawing.Point(160, 66)
		Me.cmdRemove.Name = "cmdRemove"
		Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemove.Size = New System.Drawing.Size(65, 21)
		Me.cmdRemove.TabIndex = 31
		Me.cmdRemove.Text = "<< &Remove"
		Me.cmdRemove.UseVisualStyleBackColor = False
		'
		'cmdAddOne
		'
		Me.cmdAddOne.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddOne.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddOne.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddOne.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddOne.Location = New System.Drawing.Point(160, 39)
		Me.cmdAddOne.Name = "cmdAddOne"
		Me.cmdAddOne.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddOne.Size = New System.Drawing.Size(65, 21)
		Me.cmdAddOne.TabIndex = 30
		Me.cmdAddOne.Text = "A&dd >>"
		Me.cmdAddOne.UseVisualStyleBackColor = False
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
		Me.cmdUp.Location = New System.Drawing.Point(368, 59)
		Me.cmdUp.Name = "cmdUp"
		Me.cmdUp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUp.Size = New System.Drawing.Size(22, 22)
		Me.cmdUp.TabIndex = 28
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
		Me.cmdDown.Location = New System.Drawing.Point(368, 108)
		Me.cmdDown.Name = "cmdDown"
		Me.cmdDown.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDown.Size = New System.Drawing.Size(22, 22)
		Me.cmdDown.TabIndex = 29
		Me.cmdDown.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdDown.UseVisualStyleBackColor = False
		'
		'lstFieldsSelected
		'
		Me.lstFieldsSelected.BackColor = System.Drawing.SystemColors.Window
		Me.lstFieldsSelected.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFieldsSelected.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFieldsSelected.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFieldsSelected.ItemHeight = 14
		Me.lstFieldsSelected.Location = New System.Drawing.Point(234, 42)
		Me.lstFieldsSelected.Name = "lstFieldsSelected"
		Me.lstFieldsSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFieldsSelected.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstFieldsSelected.Size = New System.Drawing.Size(128, 102)
		Me.lstFieldsSelected.TabIndex = 17
		'
		'lblOrder
		'
		Me.lblOrder.BackColor = System.Drawing.SystemColors.Control
		Me.lblOrder.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOrder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOrder.Location = New System.Drawing.Point(366, 86)
		Me.lblOrder.Name = "lblOrder"
		Me.lblOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOrder.Size = New System.Drawing.Size(35, 13)
		Me.lblOrder.TabIndex = 22
		Me.lblOrder.Text = "Move"
		Me.lblOrder.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblListFields_0
		'
		Me._lblListFields_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblListFields_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblListFields_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblListFields_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblListFields_0.Location = New System.Drawing.Point(12, 25)
		Me._lblListFields_0.Name = "_lblListFields_0"
		Me._lblListFields_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblListFields_0.Size = New System.Drawing.Size(117, 13)
		Me._lblListFields_0.TabIndex = 21
		Me._lblListFields_0.Text = "Available Fields:"
		'
		'_lblListFields_1
		'
		Me._lblListFields_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblListFields_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblListFields_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblListFields_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblListFields_1.Location = New System.Drawing.Point(231, 25)
		Me._lblListFields_1.Name = "_lblListFields_1"
		Me._lblListFields_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblListFields_1.Size = New System.Drawing.Size(138, 13)
		Me._lblListFields_1.TabIndex = 20
		Me._lblListFields_1.Text = "Fields in Report:"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.DTPrintStart)
		Me.Frame1.Controls.Add(Me.DTPrintEnd)
		Me.Frame1.Controls.Add(Me.chkPrintSummary)
		Me.Frame1.Controls.Add(Me.chkPrintDateRange)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(5, 70)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(406, 121)
		Me.Frame1.TabIndex = 8
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Report Options"
		'
		'DTPrintStart
		'
		Me.DTPrintStart.AllowDrop = True
		Me.DTPrintStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.DTPrintStart.Location = New System.Drawing.Point(83, 52)
		Me.DTPrintStart.Name = "DTPrintStart"
		Me.DTPrintStart.Size = New System.Drawing.Size(86, 20)
		Me.DTPrintStart.TabIndex = 25
		'
		'DTPrintEnd
		'
		Me.DTPrintEnd.AllowDrop = True
		Me.DTPrintEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.DTPrintEnd.Location = New System.Drawing.Point(212, 52)
		Me.DTPrintEnd.Name = "DTPrintEnd"
		Me.DTPrintEnd.Size = New System.Drawing.Size(86, 20)
		Me.DTPrintEnd.TabIndex = 24
		'
		'chkPrintSummary
		'
		Me.chkPrintSummary.BackColor = System.Drawing.SystemColors.Control
		Me.chkPrintSummary.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPrintSummary.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPrintSummary.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPrintSummary.Location = New System.Drawing.Point(20, 85)
		Me.chkPrintSummary.Name = "chkPrintSummary"
		Me.chkPrintSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPrintSummary.Size = New System.Drawing.Size(231, 21)
		Me.chkPrintSummary.TabIndex = 23
		Me.chkPrintSummary.Text = "Print a summary at the end of the report"
		Me.chkPrintSummary.UseVisualStyleBackColor = False
		'
		'chkPrintDateRange
		'
		Me.chkPrintDateRange.BackColor = System.Drawing.SystemColors.Control
		Me.chkPrintDateRange.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPrintDateRange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPrintDateRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPrintDateRange.Location = New System.Drawing.Point(20, 25)
		Me.chkPrintDateRange.Name = "chkPrintDateRange"
		Me.chkPrintDateRange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPrintDateRange.Size = New System.Drawing.Size(231, 21)
		Me.chkPrintDateRange.TabIndex = 2
		Me.chkPrintDateRange.Text = "Only print for the date range below:"
		Me.chkPrintDateRange.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(175, 55)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(31, 16)
		Me.Label1.TabIndex = 9
		Me.Label1.Text = "to"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(220, 365)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(71, 26)
		Me.Command1.TabIndex = 6
		Me.Command1.Text = "Cancel"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'cmdPrint
		'
		Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrint.Location = New System.Drawing.Point(125, 365)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrint.Size = New System.Drawing.Size(71, 26)
		Me.cmdPrint.TabIndex = 5
		Me.cmdPrint.Text = "Preview"
		Me.cmdPrint.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.cboVehicles)
		Me.Frame2.Controls.Add(Me.cboPrintData)
		Me.Frame2.Controls.Add(Me.lblDataFor)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(6, 5)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(405, 61)
		Me.Frame2.TabIndex = 7
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Select Report Data"
		'
		'cboVehicles
		'
		Me.cboVehicles.BackColor = System.Drawing.SystemColors.Window
		Me.cboVehicles.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboVehicles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboVehicles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboVehicles.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboVehicles.Location = New System.Drawing.Point(214, 25)
		Me.cboVehicles.Name = "cboVehicles"
		Me.cboVehicles.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboVehicles.Size = New System.Drawing.Size(157, 22)
		Me.cboVehicles.TabIndex = 1
		'
		'cboPrintData
		'
		Me.cboPrintData.BackColor = System.Drawing.SystemColors.Window
		Me.cboPrintData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPrintData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPrintData.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPrintData.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPrintData.Items.AddRange(New Object() {"Fuel", "Trips", "Service/Expense", "Memos"})
		Me.cboPrintData.Location = New System.Drawing.Point(40, 25)
		Me.cboPrintData.Name = "cboPrintData"
		Me.cboPrintData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPrintData.Size = New System.Drawing.Size(127, 22)
		Me.cboPrintData.TabIndex = 0
		'
		'lblDataFor
		'
		Me.lblDataFor.BackColor = System.Drawing.SystemColors.Control
		Me.lblDataFor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDataFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDataFor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDataFor.Location = New System.Drawing.Point(175, 30)
		Me.lblDataFor.Name = "lblDataFor"
		Me.lblDataFor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDataFor.Size = New System.Drawing.Size(33, 13)
		Me.lblDataFor.TabIndex = 10
		Me.lblDataFor.Text = "for <name>"
		Me.lblDataFor.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmPrintOptions
		'
		Me.AcceptButton = Me.cmdPrint
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.Command1
		Me.Text = "Print Report"
		Me.ClientSize = New System.Drawing.Size(416, 398)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.cmdPrint)
		Me.Controls.Add(Me.Frame2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPrintOptions"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents DTPrintStart As System.Windows.Forms.DateTimePicker
	Friend WithEvents DTPrintEnd As System.Windows.Forms.DateTimePicker
	Public WithEvents cmdUp As System.Windows.Forms.Button
	Public WithEvents cmdDown As System.Windows.Forms.Button
	Public WithEvents cmdAll As System.Windows.Forms.Button
	Public WithEvents cmdNone As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Public WithEvents cmdAddOne As System.Windows.Forms.Button
#End Region 
End Class
