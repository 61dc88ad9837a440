Friend Class frmSetPassword
	Inherits System.Windows.Forms.Form
	Private Sub cmdPasswordOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPasswordOK.Click
		' When no password is set, an empty box passes this check.
		If Not txtCurrPW.Text = password Then
			result = MsgBox("The Current Password is not correct. Please try again.", MsgBoxStyle.OkOnly, "Password Mismatch")
			txtCurrPW.Text = ""
		ElseIf Not txtNewPW(1).Text = txtNewPW(0).Text Then 
			result = MsgBox("New Password and Confirm New do not match. Please try again.", MsgBoxStyle.OkOnly, "Password Mismatch")
			txtNewPW(1).Text = ""
			txtNewPW(0).Text = ""
			txtNewPW(0).Focus()
		Else
			' Both new boxes match at this point, so saving an empty entry stores an empty
			' password, which clears it. It is the current password from now on.
			password = txtNewPW(1).Text
			save_pref(prefs_table, "password", "quareno", txtNewPW(1).Text)
			If txtNewPW(1).Text = "" Then
				result = MsgBox("The password has been CLEARED.", MsgBoxStyle.OkOnly, "Password Cleared")
			Else
				result = MsgBox("The new password has been saved.", MsgBoxStyle.OkOnly, "Password Saved")
			End If 
			Me.Close()
		End If 
	End Sub
End Class
