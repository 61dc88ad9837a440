Option Strict Off
Option Explicit On
Friend Class frmSplash
	Inherits System.Windows.Forms.Form
	
	
	Private Sub frmSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version: " & swVersion
        lblCopyright.Text = "Copyright " & Chr(169) & " 2001-2010, QuareNo, LLC."

		'enable splash screen timer
		Me.Timer1.Enabled = True
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		' Returning here leaves the timer enabled, so this check repeats on each tick until
		' frmViewItem is no longer visible.
		If frmViewItem.Visible = True Then
			Exit Sub
		End If
		Me.Tag = "expired"
		'turn off splash screen timer
		Me.Timer1.Enabled = False

		If registered = False Then
			Me.Hide()
			show_trial_info()
		End If
		Me.Close()

	End Sub
End Class
