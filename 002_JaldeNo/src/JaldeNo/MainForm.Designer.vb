Namespace JaldeNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.lstCommDevice = New System.Windows.Forms.ListBox
        Me.lstCommPC = New System.Windows.Forms.ListBox
        Me.lstName = New System.Windows.Forms.ListBox
        Me.progBar = New System.Windows.Forms.ProgressBar
        Me.lblSync = New System.Windows.Forms.Label
        Me.lblAction = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblClosing = New System.Windows.Forms.Label
        Me.tmrClose = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Synchronization Details:"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(12, 9)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(216, 70)
        Me.Image1.TabIndex = 3
        Me.Image1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(234, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(375, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "QuareNo Database Synchronizer"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(524, 56)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'txtLog
        '
        Me.txtLog.Location = New System.Drawing.Point(12, 191)
        Me.txtLog.MaxLength = 0
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(587, 239)
        Me.txtLog.TabIndex = 6
        '
        'lstCommDevice
        '
        Me.lstCommDevice.FormattingEnabled = True
        Me.lstCommDevice.Location = New System.Drawing.Point(635, 43)
        Me.lstCommDevice.Name = "lstCommDevice"
        Me.lstCommDevice.Size = New System.Drawing.Size(89, 381)
        Me.lstCommDevice.TabIndex = 7
        Me.lstCommDevice.Visible = False
        '
        'lstCommPC
        '
        Me.lstCommPC.FormattingEnabled = True
        Me.lstCommPC.Location = New System.Drawing.Point(730, 43)
        Me.lstCommPC.Name = "lstCommPC"
        Me.lstCommPC.Size = New System.Drawing.Size(89, 381)
        Me.lstCommPC.TabIndex = 8
        Me.lstCommPC.Visible = False
        '
        'lstName
        '
        Me.lstName.FormattingEnabled = True
        Me.lstName.Location = New System.Drawing.Point(825, 43)
        Me.lstName.Name = "lstName"
        Me.lstName.Size = New System.Drawing.Size(89, 381)
        Me.lstName.TabIndex = 9
        Me.lstName.Visible = False
        '
        'progBar
        '
        Me.progBar.Location = New System.Drawing.Point(12, 116)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(587, 24)
        Me.progBar.Step = 1
        Me.progBar.TabIndex = 10
        '
        'lblSync
        '
        Me.lblSync.Location = New System.Drawing.Point(12, 100)
        Me.lblSync.Name = "lblSync"
        Me.lblSync.Size = New System.Drawing.Size(328, 13)
        Me.lblSync.TabIndex = 11
        Me.lblSync.Text = "Synchronizing..."
        '
        'lblAction
        '
        Me.lblAction.Location = New System.Drawing.Point(12, 143)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(587, 13)
        Me.lblAction.TabIndex = 12
        Me.lblAction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblVersion.Location = New System.Drawing.Point(236, 34)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(110, 18)
        Me.lblVersion.TabIndex = 13
        Me.lblVersion.Tag = "ver = (year + month) . day"
        Me.lblVersion.Text = "Version 6.10.11"
        '
        'lblClosing
        '
        Me.lblClosing.Location = New System.Drawing.Point(334, 82)
        Me.lblClosing.Name = "lblClosing"
        Me.lblClosing.Size = New System.Drawing.Size(265, 13)
        Me.lblClosing.TabIndex = 14
        Me.lblClosing.Text = "Closing in 6 seconds..."
        Me.lblClosing.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblClosing.Visible = False
        '
        'tmrClose
        '
        Me.tmrClose.Interval = 1000
        Me.tmrClose.Tag = "6"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 439)
        Me.Controls.Add(Me.lblClosing)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblAction)
        Me.Controls.Add(Me.lblSync)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.lstName)
        Me.Controls.Add(Me.lstCommPC)
        Me.Controls.Add(Me.lstCommDevice)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuareNo Synchronizer"
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents lstCommDevice As System.Windows.Forms.ListBox
    Friend WithEvents lstCommPC As System.Windows.Forms.ListBox
    Friend WithEvents lstName As System.Windows.Forms.ListBox
    Friend WithEvents progBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblSync As System.Windows.Forms.Label
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblClosing As System.Windows.Forms.Label
    Friend WithEvents tmrClose As System.Windows.Forms.Timer
End Class
End Namespace
