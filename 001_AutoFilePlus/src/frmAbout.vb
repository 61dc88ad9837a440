' Stands in for the Help > About box.
Option Strict Off
Option Explicit On
''' <summary>
''' Fills the labels each time the box loads from the program-wide version, company and website
''' values, so the text changes only where those values are set.
''' </summary>
Friend Class frmAbout
	Inherits System.Windows.Forms.Form

	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		lblVersion.Text = "Version: " & swVersion
		lblCompany.Text = company & ", " & website
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub
End Class
