' A rich-text viewer form that frmSplash's timer waits on while it is visible; cmdClose closes it.
Option Strict Off
Option Explicit On
Friend Class frmViewItem
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
	End Sub

	Private Sub frmViewItem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Selecting all makes the tab stops cover the existing text, then Select(0, 0) collapses
		' the selection to the start.
		Me.rtViewer.SelectAll()
		Me.rtViewer.SelectionTabs = New Integer() {50, 100}
		Me.rtViewer.AcceptsTab = True
		Me.rtViewer.Select(0, 0)
	End Sub
End Class
