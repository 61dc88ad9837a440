' Handles MainForm's menu commands and the change events of its fuel, trip, service and memo
' fields. Menu handlers open other forms, mostly as modal dialogs, and the import and export paths
' reset the form's mode afterwards. Field handlers mark the open record as edited through
' ChangeMode("Edit"), while the numeric fuel and trip boxes pass an index to calc_mpg or
' calc_trip_dist, which derive one box from the others. Those writes raise TextChanged again, so
' lastFuelCostCalc and lastTripCalc record which box was derived last to keep the calculation from
' bouncing back. Several paths check frmReady first and do nothing while it is False.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Baselines for the memo boxes: their TextChanged handlers mark an edit only when the text
	''' differs from these.
	''' </summary>
	Private origMemoTitle As String
	Private origMemoNotes As String
	Private origFuelOdo, oldKeyPart, origRemDate, origRemDist As String
	''' <summary>
	''' Holds "cost" or "costqty", naming which fuel cost box calc_mpg wrote last; before the first
	''' write it matches neither value.
	''' </summary>
	Private lastFuelCostCalc As String
	''' <summary>
	''' Holds "dist" or "odo", naming which trip box calc_trip_dist wrote last; before the first
	''' write it matches neither value.
	''' </summary>
	Private lastTripCalc As String

	Public Sub mnuExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExport.Click
		Dim vehicle As String

		' The Finally block runs on every way out, including both Exit Sub lines, so even an empty
		' vehicle list leaves the form cleared, with saveMode blank and frmReady True.
		Try
			If Me.cboVehicles.Items.Count = 0 Then Exit Sub
			If Me.cboVehicles.Text = "" Then
				result = MsgBox("No record was selected.  Please select a record to export.", MsgBoxStyle.OkOnly, "Unable to Export")
				Exit Sub
			Else
				vehicle = Me.cboVehicles.Text
				' Handlers that check frmReady skip their work while the export dialog is open and
				' while the vehicle text is put back afterwards.
				frmReady = False
				' The 1 shows the export form modally, so the next line runs only after it closes.
				VB6.ShowForm(frmExport, 1, Me)
				Me.cboVehicles.Text = vehicle

			End If

		Catch ex As Exception

			ShowError(ex, "mnuExport_Click")

		Finally
			ChangeMode("Clear")
			saveMode = ""
			frmReady = True
		End Try
	End Sub

	Public Sub mnuGraph_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGraph.Click
		frmGraph.Show()
	End Sub

	Public Sub mnuImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport.Click

		Try

			' Shown modally, so the lists are reloaded only after the import form closes, vehicles
			' first and then the other lookup lists.
			VB6.ShowForm(frmImport, 1, Me)

			load_vehicles()

			load_fuel()
			load_pmt()

			load_cat()

			load_vendor()
			load_dest()
			load_for()
			load_why()
			load_services()

			' Runs the fuel button's handler as if it were clicked, then clears the mode. There is
			' no Finally here, so an exception skips these steps and only the error is shown.
			cmdFuel_Click(eventSender, eventArgs)

			ChangeMode("Clear")
			saveMode = ""

		Catch ex As Exception

			ShowError(ex, "mnuImport_Click")
		End Try
	End Sub

	Public Sub mnuManual_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManual.Click
		' Opens the help file named by HelpProvider1's namespace, with this form as its parent.
		Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
	End Sub

	Public Sub mnuPassword_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPassword.Click
		frmSetPassword.ShowDialog()
	End Sub

	Public Sub mnuPrefs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrefs.Click
		frmPreferences.ShowDialog()
	End Sub

	Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click

		Try

			frmPrintOptions.ShowDialog()
			ChangeMode("Clear")

		Catch ex As Exception

			ShowError(ex, "mnuPrint_Click")

		End Try
	End Sub

	Public Sub mnuPrintMaster_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintMaster.Click

		Try

		Catch ex As Exception

			ShowError(ex, "mnuPrintMaster_Click")

		End Try
	End Sub

	Public Sub mnuPurchase_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPurchase.Click
		' The form's window handle is passed as a 32-bit integer along with the address to open.
		OpenWebSite((Me.Handle.ToInt32), "http://www.quareno.com/autofile/")
	End Sub

	Public Sub mnuRegister_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRegister.Click
		frmRegister.ShowDialog()
	End Sub

	Public Sub mnuRestore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRestore.Click
		restore_common()
	End Sub

	Public Sub mnuSaveAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveAll.Click
		' Save and Cancel show only while a record is open for adding or editing.
		If cmdNewSave.Visible = True Then cmdNewSave_Click(cmdNewSave, New System.EventArgs())
	End Sub

	Private Sub mnuHandheld_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHandheld.Click
		setup_install_type(InstallType)

	End Sub

	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim hWnd As Integer
		' FindWindow with no class name looks for a top-level window whose caption is exactly this
		' text and returns 0 when there is none.
		hWnd = FindWindow(vbNullString, "Hotsync Progress")
		' A non-zero handle counts as True. The timer is stopped before Close so the form is
		' closed only once.
		If hWnd Then
			hotsync = True
			Timer1.Enabled = False
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' Index names the fuel box that changed: 3 odometer, 4 trip, 6 quantity, 7 cost, 8 cost per
	''' unit. Index 0 matches no branch and only marks the record edited.
	''' </summary>
	Private Sub calc_mpg(ByVal Index As Integer)

		Dim tripDist As Double

		'UPGRADE_WARNING: On Error Resume Next causes statements to be ignored Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="219C6F6C-A66E-4EE1-88C9-00739A95E0C2"'
		On Error Resume Next

		' On Error Resume Next means a conversion error on blank or partial text, such as "" or
		' "-", does not leave the method; execution moves on to the next statement.
		If frmReady = True Then
			ChangeMode("Edit")

			If Index = 3 Then
				If CDbl(Me.txtFuelOdo.Text) > 0 Then
					' Example: odometer 12150 with last_odometer 12000 gives 150, written as
					' "150".
					tripDist = CDbl(Me.txtFuelOdo.Text) - last_odometer
				End If
				' Nothing is written when the difference is zero or less or when last_odometer is
				' 0. A changed trip text re-enters with index 4, so economy is recomputed in that
				' call as well as below.
				If tripDist > 0 And last_odometer > 0 Then Me.txtFuelTrip.Text = Format(tripDist, "0")
			End If

			If Index = 4 Or Index = 6 Or Index = 3 Then
				' Economy follows from quantity and trip, so a change to odometer, trip or
				' quantity refreshes it; the cost boxes do not.
				Me.txtFuelEcon.Text = calc_econ(CDbl(Me.txtFuelQty.Text), CDbl(Me.txtFuelTrip.Text))
			End If

			' A new quantity always recomputes cost per unit. A new cost does so unless cost
			' itself was just computed here. Writing txtFuelCostQty fires calc_mpg(8), and lastFuelCostCalc =
			' "costqty" keeps that from writing cost back.
			If Index = 6 Or Index = 7 Then
				' Trace: index 8 sets "cost" and writes txtFuelCost, and the re-entry with index 7
				' fails this test, which ends the loop.
				If lastFuelCostCalc <> "cost" Or Index = 6 Then
					lastFuelCostCalc = "costqty"
					' Quantity and cost are converted with CSng, so this calculation and the one
					' below work in single precision.
					Me.txtFuelCostQty.Text = calc_cost_qty(CSng(Me.txtFuelQty.Text), CSng(Me.txtFuelCost.Text))
				End If
			End If
			' Once lastFuelCostCalc is "costqty", edits to cost per unit no longer recompute cost. Only the
			' quantity and cost paths set lastFuelCostCalc again.
			If Index = 8 And lastFuelCostCalc <> "costqty" Then
				lastFuelCostCalc = "cost"
				Me.txtFuelCost.Text = calc_cost(CSng(Me.txtFuelQty.Text), CSng(Me.txtFuelCostQty.Text))
			End If

		End If

	End Sub

	Public Sub mnuWebsite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWebsite.Click
		OpenWebSite((Me.Handle.ToInt32), "www.quareno.com/autofile/")
	End Sub

	''' <summary>
	''' Index names the trip box that changed: 4 start odometer, 5 end odometer, 6 distance. Index 0
	''' comes from the other trip fields and only marks the record edited.
	''' </summary>
	Private Sub calc_trip_dist(ByVal Index As Integer)
		Dim tripDist As Double
		'UPGRADE_WARNING: On Error Resume Next causes statements to be ignored Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="219C6F6C-A66E-4EE1-88C9-00739A95E0C2"'
		On Error Resume Next

		' As in calc_mpg, On Error Resume Next lets a failed step fall through to the next
		' statement.
		If frmReady = True Then
			ChangeMode("Edit")

			If Index = 4 Or Index = 5 Then
				' Example: start 12000 and end 12150.5 give distance "150.5". Distances of zero or
				' less are not written. Writing txtTripDist fires calc_trip_dist(6), which lastTripCalc =
				' "dist" stops.
				If lastTripCalc <> "odo" Then
					lastTripCalc = "dist"
					' Val reads the leading number and gives 0 for blank text, so a blank start
					' and an end of 500 give "500.0".
					tripDist = Val(Me.txtTripEndOdo.Text) - Val(Me.txtTripStartOdo.Text)
					If tripDist > 0 Then Me.txtTripDist.Text = Format(tripDist, "0.0")
				End If
			End If

			' End odometer = start + distance. Writing it fires calc_trip_dist(5), which lastTripCalc =
			' "odo" stops. After a distance-driven update, odometer edits no longer recompute
			' distance until the next trip record is opened.
			If Index = 6 And lastTripCalc <> "dist" Then
				lastTripCalc = "odo"
				Me.txtTripEndOdo.Text = Format(Val(Me.txtTripStartOdo.Text) + Val(Me.txtTripDist.Text), "")
			End If

		End If

	End Sub

	Private Sub txtMemoTitle_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMemoTitle.TextChanged
		' Only text different from origMemoTitle counts as an edit.
		If origMemoTitle <> Me.txtMemoTitle.Text Then ChangeMode("Edit")
	End Sub
	''' <summary>
	''' Same rule as the title box, checked against origMemoNotes.
	''' </summary>
	Private Sub txtMemoNotes_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMemoNotes.TextChanged
		If origMemoNotes <> Me.txtMemoNotes.Text Then ChangeMode("Edit")
	End Sub

	''' <summary>
	''' This and the other service handlers that call ChangeMode directly do not check frmReady
	''' here, unlike the date pickers further down.
	''' </summary>
	Private Sub cboServiceRem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboServiceRem.SelectedIndexChanged

		ChangeMode("Edit")

	End Sub

	Private Sub chkServiceRemDate_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkServiceRemDate.CheckedChanged

		ChangeMode("Edit")

	End Sub

	Private Sub chkServiceRemDist_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkServiceRemDist.CheckedChanged

		ChangeMode("Edit")

	End Sub
	Private Sub txtRemDist_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRemDist.TextChanged

		ChangeMode("Edit")

	End Sub

	''' <summary>
	''' Shared by the parts, labor and tax boxes. Blank boxes count as zero, and so does text that
	''' is not yet a number, such as a lone minus sign, as in calc_mpg.
	''' </summary>
	Private Sub txtServParts_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtServParts.TextChanged
		' Returning before On Error Resume Next keeps changes made while frmReady is False from
		' rewriting the total or marking an edit.
		If Not frmReady Then Exit Sub
		On Error Resume Next


		Dim total As Double


		' Example: parts 100, labor 50.5 and tax 8.25 give "158.75"; blank parts with labor 40
		' give "40.00".
		If txtServParts.Text <> "" Then total = CDbl(txtServParts.Text)
		If txtServLabor.Text <> "" Then total = total + CDbl(txtServLabor.Text)
		If txtServTax.Text <> "" Then total = total + CDbl(txtServTax.Text)

		' A total of zero or less leaves the box blank rather than "0.00". Writing txtServTotal
		' raises its own handler, which also marks the edit.
		If total > 0 Then
			Me.txtServTotal.Text = Format(total, "0.00")
		Else
			Me.txtServTotal.Text = ""
		End If

		' Reached even after a conversion error, so any typing in these boxes marks the record
		' edited while frmReady is True.
		ChangeMode("Edit")

	End Sub

	Private Sub txtServLabor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtServLabor.TextChanged
		' Labor and tax reuse the parts handler, so all three boxes feed one total.
		txtServParts_TextChanged(eventSender, eventArgs)
	End Sub

	Private Sub txtServTax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtServTax.TextChanged
		txtServParts_TextChanged(eventSender, eventArgs)
	End Sub


	Private Sub cboService_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboService.SelectedIndexChanged

		ChangeMode("Edit")

	End Sub


	Private Sub txtServOdo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtServOdo.TextChanged

		ChangeMode("Edit")

	End Sub

	Private Sub txtServTotal_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtServTotal.TextChanged

		ChangeMode("Edit")

	End Sub


	Private Sub chkWarranty_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWarranty.CheckedChanged

		ChangeMode("Edit")

	End Sub

	Private Sub cboServiceVend_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboServiceVend.SelectedIndexChanged

		ChangeMode("Edit")

	End Sub

	Private Sub cboServicePmt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboServicePmt.SelectedIndexChanged

		ChangeMode("Edit")

	End Sub

	Private Sub cboServiceCat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboServiceCat.SelectedIndexChanged

		ChangeMode("Edit")

	End Sub

	Private Sub txtServDesc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtServDesc.TextChanged

		ChangeMode("Edit")

	End Sub

	Private Sub txtServNotes_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtServNotes.TextChanged

		ChangeMode("Edit")

	End Sub

	Private Sub txtTripStartOdo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTripStartOdo.TextChanged

		calc_trip_dist(4)

	End Sub

	Private Sub txtTripEndOdo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTripEndOdo.TextChanged

		calc_trip_dist(5)

	End Sub

	Private Sub txtTripDist_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTripDist.TextChanged

		calc_trip_dist(6)

	End Sub

	''' <summary>
	''' Index 0 matches no branch of calc_trip_dist, so these trip fields only mark the record
	''' edited while frmReady is True.
	''' </summary>
	Private Sub cboTripWhy_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTripWhy.SelectedIndexChanged

		calc_trip_dist(0)

	End Sub

	Private Sub cboTripDest_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTripDest.SelectedIndexChanged

		calc_trip_dist(0)

	End Sub

	Private Sub cboTripCat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTripCat.SelectedIndexChanged

		calc_trip_dist(0)

	End Sub

	Private Sub cboTripFor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTripFor.SelectedIndexChanged

		calc_trip_dist(0)

	End Sub

	Private Sub txtTripNotes_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTripNotes.TextChanged

		calc_trip_dist(0)

	End Sub

	Private Sub txtFuelOdo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFuelOdo.TextChanged

		calc_mpg(3)

	End Sub

	Private Sub txtFuelTrip_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFuelTrip.TextChanged

		calc_mpg(4)

	End Sub

	Private Sub txtFuelQty_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFuelQty.TextChanged

		calc_mpg(6)

	End Sub

	Private Sub txtFuelCost_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFuelCost.TextChanged

		calc_mpg(7)

	End Sub

	Private Sub txtFuelCostQty_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFuelCostQty.TextChanged

		calc_mpg(8)

	End Sub

	Private Sub chkFillup_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFillup.CheckedChanged


		' The check box is mirrored into txtFuelFillup as "1" or "0"; this handler does not call
		' ChangeMode itself.
		If Not Me.chkFillup.Checked Then
			Me.txtFuelFillup.Text = "0"
		Else
			Me.txtFuelFillup.Text = "1"
		End If

	End Sub

	Private Sub txtFuelComp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFuelComp.TextChanged

		' Index 0 matches none of calc_mpg's branches, so these fuel fields only mark an edit
		' while frmReady is True.
		calc_mpg(0)

	End Sub

	Private Sub cboFuelVeh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFuelVeh.SelectedIndexChanged

		calc_mpg(0)

	End Sub

	Private Sub cboFuelPmtType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFuelPmtType.SelectedIndexChanged

		calc_mpg(0)

	End Sub

	Private Sub cboFuelCategory_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFuelCategory.SelectedIndexChanged

		calc_mpg(0)

	End Sub

	Private Sub cboFuelFor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFuelFor.SelectedIndexChanged

		calc_mpg(0)

	End Sub

	Private Sub txtFuelNotes_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFuelNotes.TextChanged

		calc_mpg(0)

	End Sub

	Private Sub dtServiceDate_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtServiceDate.ValueChanged
		' Like the other date pickers, this marks an edit only while frmReady is True.
		If frmReady Then ChangeMode("Edit")
	End Sub
	Private Sub dtServiceRemDate_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtServiceRemDate.ValueChanged
		If frmReady Then ChangeMode("Edit")
	End Sub

	'UPGRADE_WARNING: Event dtFuelDate.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub dtFuelDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles dtFuelDate.KeyDown
		' Pressing Enter in the fuel date moves focus to the odometer box.
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Then txtFuelOdo.Focus()
	End Sub
	'UPGRADE_WARNING: Event dtFuelDate.ValueChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub dtFuelDate_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtFuelDate.ValueChanged
		If frmReady Then ChangeMode("Edit")
	End Sub
	Private Sub dtTripStartDate_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtTripStartDate.ValueChanged
		If frmReady Then
			ChangeMode("Edit")
			' The end date follows the start date, so editing the start replaces a different end
			' date. Setting it raises dtTripEndDate_ValueChanged when the value differs, which
			' runs calc_trip_duration too; the call below covers the case where the date was
			' already equal.
			Me.dtTripEndDate.Value = Me.dtTripStartDate.Value
			calc_trip_duration()
		End If
	End Sub
	Private Sub dtTripEndDate_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtTripEndDate.ValueChanged
		If frmReady Then
			ChangeMode("Edit")
			calc_trip_duration()
		End If

	End Sub

	Private Sub dtTripStartTime_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtTripStartTime.ValueChanged
		If frmReady Then
			ChangeMode("Edit")
			' Time changes recompute the duration the same way, but the end time is not moved
			' along with the start time.
			calc_trip_duration()
		End If
	End Sub

	Private Sub dtTripEndTime_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtTripEndTime.ValueChanged
		If frmReady Then
			ChangeMode("Edit")
			calc_trip_duration()
		End If
	End Sub

End Class
