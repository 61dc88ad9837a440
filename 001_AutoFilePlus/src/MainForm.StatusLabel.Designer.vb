Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
End Class
