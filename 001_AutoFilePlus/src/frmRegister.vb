' Stands in for the registration dialog opened from Help > Register and when the trial has expired.
Option Strict Off
Option Explicit On
Friend Class frmRegister
	Inherits System.Windows.Forms.Form

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim ID As String = txtName.Text
		Dim Code As String = txtCode.Text
		Try
			check_reg_code(ID, Code)
		Catch ex As Exception When Not registered
			' A code such as "12ab" passes Val but not CInt; check_reg_code has set registered
			' to False before it throws, so the code is refused below.
		End Try
		If registered Then
			' read_reg_db reads these back at the next start.
			save_reg_code(ID, Code, "AutoFileReg")
			result = MsgBox("Thank you for registering AutoFile Plus.", MsgBoxStyle.OkOnly, "Registration Complete")
			Me.Close()
		Else
			result = MsgBox("The registration code does not match the user name. Please check both and try again.", MsgBoxStyle.OkOnly, "Registration Failed")
			txtCode.Focus()
		End If
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
