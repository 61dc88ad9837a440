' Stands in for the trial notice that show_trial_info opens for an unregistered copy.
Option Strict Off
Option Explicit On
Friend Class frmNag
	Inherits System.Windows.Forms.Form

	Private Sub frmNag_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' check_exp_date has set fExpDate (MM/DD/YYYY) by the time the splash timer opens this.
		lblInfo.Text = "This is the evaluation version of AutoFile Plus. The trial period ends on " & fExpDate & "." & CR & CR & "After purchasing, enter the registration code provided to unlock the full version."
	End Sub

	Private Sub cmdPurchase_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPurchase.Click
		OpenWebSite((Me.Handle.ToInt32), purchsite)
	End Sub

	Private Sub cmdRegister_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRegister.Click
		frmRegister.ShowDialog()
		If registered Then Me.Close()
	End Sub

	Private Sub cmdContinue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContinue.Click
		Me.Close()
	End Sub
End Class
