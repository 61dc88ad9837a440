' Fills the form's drop-down lists from an OLE DB database through the shared connection con,
' resets each record tab's input fields, works out trip durations and switches the toolbar between
' browsing and editing. Each load_ routine reads one lookup table, skipping rows whose REC_STATUS
' is 2, and copies one column into every combo box that shares that list. load_vehicles also fills
' lstKeys in step with the vehicle boxes and restores the last_vehicle choice in all five of them.
' clearFields and ChangeMode work from a string argument that picks the tab or mode. Loader and
' trip errors go to ShowError with the routine's name instead of propagating.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Preview
Imports C1.C1Preview
Imports C1.Win.C1Chart
Imports System.Data.OleDb

Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form
#Region "MainForm Code"

	''' <summary>
	''' Builds full start and end date-times from the separate date and time pickers, then shows the
	''' gap as hours:minutes in txtTripDuration.
	''' </summary>
	Public Sub calc_trip_duration()
		Dim TotalMins As Long
		Dim Hours As Long
		Dim Mins As Long

		Try

			' Writes the combined value back into the time picker with seconds zeroed, so DateDiff
			' counts whole minutes between two full date-times.
			dtTripEndTime.Value = New Date(dtTripEndDate.Value.Year, dtTripEndDate.Value.Month, dtTripEndDate.Value.Day, dtTripEndTime.Value.Hour, dtTripEndTime.Value.Minute, 0)
			dtTripStartTime.Value = New Date(dtTripStartDate.Value.Year, dtTripStartDate.Value.Month, dtTripStartDate.Value.Day, dtTripStartTime.Value.Hour, dtTripStartTime.Value.Minute, 0)

			TotalMins = DateDiff(DateInterval.Minute, dtTripStartTime.Value, dtTripEndTime.Value)

			' Integer division, so hours are not capped at 23. For a start at 09:50 and an end the
			' next day at 11:05, the gap is 1515 minutes, giving 25 hours and 15 minutes, shown as
			' "25:15".
			Hours = TotalMins \ 60
			Mins = TotalMins Mod 60

			' \ and Mod truncate toward zero, so a negative total such as -90 gives -1 and -30 and
			' fails this test. A zero or backwards trip therefore shows an empty box.
			If Hours > 0 Or Mins > 0 Then
				txtTripDuration.Text = Format(Hours, "0") & ":" & Format(Mins, "00")
			Else
				txtTripDuration.Text = ""
			End If
		Catch ex As Exception
			ShowError(ex, "calc_trip_duration")
		End Try

	End Sub

	''' <summary>
	''' Reloads the vehicle list into all five vehicle combos and lstKeys, then selects last_vehicle
	''' or else the first vehicle.
	''' </summary>
	Public Sub load_vehicles()
		Dim cmd As New System.Data.OleDb.OleDbCommand
		Dim rs As OleDbDataReader
		Dim XX As Integer
		Try
			' Hidden while its items are cleared and refilled.
			cboVehicles.Visible = False
			cboVehicles.Items.Clear()
			cboFuelVeh.Items.Clear()
			cboTripVeh.Items.Clear()
			cboServiceVeh.Items.Clear()
			cboServiceRemVeh.Items.Clear()
			lstKeys.Items.Clear()

			cmd.Connection = con
			cmd.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 ORDER BY [Name] Asc"
			rs = cmd.ExecuteReader

			If rs.HasRows Then
				While rs.Read()
					cboVehicles.Items.Add(rs.Item(2))
					cboFuelVeh.Items.Add(rs.Item(2))
					cboTripVeh.Items.Add(rs.Item(2))
					cboServiceVeh.Items.Add(rs.Item(2))
					cboServiceRemVeh.Items.Add(rs.Item(2))
					' Column 3 goes into lstKeys at the same index that column 2 takes in each
					' combo, so one index reads both lists for the same vehicle.
					lstKeys.Items.Add(rs.Item(3))
				End While

				' Matches on the displayed name text. The first match sets all five boxes, and
				' 9999 pushes XX past the loop's limit so the loop stops there.
				For XX = 0 To cboVehicles.Items.Count - 1
					If cboVehicles.Items.Item(XX).ToString = last_vehicle Then
						cboFuelVeh.SelectedIndex = XX
						cboTripVeh.SelectedIndex = XX
						cboServiceVeh.SelectedIndex = XX
						cboServiceRemVeh.SelectedIndex = XX
						cboVehicles.SelectedIndex = XX
						XX = 9999
					End If
				Next
				' Only cboFuelVeh is checked, because the match loop sets all five boxes together.
				' If last_vehicle is not found, the first vehicle is chosen.
				If cboFuelVeh.SelectedIndex < 0 Then
					cboFuelVeh.SelectedIndex = 0
					cboTripVeh.SelectedIndex = 0
					cboServiceVeh.SelectedIndex = 0
					cboServiceRemVeh.SelectedIndex = 0
					cboVehicles.SelectedIndex = 0
				End If
			End If

			rs.Close()
			cboVehicles.Visible = True
		Catch ex As Exception
			ShowError(ex, "load_vehicles")
		End Try
	End Sub

	''' <summary>
	''' Same pattern as the other loaders: clear the target lists, read the table in Key order
	''' without REC_STATUS 2 rows, and add column 3. An empty table leaves the lists empty.
	''' </summary>
	Public Sub load_fuel()
		Dim cmd As New System.Data.OleDb.OleDbCommand
		Dim rs As OleDbDataReader
		Try
			cboFuelGrade.Items.Clear()

			cmd.Connection = con
			cmd.CommandText = "SELECT * FROM AutoFileFTyp WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
			rs = cmd.ExecuteReader

			If rs.HasRows Then
				While rs.Read()
					cboFuelGrade.Items.Add(rs.Item(3))
				End While
			End If

			rs.Close()
		Catch ex As Exception
			ShowError(ex, "load_fuel")
		End Try
	End Sub

	''' <summary>
	''' Vendors are shared by the fuel and service tabs.
	''' </summary>
	Public Sub load_vendor()
		Dim cmd As New System.Data.OleDb.OleDbCommand
		Dim rs As OleDbDataReader
		Try
			cboFuelVendor.Items.Clear()
			cboServiceVend.Items.Clear()

			cmd.Connection = con
			cmd.CommandText = "SELECT * FROM AutoFileVend WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
			rs = cmd.ExecuteReader

			If rs.HasRows Then
				While rs.Read()
					cboFuelVendor.Items.Add(rs.Item(3))
					cboServiceVend.Items.Add(rs.Item(3))
				End While
			End If

			rs.Close()
		Catch ex As Exception
			ShowError(ex, "load_vendor")
		End Try
	End Sub

	''' <summary>
	''' Payment types are shared by the fuel and service tabs.
	''' </summary>
	Public Sub load_pmt()
		Dim cmd As New System.Data.OleDb.OleDbCommand
		Dim rs As OleDbDataReader
		Try
			cboFuelPmtType.Items.Clear()
			cboServicePmt.Items.Clear()

			cmd.Connection = con
			cmd.CommandText = "SELECT * FROM AutoFilePmt WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
			rs = cmd.ExecuteReader

			If rs.HasRows Then
				While rs.Read()
					cboFuelPmtType.Items.Add(rs.Item(3))
					cboServicePmt.Items.Add(rs.Item(3))
				End While
			End If

			rs.Close()
		Catch ex As Exception
			ShowError(ex, "load_pmt")
		End Try
	End Sub

	''' <summary>
	''' Categories feed the fuel, trip and service tabs.
	''' </summary>
	Public Sub load_cat()
		Dim cmd As New System.Data.OleDb.OleDbCommand
		Dim rs As OleDbDataReader
		Try
			cboFuelCategory.Items.Clear()
			cboTripCat.Items.Clear()
			cboServiceCat.Items.Clear()

			cmd.Connection = con
			cmd.CommandText = "SELECT * FROM AutoFileCat WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
			rs = cmd.ExecuteReader

			If rs.HasRows Then
				While rs.Read()
					cboFuelCategory.Items.Add(rs.Item(3))
					cboTripCat.Items.Add(rs.Item(3))
					cboServiceCat.Items.Add(rs.Item(3))
				End While
			End If

			rs.Close()
		Catch ex As Exception
			ShowError(ex, "load_cat")
		End Try
	End Sub

	''' <summary>
	''' Fills the fuel and trip tabs.
	''' </summary>
	Public Sub load_for()
		Dim cmd As New System.Data.OleDb.OleDbCommand
		Dim rs As OleDbDataReader
		Try
			cboFuelFor.Items.Clear()
			cboTripFor.Items.Clear()

			cmd.Connection = con
			cmd.CommandText = "SELECT * FROM AutoFileFor WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
			rs = cmd.ExecuteReader

			If rs.HasRows Then
				While rs.Read()
					cboFuelFor.Items.Add(rs.Item(3))
					cboTripFor.Items.Add(rs.Item(3))
				End While
			End If

			rs.Close()
		Catch ex As Exception
			ShowError(ex, "load_for")
		End Try
	End Sub

	''' <summary>
	''' Fills the trip tab only.
	''' </summary>
	Public Sub load_dest()
		Dim cmd As New System.Data.OleDb.OleDbCommand
		Dim rs As OleDbDataReader
		Try
			cboTripDest.Items.Clear()

			cmd.Connection = con
			cmd.CommandText = "SELECT * FROM AutoFileDest WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
			rs = cmd.ExecuteReader

			If rs.HasRows Then
				While rs.Read()
					cboTripDest.Items.Add(rs.Item(3))
				End While
			End If

			rs.Close()
		Catch ex As Exception
			ShowError(ex, "load_dest")
		End Try
	End Sub

	''' <summary>
	''' Fills the trip tab only.
	''' </summary>
	Public Sub load_why()
		Dim cmd As New System.Data.OleDb.OleDbCommand
		Dim rs As OleDbDataReader
		Try
			cboTripWhy.Items.Clear()

			cmd.Connection = con
			cmd.CommandText = "SELECT * FROM AutoFileWhy WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
			rs = cmd.ExecuteReader

			If rs.HasRows Then
				While rs.Read()
					cboTripWhy.Items.Add(rs.Item(3))
				End While
			End If

			rs.Close()
		Catch ex As Exception
			ShowError(ex, "load_why")
		End Try
	End Sub

	''' <summary>
	''' db chooses the tab: "fuel", "trip", "sdat", "srem" or "memo". Any other value changes
	''' nothing.
	''' </summary>
	Public Sub clearFields(ByRef db As String)

		If db = "fuel" Then
			txtFuelComp.Text = ""
			txtFuelCost.Text = ""
			txtFuelCostQty.Text = ""
			txtFuelEcon.Text = ""
			' The fill-up box restarts at "1", not blank.
			txtFuelFillup.Text = "1"
			txtFuelOdo.Text = ""
			txtFuelQty.Text = ""
			txtFuelTrip.Text = ""
			txtFuelNotes.Text = ""
			cboFuelGrade.Text = ""
			cboFuelVendor.Text = ""
			cboFuelPmtType.Text = ""
			cboFuelCategory.Text = ""
			cboFuelFor.Text = ""
			dtFuelDate.Value = Now
			' Each tab sets its ID number to "0", its status to "8" and its key to empty in the
			' same way.
			txtFuelIDNum.Text = "0"
			txtFuelSTATUS.Text = "8"
			txtFuelKey.Text = ""
			' Unit labels are reloaded from the units_ strings each time, so a changed unit
			' setting shows on the next clear.
			lblFuelOdoUnits.Text = units_distance
			lblFuelQtyUnits.Text = units_volume
			lblFuelTripUnits.Text = units_distance
			lblFuelEconUnits.Text = units_economy

		ElseIf db = "trip" Then
			txtTripDuration.Text = ""
			txtTripDist.Text = ""
			txtTripEndOdo.Text = ""
			txtTripStartOdo.Text = ""
			txtTripNotes.Text = ""
			cboTripWhy.Text = ""
			cboTripDest.Text = ""
			cboTripCat.Text = ""
			cboTripFor.Text = ""
			' All four trip pickers take Now, so a fresh trip starts with a zero duration.
			dtTripStartDate.Value = Now
			dtTripStartTime.Value = Now
			dtTripEndDate.Value = Now
			dtTripEndTime.Value = Now
			txtTripIDNum.Text = "0"
			txtTripStatus.Text = "8"
			txtTripKey.Text = ""
			' Each trip record starts with both of calc_trip_dist's directions open.
			lastTripCalc = ""
			lblTripDistUnits.Text = units_distance
			lblTripEndOdoUnits.Text = units_distance
			lblTripStartOdoUnits.Text = units_distance

		ElseIf db = "sdat" Then
			txtServOdo.Text = ""
			txtServLabor.Text = ""
			txtServParts.Text = ""
			txtServTax.Text = ""
			txtServTotal.Text = ""
			txtServWarranty.Text = ""
			txtServDesc.Text = ""
			txtServNotes.Text = ""
			cboServiceVend.Text = ""
			cboServicePmt.Text = ""
			cboServiceCat.Text = ""
			dtServiceDate.Value = Now
			txtServiceIDNum.Text = "0"
			txtServiceStatus.Text = "8"
			txtServiceKey.Text = ""
			lblServOdoUnits.Text = units_distance

		ElseIf db = "srem" Then
			txtRemDist.Text = ""
			dtServiceRemDate.Value = Now
			txtServiceRemIDNum.Text = "0"
			txtServiceRemStatus.Text = "8"
			txtServiceRemKey.Text = ""
			lblRemDistUnits.Text = units_distance

		ElseIf db = "memo" Then
			txtMemoTitle.Text = ""
			txtMemoNotes.Text = ""
			txtMemoIDNum.Text = "0"
			txtMemoStatus.Text = "8"
			txtMemoKey.Text = ""
		End If
	End Sub

	''' <summary>
	''' Mode "Add" or "Edit" locks navigation and shows Save and Cancel. Any other string restores
	''' browsing. Nothing happens until frmReady is set.
	''' </summary>
	Public Sub ChangeMode(ByRef Mode As String)
		If Not frmReady Then Exit Sub
		If Mode = "Add" Or Mode = "Edit" Then
			cmdAdd.Enabled = False
			cmdEdit.Enabled = False
			cmdDel.Enabled = False
			cmdFuel.Enabled = False
			cmdService.Enabled = False
			cmdTrip.Enabled = False
			cmdMemo.Enabled = False
			cboVehicles.Enabled = False
			mnuEdit.Enabled = False
			cmdNewCancel.Visible = True
			cmdNewSave.Visible = True
			StatusBar1.Items.Item(0).Text = "EDIT MODE"

			' Add marks the record new for the save; later edits to its fields keep it an add.
			If Mode = "Add" Then saveMode = "Add"
			' When count_records reports no AutoFileVeh rows, even an "Edit" request is treated as
			' an add.
			If count_records("AutoFileVeh") < 1 Then saveMode = "Add"
		Else
			' Any mode other than "Add" or "Edit" returns to browse and clears saveMode.
			cmdAdd.Enabled = True
			cmdEdit.Enabled = True
			cmdDel.Enabled = True
			cmdNewCancel.Visible = False
			cmdNewSave.Visible = False
			mnuEdit.Enabled = True
			cmdFuel.Enabled = True
			cmdService.Enabled = True
			cmdTrip.Enabled = True
			cmdMemo.Enabled = True
			cboVehicles.Enabled = True
			' Clears the "EDIT MODE" status text set on entry.
			StatusBar1.Items.Item(0).Text = ""

			saveMode = ""
		End If

	End Sub
#End Region

#Region "Windows Form Designer generated code "
#End Region
End Class
