' Designer part of frmNag, the trial notice.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmNag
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
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents cmdPurchase As System.Windows.Forms.Button
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.cmdPurchase = New System.Windows.Forms.Button
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.cmdContinue = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(10, 10)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(320, 80)
        Me.lblInfo.TabIndex = 3
        '
        'cmdPurchase
        '
        Me.cmdPurchase.Location = New System.Drawing.Point(20, 100)
        Me.cmdPurchase.Name = "cmdPurchase"
        Me.cmdPurchase.Size = New System.Drawing.Size(90, 25)
        Me.cmdPurchase.TabIndex = 0
        Me.cmdPurchase.Text = "&Purchase"
        '
        'cmdRegister
        '
        Me.cmdRegister.Location = New System.Drawing.Point(125, 100)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(90, 25)
        Me.cmdRegister.TabIndex = 1
        Me.cmdRegister.Text = "&Register"
        '
        'cmdContinue
        '
        Me.cmdContinue.Location = New System.Drawing.Point(230, 100)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(90, 25)
        Me.cmdContinue.TabIndex = 2
        Me.cmdContinue.Text = "&Continue"
        '
        'frmNag
        '
        Me.AcceptButton = Me.cmdContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdContinue
        ' The text comes before the border style: Mono sizes a form without a control box as
        ' captionless while its text is empty, and takes the caption's height off later.
        Me.Text = "AutoFile Plus - Evaluation Version"
        Me.ClientSize = New System.Drawing.Size(340, 137)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.cmdPurchase)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.cmdContinue)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNag"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
