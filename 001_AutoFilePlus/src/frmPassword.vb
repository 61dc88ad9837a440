' Stands in for the start-up password prompt that MainForm_Load shows when a password is set.
Option Strict Off
Option Explicit On
Friend Class frmPassword
	Inherits System.Windows.Forms.Form

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' MainForm_Load compares currPW with the stored password after the dialog closes.
		currPW = txtPassword.Text
		' The same instance is shown again after a mismatch, so the box must start empty then.
		txtPassword.Text = ""
		Me.Close()
	End Sub
End Class
