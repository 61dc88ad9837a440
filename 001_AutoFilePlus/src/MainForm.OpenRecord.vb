' Loads one record chosen in the grid into its edit panel, and prepares a panel for a new record.
' ShowFields takes a table name, reads the record key from a fixed column of the grid's selected
' row, and fetches that row through the shared command cmd. It copies the columns into controls,
' converting distances and volumes into the chosen display units, and keeps some original values
' in form fields. The vehicle combo handlers re-run whichever list click handler matches the grid
' title, so the grid follows the chosen vehicle. cmdAdd_Click uses the same title to pick and
' clear a panel, pre-fills it from the vehicle's AutoFileVeh row and the grid's first row, then
' switches to Add mode. frmReady is False while controls are being filled and True once they are
' set.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills the panel for one table from the grid's current row. db must be exactly "fuel",
    ''' "trip", "service", "service_rem" or "memo"; any other value reads nothing and changes no
    ''' control. db is only compared, never reassigned. Errors go to ShowError and leave the panel
    ''' partly filled.
    ''' </summary>
    Public Sub ShowFields(ByRef db As String)

        Dim rs As OleDbDataReader
        Try
            Dim recordKey As String

            ' frmReady stays False while the fields are filled. Finally sets it back to True and
            ' closes the reader on every exit, including after an error.
            frmReady = False

            If db = "fuel" Then

                ' Rows.Count > 1 means the grid holds at least one data row below row 0. The first
                ' data row's column 1 is kept in last_odometer for code outside this method; with
                ' no data rows the old value stays.
                If gridViewer.Rows.Count > 1 Then
                    last_odometer = gridViewer(1, 1)
                End If



                ' Each table keeps its key in a different grid column: 8 for fuel, 6 for trip, 5
                ' for service, 3 for reminders and 2 (the title) for memos.
                recordKey = gridViewer(gridViewer.RowSel, 8)
                ' Single quotes in the key are doubled so a key holding an apostrophe stays inside
                ' the SQL string literal. The same doubling is used in every query in this file.
                cmd.CommandText = "SELECT * FROM AutoFileFuel WHERE [Key]='" & Replace(recordKey, "'", "''") & "'"
                rs = cmd.ExecuteReader()

                ' When no row matches, every control keeps what it showed before, and only the
                ' reader is closed.
                If rs.HasRows Then
                    rs.Read()
                    ' Numeric columns go straight into Text properties, so they pass through
                    ' Visual Basic's implicit number-to-string conversion.
                    Me.txtFuelIDNum.Text = rs.GetInt32(0)
                    Me.txtFuelSTATUS.Text = rs.GetInt16(1)
                    Me.txtFuelKey.Text = rs.GetString(2)
                    ' The panel's vehicle combo copies the main vehicle combo's index. It is not
                    ' read from the record, so the grid must already be showing the selected
                    ' vehicle's records.
                    Me.cboFuelVeh.SelectedIndex = cboVehicles.SelectedIndex
                    Me.txtFuelFillup.Text = rs(6)
                    Me.txtFuelCost.Text = rs(8)
                    Me.txtFuelCostQty.Text = rs(9)
                    Me.txtFuelComp.Text = rs.GetString(10)
                    ' CheckState.Checked is 1, so the fill-up value decides the box: "1" gives 1 *
                    ' 1 = Checked, and "0" gives 0 = Unchecked.
                    Me.chkFillup.CheckState = System.Windows.Forms.CheckState.Checked * Val(Me.txtFuelFillup.Text)
                    Dim dt As String = rs.GetString(3)
                    ' Dates are stored as eight-digit yyyyMMdd text. Characters 0-3 give the year,
                    ' 4-5 the month and 6-7 the day. An empty string falls back to the current
                    ' date and time.
                    If dt = "" Then
                        Me.dtFuelDate.Value = Now
                    Else
                        Me.dtFuelDate.Value = New DateTime(CInt(dt.Substring(0, 4)), CInt(dt.Substring(4, 2)), CInt(dt.Substring(6, 2)))
                    End If

                    Me.cboFuelGrade.Text = rs.GetString(11)
                    Me.cboFuelVendor.Text = rs.GetString(12)
                    Me.cboFuelPmtType.Text = rs.GetString(13)
                    Me.cboFuelCategory.Text = rs.GetString(14)
                    Me.cboFuelFor.Text = rs.GetString(15)
                    Me.txtFuelNotes.Text = rs.GetString(16)
                    ' Distances are multiplied by m2km only when the display unit is "km";
                    ' otherwise the stored number is shown as is. The odometer is padded to six
                    ' whole digits, and the trip is shown with one decimal.
                    If units_distance = "km" Then
                        Me.txtFuelOdo.Text = Format(CDbl(rs(4)) * m2km, "000000")
                        Me.txtFuelTrip.Text = Format(CDbl(rs(5)) * m2km, "0.0")
                    Else
                        Me.txtFuelOdo.Text = Format(CDbl(rs(4)), "000000")
                        Me.txtFuelTrip.Text = Format(CDbl(rs(5)), "0.0")
                    End If
                    ' Captured after formatting, so it matches the text the user sees and not the
                    ' raw stored number.
                    origFuelOdo = Me.txtFuelOdo.Text
                    ' Quantity uses usg2ukg for "UK gal" (three decimals) and usg2l for "Liters"
                    ' (two decimals). Any other unit shows the stored value with three decimals.
                    If units_volume = "UK gal" Then
                        Me.txtFuelQty.Text = Format(CDbl(rs(7)) * usg2ukg, "0.000")
                    ElseIf units_volume = "Liters" Then
                        Me.txtFuelQty.Text = Format(CDbl(rs(7)) * usg2l, "0.00")
                    Else
                        Me.txtFuelQty.Text = Format(CDbl(rs(7)), "0.000")
                    End If
                    lblFuelOdoUnits.Text = units_distance
                    lblFuelQtyUnits.Text = units_volume
                    lblFuelTripUnits.Text = units_distance
                    lblFuelEconUnits.Text = units_economy
                    ' Must run after the quantity and trip boxes are filled, because it reads
                    ' their converted text. So economy is computed in display units, and the
                    ' values are already rounded by Format.
                    Me.txtFuelEcon.Text = calc_econ(CDbl(txtFuelQty.Text), CDbl(txtFuelTrip.Text))
                End If
                rs.Close()

            ElseIf db = "trip" Then

                recordKey = gridViewer(gridViewer.RowSel, 6)
                cmd.CommandText = "SELECT * FROM AutoFileTrip WHERE [Key]='" & Replace(recordKey, "'", "''") & "'"
                rs = cmd.ExecuteReader()

                If rs.HasRows Then
                    rs.Read()
                    Me.txtTripIDNum.Text = rs.GetInt32(0)
                    Me.txtTripStatus.Text = rs.GetInt16(1)
                    Me.txtTripKey.Text = rs.GetString(2)
                    Me.cboTripVeh.SelectedIndex = cboVehicles.SelectedIndex
                    Dim dt As String = rs.GetString(3)
                    If dt = "" Then
                        Me.dtTripStartDate.Value = Now
                    Else
                        Me.dtTripStartDate.Value = New DateTime(CInt(dt.Substring(0, 4)), CInt(dt.Substring(4, 2)), CInt(dt.Substring(6, 2)))
                    End If
                    ' Times are "HH:mm" text. Characters 0-1 are the hours and 3-4 the minutes, so
                    ' "07:45" becomes 7 and 45. Both "00:00" and "" mean midnight.
                    If rs.GetString(4) = "00:00" Or rs.GetString(4) = "" Then
                        ' The date part is a fixed constant; only the hours and minutes of this
                        ' picker carry the record's value.
                        Me.dtTripStartTime.Value = New DateTime(2009, 1, 1, 0, 0, 0)
                    Else
                        Me.dtTripStartTime.Value = New DateTime(2009, 1, 1, CInt(rs.GetString(4).Substring(0, 2)), CInt(rs.GetString(4).Substring(3, 2)), 0)
                    End If

                    ' The end date, time and duration are shown too, so a save writes them back unchanged.
                    dt = rs.GetString(5)
                    ' An empty end date or end time leaves the picker at whatever it held before,
                    ' unlike the start fields, which fall back to a default.
                    If dt <> "" Then Me.dtTripEndDate.Value = New DateTime(CInt(dt.Substring(0, 4)), CInt(dt.Substring(4, 2)), CInt(dt.Substring(6, 2)))
                    If rs.GetString(6) <> "" Then Me.dtTripEndTime.Value = New DateTime(2009, 1, 1, CInt(rs.GetString(6).Substring(0, 2)), CInt(rs.GetString(6).Substring(3, 2)), 0)
                    ' Duration is copied as stored text with no unit conversion.
                    Me.txtTripDuration.Text = rs.GetString(7)
                    Me.cboTripDest.Text = rs.GetString(11)
                    Me.cboTripCat.Text = rs.GetString(12)
                    Me.cboTripFor.Text = rs.GetString(13)
                    Me.cboTripWhy.Text = rs.GetString(14)
                    Me.txtTripNotes.Text = rs.GetString(15)

                    ' Trip odometers keep one decimal ("000000.0"), while fuel and service
                    ' odometers are shown as whole numbers.
                    If units_distance = "km" Then
                        Me.txtTripStartOdo.Text = Format(CDbl(rs.GetValue(8)) * m2km, "000000.0")
                        Me.txtTripEndOdo.Text = Format(CDbl(rs.GetValue(9)) * m2km, "000000.0")
                        Me.txtTripDist.Text = Format(CDbl(rs.GetValue(10)) * m2km, "0.0")
                    Else
                        Me.txtTripStartOdo.Text = Format(CDbl(rs.GetValue(8)), "000000.0")
                        Me.txtTripEndOdo.Text = Format(CDbl(rs.GetValue(9)), "000000.0")
                        Me.txtTripDist.Text = Format(CDbl(rs.GetValue(10)), "0.0")
                    End If
                    ' oldKeyPart takes the formatted start odometer here, and the formatted
                    ' service odometer in the service branch.
                    oldKeyPart = Me.txtTripStartOdo.Text
                    ' lastTripCalc is cleared whenever a trip record is loaded.
                    lastTripCalc = ""
                    Me.lblTripDistUnits.Text = units_distance
                    Me.lblTripEndOdoUnits.Text = units_distance
                    Me.lblTripStartOdoUnits.Text = units_distance
                End If
                rs.Close()

            ElseIf db = "service" Then

                recordKey = gridViewer(gridViewer.RowSel, 5)
                cmd.CommandText = "SELECT * FROM AutoFileSDat WHERE [Key]='" & Replace(recordKey, "'", "''") & "'"
                rs = cmd.ExecuteReader()

                If rs.HasRows Then
                    rs.Read()
                    Me.txtServiceIDNum.Text = rs.GetInt32(0)
                    Me.txtServiceStatus.Text = rs.GetInt16(1)
                    Me.txtServiceKey.Text = rs.GetString(2)
                    Me.cboServiceVeh.SelectedIndex = cboVehicles.SelectedIndex
                    Me.cboService.Text = rs.GetString(3)
                    Dim dt As String = rs.GetString(4)
                    If dt = "" Then
                        Me.dtServiceDate.Value = Now
                    Else
                        Me.dtServiceDate.Value = New DateTime(CInt(dt.Substring(0, 4)), CInt(dt.Substring(4, 2)), CInt(dt.Substring(6, 2)))
                    End If
                    ' Same km conversion as the fuel odometer, padded to six whole digits.
                    If units_distance = "km" Then
                        Me.txtServOdo.Text = Format(CDbl(rs(5)) * m2km, "000000")
                    Else
                        Me.txtServOdo.Text = Format(CDbl(rs(5)), "000000")
                    End If
                    ' oldKeyPart is overwritten by each load, so it reflects only the most
                    ' recently shown trip or service record.
                    oldKeyPart = Me.txtServOdo.Text
                    Me.txtServWarranty.Text = rs(6)
                    ' The four amount boxes are cleared first because each is filled only when its
                    ' stored value is above zero. A zero or negative amount therefore shows as an
                    ' empty box, not "0.00".
                    Me.txtServTotal.Text = ""
                    Me.txtServParts.Text = ""
                    Me.txtServLabor.Text = ""
                    Me.txtServTax.Text = ""
                    If CDbl(rs(7)) > 0 Then Me.txtServTotal.Text = Format(CDbl(rs(7)), "0.00")
                    If CDbl(rs(8)) > 0 Then Me.txtServParts.Text = Format(CDbl(rs(8)), "0.00")
                    If CDbl(rs(9)) > 0 Then Me.txtServLabor.Text = Format(CDbl(rs(9)), "0.00")
                    If CDbl(rs(10)) > 0 Then Me.txtServTax.Text = Format(CDbl(rs(10)), "0.00")
                    Me.cboServiceCat.Text = rs.GetString(11)
                    Me.cboServiceVend.Text = rs.GetString(12)
                    Me.cboServicePmt.Text = rs.GetString(13)
                    Me.txtServDesc.Text = rs.GetString(14)
                    Me.txtServNotes.Text = rs.GetString(15)
                    Me.lblServOdoUnits.Text = units_distance
                End If
                rs.Close()

            ElseIf db = "service_rem" Then

                recordKey = gridViewer(gridViewer.RowSel, 3)
                cmd.CommandText = "SELECT * FROM AutoFileSRem WHERE [Key]='" & Replace(recordKey, "'", "''") & "'"
                rs = cmd.ExecuteReader()

                If rs.HasRows Then
                    rs.Read()
                    Me.txtServiceRemIDNum.Text = rs.GetInt32(0)
                    Me.txtServiceRemStatus.Text = rs.GetInt16(1)
                    Me.txtServiceRemKey.Text = rs.GetString(2)
                    Me.cboServiceRemVeh.SelectedIndex = cboVehicles.SelectedIndex
                    ' Column 4 holds the reminder date; an empty date unchecks the date box and
                    ' shows the current date in the picker.
                    Dim dt As String = rs.GetString(4)
                    If dt = "" Then
                        Me.dtServiceRemDate.Value = Now
                        Me.chkServiceRemDate.CheckState = System.Windows.Forms.CheckState.Unchecked
                    Else
                        Me.dtServiceRemDate.Value = New DateTime(CInt(dt.Substring(0, 4)), CInt(dt.Substring(4, 2)), CInt(dt.Substring(6, 2)))
                        Me.chkServiceRemDate.CheckState = System.Windows.Forms.CheckState.Checked
                    End If
                    ' The reminder name comes from column 3, between the key and the date.
                    Me.cboServiceRem.Text = rs.GetString(3)
                    If units_distance = "km" Then
                        ' Uses VB6.Format from the Compatibility namespace, unlike the plain
                        ' Format calls elsewhere in this method.
                        Me.txtRemDist.Text = VB6.Format(CDbl(rs(5)) * m2km, "000000")
                    Else
                        Me.txtRemDist.Text = VB6.Format(CDbl(rs(5)), "000000")
                    End If
                    ' A stored distance of 0 formats as "000000", whose Val is 0. So the box is
                    ' cleared and the distance check is turned off; any non-zero distance turns it
                    ' on.
                    If txtRemDist.Text <> "" And Val(txtRemDist.Text) <> 0 Then
                        Me.chkServiceRemDist.CheckState = System.Windows.Forms.CheckState.Checked
                    Else
                        Me.txtRemDist.Text = ""
                        Me.chkServiceRemDist.CheckState = System.Windows.Forms.CheckState.Unchecked
                    End If
                    Me.lblRemDistUnits.Text = units_distance
                End If
                rs.Close()
                ' These originals are captured even when no row matched, and then they reflect
                ' whatever the controls already held. An empty distance is stored as "0" so it
                ' always holds a number string.
                ' An unchecked date is saved as "", so it is kept as "" here.
                origRemDate = IIf(chkServiceRemDate.Checked, Format(Me.dtServiceRemDate.Value, "yyyyMMdd"), "")
                origRemDist = Me.txtRemDist.Text
                If origRemDist = "" Then
                    origRemDist = "0"
                End If

            ElseIf db = "memo" Then

                ' Memos are looked up by their [Title] column, using the title shown in grid
                ' column 2.
                recordKey = gridViewer(gridViewer.RowSel, 2)
                cmd.CommandText = "SELECT * FROM AutoFileMemo WHERE [Title]='" & Replace(recordKey, "'", "''") & "'"
                rs = cmd.ExecuteReader()

                If rs.HasRows Then
                    rs.Read()
                    Me.txtMemoIDNum.Text = rs.GetInt32(0)
                    Me.txtMemoStatus.Text = rs.GetInt16(1)
                    ' Column 2 fills both the key box and the title box, so the title also serves
                    ' as the memo's key.
                    Me.txtMemoKey.Text = rs.GetString(2)
                    Me.txtMemoTitle.Text = rs(2).ToString
                    Me.txtMemoNotes.Text = rs(3).ToString
                End If
                rs.Close()
                ' Like the reminder originals, these are taken even when no row matched. In that
                ' case they hold the boxes' earlier contents.
                origMemoTitle = txtMemoTitle.Text
                origMemoNotes = txtMemoNotes.Text
            End If

            Exit Sub

        Catch ex As Exception
            ' The error is reported, and Finally still resets frmReady and closes any open reader.
            ShowError(ex, "ShowFields")
        Finally
            frmReady = True
            If rs IsNot Nothing Then rs.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the grid for the new vehicle by calling the click handler of the list named in
    ''' lblGridTitle. The titles are compared as exact literals. A memo list title matches no
    ''' branch, so memos are not reloaded.
    ''' </summary>
    Private Sub cboVeh_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboVehicles.TextChanged
        Try

            ' With no vehicles in the combo, nothing is reloaded.
            If cboVehicles.Items.Count > 0 Then

                If lblGridTitle.Text = "Fuel Records:" Then
                    cmdFuel_Click(cmdFuel, New System.EventArgs())
                ElseIf lblGridTitle.Text = "Trip Records:" Then
                    cmdTrip_Click(cmdTrip, New System.EventArgs())
                ElseIf lblGridTitle.Text = "Service / Expense Records:" Then
                    cmdService_Click(cmdService, New System.EventArgs())
                ElseIf lblGridTitle.Text = "Service Reminders:" Then
                    ' cmdServiceList's caption is reset to "Service Reminders..." before its click
                    ' handler runs.
                    cmdServiceList.Text = "Service Reminders..."
                    cmdServiceList_Click(cmdServiceList, New System.EventArgs())
                End If

            End If

            Exit Sub


        Catch ex As Exception
            ShowError(ex, "cboVeh_TextChanged")
        End Try

    End Sub

    ''' <summary>
    ''' Selecting another vehicle goes through the same reload as a text change.
    ''' </summary>
    Private Sub cboVehicles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboVehicles.SelectedIndexChanged
        cboVeh_TextChanged(cboVehicles, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Before the panel opens, it checks that at least one vehicle exists. The branch is picked by
    ''' the grid title, just as in cboVeh_TextChanged.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click

        ' ----------------------------------------------------------------------------------------------------------------------
        'Purpose: ADDs a record as selected by user manipulation.
        ' ----------------------------------------------------------------------------------------------------------------------

        Dim rs As OleDbDataReader
        ' A separate command object is used, so the shared cmd's CommandText is left untouched.
        Dim cmd2 As New OleDbCommand
        cmd2.Connection = con
        Dim odometer As Single

        ' With no vehicles, the master lists open instead and no panel is prepared.
        If count_records("AutoFileVeh") < 1 Then
            result = MsgBox("No vehicles exist. Please create at least one vehicle." & CR & CR & "No Vehicles")
            cmdMasterLists_Click(cmdMasterLists, New System.EventArgs())
            Exit Sub
        End If


        If lblGridTitle.Text = "Fuel Records:" Then
            frmReady = False
            clearFields("fuel")
            frmFuel.BringToFront()
            cmd2.Connection = con
            ' Reads the selected vehicle's row, skipping rows whose REC_STATUS is 2. Column 7
            ' holds the vehicle's odometer, and column 3 goes into the panel combo's Tag.
            cmd2.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" + Replace(Me.cboVehicles.Text, "'", "''") + "'"
            rs = cmd2.ExecuteReader()
            If rs.HasRows Then
                rs.Read()
                ' A non-null column 10 pre-fills the fuel grade; a null leaves the grade that
                ' clearFields set.
                If (rs(10) IsNot DBNull.Value) Then
                    Me.cboFuelGrade.Text = rs(10).ToString
                End If
                Me.cboFuelVeh.Tag = rs(3).ToString
                Me.txtFuelOdo.Text = ""
                ' odometer stays 0 when no vehicle row matches or column 7 is not above zero. Only
                ' the first three digits are pre-filled: 45678 formats as "045678" and yields
                ' "045", so the user types the last three.
                If CSng(rs(7)) > 0 Then
                    odometer = rs(7)
                    If units_distance = "km" Then
                        odometer = odometer * m2km
                    End If
                    Me.txtFuelOdo.Text = Format(odometer, "000000").Substring(0, 3)
                End If
            End If
            rs.Close()

            ' When the grid has records, the first data row's column 1 replaces the vehicle's
            ' odometer as the source of the prefix. That grid value is used without km conversion.
            If gridViewer.Rows.Count > 1 Then
                last_odometer = gridViewer(1, 1)
            Else
                last_odometer = odometer
            End If
            ' A zero last_odometer leaves the box as set above, either empty or holding the
            ' vehicle prefix.
            If last_odometer > 0 Then
                Me.txtFuelOdo.Text = Format(last_odometer, "000000").Substring(0, 3)
            End If


            cboFuelVeh.Enabled = True
            cboFuelVeh.SelectedIndex = cboVehicles.SelectedIndex

        ElseIf lblGridTitle.Text = "Trip Records:" Then
            frmReady = False
            clearFields("trip")
            frmTrip.BringToFront()
            cmd2.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" + Replace(Me.cboVehicles.Text, "'", "''") + "'"
            rs = cmd2.ExecuteReader()
            If rs.HasRows Then
                rs.Read()
                Me.cboTripVeh.Tag = rs(3).ToString
                If CSng(rs(7)) > 0 Then
                    odometer = rs(7)
                End If
            End If
            rs.Close()

            If gridViewer.Rows.Count > 1 Then
                ' The trip start is the first grid row's column 1 plus column 2. For example,
                ' 12000 + 35 gives a start odometer of "012035" and an end prefix of "012". The
                ' vehicle's odometer here is not converted to km.
                last_odometer = CSng(gridViewer(1, 1)) + CSng(gridViewer(1, 2))
            Else
                last_odometer = odometer
            End If

            If last_odometer > 0 Then
                Me.txtTripStartOdo.Text = Format(last_odometer, "000000")
            End If

            ' Only a value above 999 pre-fills the end prefix; smaller values would give a prefix
            ' of all zeros.
            If last_odometer > 999 Then
                Me.txtTripEndOdo.Text = Format(last_odometer, "000000").Substring(0, 3)
            End If

            cboTripVeh.Enabled = True
            Me.cboTripVeh.SelectedIndex = cboVehicles.SelectedIndex

        ElseIf lblGridTitle.Text = "Service / Expense Records:" Then
            frmReady = False
            clearFields("sdat")
            frmService.BringToFront()
            cmd2.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" + Replace(Me.cboVehicles.Text, "'", "''") + "'"
            rs = cmd2.ExecuteReader()
            If rs.HasRows Then
                rs.Read()
                Me.cboServiceVeh.Tag = rs(3).ToString
                ' Unlike the fuel panel, the service panel gets the full six-digit converted
                ' odometer, not just a prefix.
                If CSng(rs(7)) > 0 Then
                    odometer = rs(7)
                    If units_distance = "km" Then
                        odometer = odometer * m2km
                    End If
                    Me.txtServOdo.Text = Format(odometer, "000000")
                End If
            End If
            rs.Close()
            Me.cboServiceVeh.Enabled = True
            Me.cboServiceVeh.SelectedIndex = cboVehicles.SelectedIndex

        ElseIf lblGridTitle.Text = "Service Reminders:" Then
            frmReady = False
            ' clearFields takes "sdat" and "srem" here, not the "service" and "service_rem" names
            ' that ShowFields uses.
            clearFields("srem")
            frmServiceRem.BringToFront()
            cmd2.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" + Replace(Me.cboVehicles.Text, "'", "''") + "'"
            rs = cmd2.ExecuteReader()
            If rs.HasRows Then
                rs.Read()
                Me.cboServiceRemVeh.Tag = rs(3).ToString
                If CSng(rs(7)) > 0 Then
                    odometer = rs(7)
                    If units_distance = "km" Then
                        odometer = odometer * m2km
                    End If
                    ' The reminder distance box starts at the vehicle's current converted
                    ' odometer.
                    Me.txtRemDist.Text = Format(odometer, "000000")
                End If
            End If
            rs.Close()
            Me.cboServiceRemVeh.Enabled = True
            Me.cboServiceRemVeh.SelectedIndex = cboVehicles.SelectedIndex

        ElseIf lblGridTitle.Text = "Memo Records:" Then
            ' The memo branch does not read the vehicle table and does not set frmReady to False
            ' first.
            clearFields("memo")
            frmMemo.BringToFront()
        End If

        ' The grid viewer is hidden, and frmReady is set True before ChangeMode("Add"), so that
        ' call runs with the panel already filled.
        Me.frmViewer.Visible = False
        frmReady = True
        ChangeMode("Add")

        If lblGridTitle.Text = "Fuel Records:" Then
            Me.txtFuelOdo.Focus()
            ' Puts the caret after the three pre-filled odometer digits so typing continues from
            ' there. The trip branch does the same on the end odometer.
            Me.txtFuelOdo.SelectionStart = 3
        ElseIf lblGridTitle.Text = "Trip Records:" Then
            Me.txtTripEndOdo.Focus()
            Me.txtTripEndOdo.SelectionStart = 3
        ElseIf lblGridTitle.Text = "Service / Expense Records:" Then
            Me.cboService.Focus()
        ElseIf lblGridTitle.Text = "Service Reminders:" Then
            Me.cboServiceRem.Focus()
        ElseIf lblGridTitle.Text = "Memo Records:" Then
            Me.txtMemoTitle.Focus()
        End If

    End Sub

End Class
