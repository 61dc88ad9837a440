<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGraph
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
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cboVehicles As System.Windows.Forms.ComboBox
	Public WithEvents cboRange As System.Windows.Forms.ComboBox
	Public WithEvents cmdGraph As System.Windows.Forms.Button
	Public WithEvents lstTopics As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGraph))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.DTGraphStart = New System.Windows.Forms.DateTimePicker
        Me.DTGraphEnd = New System.Windows.Forms.DateTimePicker
        Me.cboVehicles = New System.Windows.Forms.ComboBox
        Me.cboRange = New System.Windows.Forms.ComboBox
        Me.cmdGraph = New System.Windows.Forms.Button
        Me.lstTopics = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.C1Chart1 = New C1.Win.C1Chart.C1Chart
        Me.Frame1.SuspendLayout()
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(526, 436)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(71, 26)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(611, 436)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(71, 26)
        Me.cmdPrint.TabIndex = 8
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(12, 436)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(91, 26)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.DTGraphStart)
        Me.Frame1.Controls.Add(Me.DTGraphEnd)
        Me.Frame1.Controls.Add(Me.cboVehicles)
        Me.Frame1.Controls.Add(Me.cboRange)
        Me.Frame1.Controls.Add(Me.cmdGraph)
        Me.Frame1.Controls.Add(Me.lstTopics)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 5)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(151, 296)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Graph Options"
        '
        'DTGraphStart
        '
        Me.DTGraphStart.AllowDrop = True
        Me.DTGraphStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTGraphStart.Location = New System.Drawing.Point(45, 185)
        Me.DTGraphStart.Name = "DTGraphStart"
        Me.DTGraphStart.Size = New System.Drawing.Size(86, 20)
        Me.DTGraphStart.TabIndex = 16
        '
        'DTGraphEnd
        '
        Me.DTGraphEnd.AllowDrop = True
        Me.DTGraphEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTGraphEnd.Location = New System.Drawing.Point(45, 212)
        Me.DTGraphEnd.Name = "DTGraphEnd"
        Me.DTGraphEnd.Size = New System.Drawing.Size(86, 20)
        Me.DTGraphEnd.TabIndex = 15
        '
        'cboVehicles
        '
        Me.cboVehicles.BackColor = System.Drawing.SystemColors.Window
        Me.cboVehicles.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVehicles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVehicles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVehicles.Items.AddRange(New Object() {"Fuel Data", "Trip Data", "Service Data"})
        Me.cboVehicles.Location = New System.Drawing.Point(10, 45)
        Me.cboVehicles.Name = "cboVehicles"
        Me.cboVehicles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVehicles.Size = New System.Drawing.Size(131, 22)
        Me.cboVehicles.TabIndex = 13
        '
        'cboRange
        '
        Me.cboRange.BackColor = System.Drawing.SystemColors.Window
        Me.cboRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRange.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRange.Items.AddRange(New Object() {"Last 7 days", "Last 14 days", "Last 1 month", "Last 2 months", "Last 3 months", "Last 6 months", "Last 9 months", "Last 12 months"})
        Me.cboRange.Location = New System.Drawing.Point(10, 145)
        Me.cboRange.Name = "cboRange"
        Me.cboRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRange.Size = New System.Drawing.Size(131, 22)
        Me.cboRange.TabIndex = 12
        Me.cboRange.Tag = "done"
        Me.cboRange.Text = "Custom Dates"
        '
        'cmdGraph
        '
        Me.cmdGraph.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGraph.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGraph.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGraph.Location = New System.Drawing.Point(25, 250)
        Me.cmdGraph.Name = "cmdGraph"
        Me.cmdGraph.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGraph.Size = New System.Drawing.Size(91, 26)
        Me.cmdGraph.TabIndex = 6
        Me.cmdGraph.Text = "Draw Graph"
        Me.cmdGraph.UseVisualStyleBackColor = False
        '
        'lstTopics
        '
        Me.lstTopics.BackColor = System.Drawing.SystemColors.Window
        Me.lstTopics.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstTopics.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstTopics.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTopics.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstTopics.Items.AddRange(New Object() {"Fuel Economy", "Fuel Cost by Month", "Service Cost by Month", "Distance by Month"})
        Me.lstTopics.Location = New System.Drawing.Point(10, 95)
        Me.lstTopics.Name = "lstTopics"
        Me.lstTopics.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstTopics.Size = New System.Drawing.Size(131, 22)
        Me.lstTopics.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(10, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(46, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Vehicle:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(111, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Quick Date Ranges:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Topic:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(31, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "From"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(31, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "to"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CommonDialog1Save
        '
        Me.CommonDialog1Save.Filter = "Text Files(*.txt,*.csv)|*.txt;*.csv|All Files (*.*)|*.*"
        Me.CommonDialog1Save.Title = "Select Export Filename"
        '
        'C1Chart1
        '
        Me.C1Chart1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.C1Chart1.Location = New System.Drawing.Point(162, 12)
        Me.C1Chart1.Name = "C1Chart1"
        Me.C1Chart1.PropBag = resources.GetString("C1Chart1.PropBag")
        Me.C1Chart1.Size = New System.Drawing.Size(520, 418)
        Me.C1Chart1.TabIndex = 10
        '
        'frmGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Text = "Data Graph"
        Me.ClientSize = New System.Drawing.Size(694, 474)
        Me.ControlBox = False
        Me.Controls.Add(Me.C1Chart1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGraph"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        Me.Frame1.ResumeLayout(False)
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents C1Chart1 As C1.Win.C1Chart.C1Chart
	Friend WithEvents DTGraphEnd As System.Windows.Forms.DateTimePicker
	Friend WithEvents DTGraphStart As System.Windows.Forms.DateTimePicker
#End Region 
End Class
