' Saves whichever record the form is editing when the save button is clicked, choosing the fuel,
' trip, service/expense, service reminder or memo path from the grid title caption. Each path
' checks its required inputs, copies control values into a string array and divides km and volume
' entries by conversion values before storage. Except for memos, which are keyed by title, each
' path builds its key from the vehicle row's fourth column plus invOdo's odometer text and date
' parts. When a key part changes during an edit, the old row is deleted and the record is re-added
' with status 8, and a service save also rebuilds that service's next reminder from
' vehicle-specific or default intervals. frmReady is False while the save runs and is set True on
' every exit, while saveMode is cleared only after a completed save.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Of the shared locals, keyfield and newstatus are used by every branch, while vehID and the
    ''' repeat, reminder and next-due variables are used only by the service branch.
    ''' </summary>
    Private Sub cmdNewSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewSave.Click
        Try
            ' frmReady stays False until one of the exits below sets it back; every Exit Sub path
            ' and the Catch block reset it.
            frmReady = False
            Dim keyfield As String

            Dim keynum As Integer

            Dim newstatus As Short

            Dim repeatDistOn As String
            Dim repeatDist As String
            Dim repeatTimeOn As String
            Dim repeatTime As String
            Dim repeatUnits As String
            Dim fromLast As String
            Dim reminder_key As String
            Dim nextDate As String
            Dim nextMiles As Single
            Dim vehID As String

            ' One command object on the shared connection con is reused for every query in the
            ' chosen branch, and its CommandText is replaced before each ExecuteReader.
            Dim rs As New OleDbCommand
            rs.Connection = con
            ' The branch is chosen by exact match on the grid title caption; a caption matching
            ' none of the five strings saves nothing but still reaches ChangeMode("Clear") and
            ' clears saveMode.
            If lblGridTitle.Text = "Fuel Records:" Then
                '------------------------------------------------------------------------
                ' Check vehicle name
                '-------------------------------------------------------------------------
                rs.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & Replace(cboFuelVeh.Text, "'", "''") & "'"
                ' The vehicle must match a Name whose REC_STATUS is not 2; single quotes in the
                ' combo text are doubled so the name stays inside the SQL string literal.
                Dim rc As OleDbDataReader = rs.ExecuteReader
                If Not rc.HasRows Then  ' Blank vehicle name passed from form
                    result = MsgBox("A valid vehicle was not selected." & CR & CR & "Please select a vehicle.")
                    cboFuelVeh.Focus()
                    frmReady = True
                    rc.Close()
                    Exit Sub
                End If
                ' The reader is closed before the command runs again, because ADO.NET refuses a
                ' new ExecuteReader on the connection while a reader is still open.
                rc.Close()
                ' Only the odometer and quantity are required here; every other fuel field may be
                ' blank.
                If txtFuelOdo.Text = "" Or txtFuelQty.Text = "" Then
                    result = MsgBox("The odometer and fuel quantity fields cannot be blank." & CR & CR & "Please enter an odometer reading and a fuel quantity.")
                    frmReady = True
                    txtFuelOdo.Focus()
                    Exit Sub
                End If
                '------------------------------------------------------------------------
                ' Redefine all variables post-edit
                '-------------------------------------------------------------------------
                keynum = CInt(txtFuelIDNum.Text)
                ' With Option Strict Off the status text converts implicitly to Short; text that
                ' is not a number throws, and the Catch block reports it.
                newstatus = txtFuelSTATUS.Text
                keyfield = txtFuelKey.Text
                ' Slots 1 to 15 hold the record in save_fuel's order: 1 key, 2 date as yyyyMMdd, 3
                ' odometer, 4 trip, 5 to 9 the fill-up, quantity, cost and comp text fields, 10 to
                ' 14 the combo texts and 15 the notes.
                Dim fu_DATx(21) As String
                If IsDBNull(dtFuelDate.Value) Then
                    fu_DATx(2) = ""
                Else
                    fu_DATx(2) = Format(dtFuelDate.Value, "yyyyMMdd")
                End If
                fu_DATx(3) = Me.txtFuelOdo.Text
                ' A blank trip field is written back to the control as 0, so the km conversion and
                ' the stored value both get a number.
                If txtFuelTrip.Text = "" Then txtFuelTrip.Text = "0"
                fu_DATx(4) = Me.txtFuelTrip.Text
                fu_DATx(5) = Me.txtFuelFillup.Text
                fu_DATx(6) = Me.txtFuelQty.Text
                fu_DATx(7) = Me.txtFuelCost.Text
                fu_DATx(8) = Me.txtFuelCostQty.Text
                fu_DATx(9) = Me.txtFuelComp.Text
                fu_DATx(10) = Me.cboFuelGrade.Text
                fu_DATx(11) = Me.cboFuelVendor.Text
                fu_DATx(12) = Me.cboFuelPmtType.Text
                fu_DATx(13) = Me.cboFuelCategory.Text
                fu_DATx(14) = Me.cboFuelFor.Text
                fu_DATx(15) = Me.txtFuelNotes.Text

                '------------------------------------------------------------------------
                ' Conversion on variables from 'edit status' to database storage settings
                '-------------------------------------------------------------------------
                If units_distance = "km" Then
                    ' Distances typed in km are divided by m2km before storage; non-numeric
                    ' odometer text makes CDbl throw, which ends the save through the Catch block.
                    fu_DATx(3) = CStr(CDbl(fu_DATx(3)) / m2km)
                    If fu_DATx(4) <> "" Then fu_DATx(4) = CStr(CDbl(fu_DATx(4)) / m2km)
                End If
                ' Quantities entered in UK gal or Liters are divided by usg2ukg or usg2l; any
                ' other volume setting is stored as typed.
                If units_volume = "UK gal" Then
                    fu_DATx(6) = CStr(CDbl(fu_DATx(6)) / usg2ukg)
                ElseIf units_volume = "Liters" Then
                    fu_DATx(6) = CStr(CDbl(fu_DATx(6)) / usg2l)
                End If
                '----------------------------------------------------------
                'check to see if odometer changed
                '------------------------------------------------------------
                If fu_DATx(3) <> origFuelOdo And saveMode <> "Add" Then
                    delete_record(txtFuelKey.Text, "AutoFileFuel")
                    saveMode = "Add"
                    newstatus = 8
                End If
                ' An edit keeps a loaded status of 8 or 2 and otherwise marks the row with status
                ' 4; an add keeps the status read from the form or the 8 set above.
                If saveMode <> "Add" And newstatus <> 8 And newstatus <> 2 Then newstatus = 4
                '----------------------------------------------------------------
                ' New record. Create keyfield
                '----------------------------------------------------------------
                If saveMode = "Add" Then
                    ' The vehicle row is read again for its fourth column, which starts the key;
                    ' if no row is found, keyfield keeps the text from txtFuelKey.
                    rs.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & Replace(cboFuelVeh.Text, "'", "''") & "'"
                    rc = rs.ExecuteReader
                    If rc.HasRows Then
                        rc.Read()
                        ' Key layout: vehicle column value, a hyphen, invOdo of the stored
                        ' odometer, then the yyyyMMdd date.
                        keyfield = rc(3).ToString & "-" & invOdo(CSng(fu_DATx(3))) & fu_DATx(2)
                    End If
                    rc.Close()
                End If
                fu_DATx(1) = keyfield
                ' The mode string is the only argument that differs between the add and update
                ' calls to save_fuel.
                If saveMode = "Add" Then
                    save_fuel("add", 0, newstatus, fu_DATx(1), fu_DATx(2), fu_DATx(3), fu_DATx(4), fu_DATx(5), fu_DATx(6), fu_DATx(7), fu_DATx(8), fu_DATx(9), fu_DATx(10), fu_DATx(11), fu_DATx(12), fu_DATx(13), fu_DATx(14), fu_DATx(15))
                Else
                    save_fuel("update", 0, newstatus, fu_DATx(1), fu_DATx(2), fu_DATx(3), fu_DATx(4), fu_DATx(5), fu_DATx(6), fu_DATx(7), fu_DATx(8), fu_DATx(9), fu_DATx(10), fu_DATx(11), fu_DATx(12), fu_DATx(13), fu_DATx(14), fu_DATx(15))
                End If
                ' Each combo text is also passed as an add with status 8 to its lookup table,
                ' keyed by CreateKey of that text; what happens to an existing entry is decided
                ' inside save_master_short and save_master_long.
                save_master_short("AutoFileFTyp", "add", 0, 8, CreateKey(cboFuelGrade.Text), cboFuelGrade.Text)
                save_master_short("AutoFilePmt", "add", 0, 8, CreateKey(cboFuelPmtType.Text), cboFuelPmtType.Text)
                save_master_short("AutoFileCat", "add", 0, 8, CreateKey(cboFuelCategory.Text), cboFuelCategory.Text)
                save_master_long("AutoFileVend", "add", 0, 8, CreateKey(cboFuelVendor.Text), cboFuelVendor.Text, "", "", "")
                save_master_long("AutoFileFor", "add", 0, 8, CreateKey(cboFuelFor.Text), cboFuelFor.Text, "", "", "")
                ' The vehicle's odometer is updated with the converted fuel odometer, not the
                ' typed km value.
                update_veh_odo(cboFuelVeh.Text, fu_DATx(3))
                ' The fuel button's click handler is called directly, following the same path as a
                ' user click on that button.
                cmdFuel_Click(cmdFuel, New System.EventArgs())
            ElseIf lblGridTitle.Text = "Trip Records:" Then
                '------------------------------------------------------------------------
                ' Check vehicle name
                '-------------------------------------------------------------------------
                rs.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & Replace(cboTripVeh.Text, "'", "''") & "'"
                ' This is the same vehicle check as in the fuel path, made against cboTripVeh.
                Dim rc As OleDbDataReader = rs.ExecuteReader
                If Not rc.HasRows Then  ' Blank vehicle name passed from form
                    result = MsgBox("A valid vehicle was not selected." & CR & CR & "Please select a vehicle.")
                    cboTripVeh.Focus()
                    frmReady = True
                    rc.Close()
                    Exit Sub
                End If
                rc.Close()
                ' Only the start odometer is required; the end odometer and distance get defaults
                ' below.
                If txtTripStartOdo.Text = "" Then
                    result = MsgBox("The odometer field cannot be blank." & CR & CR & "Please enter an odometer reading.")
                    frmReady = True
                    txtTripStartOdo.Focus()
                    Exit Sub
                End If
                '------------------------------------------------------------------------
                ' Redefine all variables post-edit
                '-------------------------------------------------------------------------
                keyfield = txtTripKey.Text
                keynum = CInt(txtTripIDNum.Text)
                newstatus = txtTripStatus.Text
                ' Slots: 1 key, 2 start date, 3 start time as HH:mm, 4 start odometer, 5 end
                ' odometer, 6 distance, 7 to 10 combo texts, 11 notes, 12 end date, 13 end time,
                ' 14 duration.
                Dim TR_DATx(17) As String
                If IsDBNull(dtTripStartDate.Value) Then
                    TR_DATx(2) = ""
                Else
                    TR_DATx(2) = Format(dtTripStartDate.Value, "yyyyMMdd")
                End If

                If IsDBNull(dtTripStartTime.Value) Then
                    TR_DATx(3) = ""
                Else
                    TR_DATx(3) = Format(dtTripStartTime.Value, "HH:mm")
                End If
                TR_DATx(4) = Me.txtTripStartOdo.Text
                TR_DATx(5) = Me.txtTripEndOdo.Text
                TR_DATx(6) = Me.txtTripDist.Text
                TR_DATx(7) = Me.cboTripDest.Text
                TR_DATx(8) = Me.cboTripCat.Text
                TR_DATx(9) = Me.cboTripFor.Text
                TR_DATx(10) = Me.cboTripWhy.Text
                TR_DATx(11) = Me.txtTripNotes.Text
                ' Val gives 0 for blank or non-numeric text, so any end odometer below 1 is
                ' replaced by the start reading; example: start 52000 with a blank end stores an
                ' end of 52000.
                If Val(TR_DATx(5)) < 1 Then TR_DATx(5) = TR_DATx(4)
                If TR_DATx(6) = "" Then TR_DATx(6) = "0"
                If IsDBNull(dtTripEndDate.Value) Then
                    TR_DATx(12) = ""
                Else
                    TR_DATx(12) = Format(dtTripEndDate.Value, "yyyyMMdd")
                End If
                If IsDBNull(dtTripEndTime.Value) Then
                    TR_DATx(13) = ""
                Else
                    TR_DATx(13) = Format(dtTripEndTime.Value, "HH:mm")
                End If
                TR_DATx(14) = txtTripDuration.Text
                '------------------------------------------------------------------------
                ' Conversion on variables from 'edit status' to database storage settings
                '-------------------------------------------------------------------------
                If units_distance = "km" Then
                    ' Start, end and distance are each divided by m2km, and given the check and
                    ' defaults above none of them is blank at this point.
                    If TR_DATx(4) <> "" Then TR_DATx(4) = CStr(CDbl(TR_DATx(4)) / m2km)
                    If TR_DATx(5) <> "" Then TR_DATx(5) = CStr(CDbl(TR_DATx(5)) / m2km)
                    If TR_DATx(6) <> "" Then TR_DATx(6) = CStr(CDbl(TR_DATx(6)) / m2km)
                End If

                '----------------------------------------------------------
                'check to see if start odometer changed
                '------------------------------------------------------------
                If TR_DATx(4) <> oldKeyPart And saveMode <> "Add" Then
                    ' The converted start odometer is compared with oldKeyPart, and any difference
                    ' turns the edit into delete-then-add because that reading is part of the trip
                    ' key.
                    delete_record(txtTripKey.Text, "AutoFileTrip")
                    saveMode = "Add"
                    newstatus = 8
                End If
                If saveMode <> "Add" And newstatus <> 8 And newstatus <> 2 Then newstatus = 4
                '----------------------------------------------------------------
                ' New record. Create keyfield 
                '----------------------------------------------------------------
                If saveMode = "Add" Then
                    rs.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & Replace(cboTripVeh.Text, "'", "''") & "'"
                    rc = rs.ExecuteReader
                    If rc.HasRows Then
                        rc.Read()
                        ' Trip key: vehicle column value, hyphen, invOdo of the start odometer,
                        ' start date and start time, so two trips with the same reading, date and
                        ' time produce the same key.
                        keyfield = rc(3).ToString & "-" & invOdo(CSng(TR_DATx(4))) & TR_DATx(2) & TR_DATx(3)
                    End If
                    rc.Close()
                End If
                TR_DATx(1) = keyfield
                If saveMode = "Add" Then
                    ' save_trip takes the dates and times first: start date, start time, end date,
                    ' end time and duration, then start odometer, end odometer, distance, the
                    ' combo texts and notes.
                    save_trip("add", 0, newstatus, TR_DATx(1), TR_DATx(2), TR_DATx(3), TR_DATx(12), TR_DATx(13), TR_DATx(14), TR_DATx(4), TR_DATx(5), TR_DATx(6), TR_DATx(7), TR_DATx(8), TR_DATx(9), TR_DATx(10), TR_DATx(11))
                Else
                    save_trip("update", 0, newstatus, TR_DATx(1), TR_DATx(2), TR_DATx(3), TR_DATx(12), TR_DATx(13), TR_DATx(14), TR_DATx(4), TR_DATx(5), TR_DATx(6), TR_DATx(7), TR_DATx(8), TR_DATx(9), TR_DATx(10), TR_DATx(11))
                End If

                save_master_short("AutoFileWhy", "add", 0, 8, CreateKey(cboTripWhy.Text), cboTripWhy.Text)
                save_master_long("AutoFileDest", "add", 0, 8, CreateKey(cboTripDest.Text), cboTripDest.Text, "", "", "")
                save_master_short("AutoFileCat", "add", 0, 8, CreateKey(cboTripCat.Text), cboTripCat.Text)
                save_master_long("AutoFileFor", "add", 0, 8, CreateKey(cboTripFor.Text), cboTripFor.Text, "", "", "")
                ' The vehicle odometer is set from whichever of end and start is larger by Val;
                ' example: start 52000 and end 52140 store 52140, while an end equal to the start
                ' stores the start.
                If Val(TR_DATx(5)) > Val(TR_DATx(4)) Then
                    update_veh_odo(cboTripVeh.Text, TR_DATx(5))
                Else
                    update_veh_odo(cboTripVeh.Text, TR_DATx(4))
                End If
                cmdTrip_Click(cmdTrip, New System.EventArgs())
            ElseIf lblGridTitle.Text = "Service / Expense Records:" Then
                '------------------------------------------------------------------------
                ' Check vehicle name
                '-------------------------------------------------------------------------
                rs.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & Replace(cboServiceVeh.Text, "'", "''") & "'"
                Dim rc As OleDbDataReader = rs.ExecuteReader
                If Not rc.HasRows Then  ' Blank vehicle name passed from form
                    result = MsgBox("A valid vehicle was not selected." & CR & CR & "Please select a vehicle.")
                    cboServiceVeh.Focus()
                    frmReady = True
                    rc.Close()
                    Exit Sub
                End If
                ' Unlike the other paths, this one reads the vehicle row here so its fourth column
                ' can be kept in vehID for the reminder lookups further down.
                rc.Read()
                vehID = rc(3).ToString
                rc.Close()
                ' Both the odometer and the service name are required, since the service name is
                ' part of the record key and of the reminder lookups.
                If txtServOdo.Text = "" Or cboService.Text = "" Then
                    result = MsgBox("The odometer and service fields cannot be blank." & CR & CR & "Please enter an odometer reading and a service item.")
                    frmReady = True
                    txtServOdo.Focus()
                    Exit Sub
                End If
                '------------------------------------------------------------------------
                ' Redefine all variables post-edit
                '-------------------------------------------------------------------------
                keyfield = txtServiceKey.Text
                keynum = CInt(txtServiceIDNum.Text)
                newstatus = txtServiceStatus.Text
                ' Slot 2 holds the service name, 3 the date, 4 the odometer, 5 to 9 the warranty
                ' and money fields, 10 to 12 the combo texts, 13 the description and 14 the notes.
                Dim SE_DATx(20) As String
                SE_DATx(2) = cboService.Text
                If IsDBNull(dtServiceDate.Value) Then
                    SE_DATx(3) = ""
                Else
                    SE_DATx(3) = Format(dtServiceDate.Value, "yyyyMMdd")
                End If
                SE_DATx(4) = Me.txtServOdo.Text
                SE_DATx(5) = Me.txtServWarranty.Text
                SE_DATx(6) = Me.txtServTotal.Text
                SE_DATx(7) = Me.txtServParts.Text
                SE_DATx(8) = Me.txtServLabor.Text
                SE_DATx(9) = Me.txtServTax.Text
                SE_DATx(10) = Me.cboServiceCat.Text
                SE_DATx(11) = Me.cboServiceVend.Text
                SE_DATx(12) = Me.cboServicePmt.Text
                SE_DATx(13) = Me.txtServDesc.Text
                SE_DATx(14) = Me.txtServNotes.Text
                '------------------------------------------------------------------------
                ' Conversion on variables from 'edit status' to database storage settings
                '-------------------------------------------------------------------------
                If units_distance = "km" Then
                    ' Only the odometer has a distance unit; the money fields are stored as typed.
                    SE_DATx(4) = CStr(CDbl(SE_DATx(4)) / m2km)
                End If

                '----------------------------------------------------------
                'check to see if odometer changed
                '------------------------------------------------------------
                If SE_DATx(4) <> oldKeyPart And saveMode <> "Add" Then
                    ' As in the trip path, oldKeyPart is compared with the converted odometer, and
                    ' a difference deletes the old service row so it can be re-added.
                    delete_record(txtServiceKey.Text, "AutoFileSDat")
                    saveMode = "Add"
                    newstatus = 8
                End If
                If saveMode <> "Add" And newstatus <> 8 And newstatus <> 2 Then newstatus = 4
                '----------------------------------------------------------------
                ' New record. Create keyfield (vehID-ODO-DATE-SERVICE)
                '----------------------------------------------------------------
                If saveMode = "Add" Then
                    rs.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & Replace(cboServiceVeh.Text, "'", "''") & "'"
                    rc = rs.ExecuteReader
                    If rc.HasRows Then
                        rc.Read()
                        ' CreateKey of the service name ends the key after the date, so one
                        ' vehicle can hold several services at the same odometer and date.
                        keyfield = rc(3).ToString & "-" & invOdo(CSng(SE_DATx(4))) & SE_DATx(3) & CreateKey(SE_DATx(2))
                    End If
                    rc.Close()
                End If
                '
                '--------------------------------------------------------------------
                'Save Service file changes
                '--------------------------------------------------------------------
                If saveMode = "Add" Then
                    ' keyfield is passed to save_service directly rather than through an array
                    ' slot.
                    save_service("add", 0, newstatus, keyfield, SE_DATx(2), SE_DATx(3), SE_DATx(4), SE_DATx(5), SE_DATx(6), SE_DATx(7), SE_DATx(8), SE_DATx(9), SE_DATx(10), SE_DATx(11), SE_DATx(12), SE_DATx(13), SE_DATx(14))
                Else
                    save_service("update", 0, newstatus, keyfield, SE_DATx(2), SE_DATx(3), SE_DATx(4), SE_DATx(5), SE_DATx(6), SE_DATx(7), SE_DATx(8), SE_DATx(9), SE_DATx(10), SE_DATx(11), SE_DATx(12), SE_DATx(13), SE_DATx(14))
                End If
                ' The payment, vendor and category texts go to their lookup tables as in the fuel
                ' path; the service name itself is not added to a lookup table here.
                save_master_short("AutoFilePmt", "add", 0, 8, CreateKey(cboServicePmt.Text), cboServicePmt.Text)
                save_master_long("AutoFileVend", "add", 0, 8, CreateKey(cboServiceVend.Text), cboServiceVend.Text, "", "", "")
                save_master_short("AutoFileCat", "add", 0, 8, CreateKey(cboServiceCat.Text), cboServiceCat.Text)
                ' The vehicle odometer takes the converted service odometer.
                update_veh_odo(cboServiceVeh.Text, SE_DATx(4))

                '-------------------------------------------------------------------------
                ' Check for Service Reminder assignment 
                '--------------------------------------------------------------------------
                Dim svRow As Integer
                ' svRow becomes 1 only when interval settings are found, either for this vehicle
                ' and service or as the service type's defaults.
                svRow = 0

                Dim service As String = cboService.Text
                ' Vehicle-specific settings are keyed as vehID~service and read from columns 3 to
                ' 8; the key is bound as a parameter, so no quote doubling is needed.
                rs.CommandText = "SELECT * FROM AutoFileSVeh WHERE REC_STATUS <> 2 AND [Key]=?"
                rs.Parameters.Clear()
                rs.Parameters.AddWithValue("?", vehID & "~" & service)
                rc = rs.ExecuteReader

                If rc.HasRows Then   'If service key has vehicle assignment, then set has service flag
                    rc.Read()
                    svRow = 1
                    repeatDistOn = rc(3).ToString
                    repeatDist = rc(4).ToString
                    repeatTimeOn = rc(5).ToString
                    repeatTime = rc(6).ToString
                    repeatUnits = rc(7).ToString
                    fromLast = rc(8).ToString
                    rc.Close()
                Else
                    rc.Close()
                    ' Without a vehicle assignment, the service type row keyed by the service name
                    ' supplies the same six settings, each one column further right (4 to 9).
                    rs.CommandText = "SELECT * FROM AutoFileSTyp WHERE REC_STATUS <> 2 AND [Key]=?"
                    rs.Parameters.Clear()
                    rs.Parameters.AddWithValue("?", service)
                    rc = rs.ExecuteReader
                    If rc.HasRows Then  'if not assigned to vehicle, set next interval to next for the default type
                        rc.Read()
                        svRow = 1
                        repeatDistOn = rc(4).ToString
                        repeatDist = rc(5).ToString
                        repeatTimeOn = rc(6).ToString
                        repeatTime = rc(7).ToString
                        repeatUnits = rc(8).ToString
                        fromLast = rc(9).ToString
                    End If
                    rc.Close()
                End If

                ' OleDb parameters are positional, so the two values must be added in the same
                ' order as the ? marks. The LIKE value is the vehicle ID followed by ~%, which
                ' matches any reminder key that starts with that ID and its "~".
                rs.CommandText = "SELECT * FROM AutoFileSRem WHERE REC_STATUS <> 2 AND [Key] like ? AND [Service]=?"
                rs.Parameters.Clear()
                rs.Parameters.AddWithValue("?", vehID & "~%")
                rs.Parameters.AddWithValue("?", service)
                rc = rs.ExecuteReader
                ' Only the first matching reminder is read; its due date and mileage are the base
                ' for a scheduled interval, and that reminder row is deleted whether or not a new
                ' one is written below.
                If rc.HasRows Then
                    rc.Read()
                    nextDate = rc(4).ToString
                    ' rc(5) converts implicitly to Single; if no reminder row exists, nextMiles
                    ' stays 0 and nextDate stays unassigned, which VB string comparison treats as
                    ' equal to "".
                    nextMiles = rc(5)
                    delete_record(rc(2).ToString, "AutoFileSRem")
                End If
                rc.Close()
                ' The next due point is rebuilt from the interval settings read above: repeatDistOn "1"
                ' with a positive repeatDist value enables a mileage interval, and repeatTimeOn "1" with a
                ' positive repeatTime value enables a time interval.
                If svRow = 1 Then    'update nextmiles and nextdate variables
                    If repeatDistOn = "1" And Val(repeatDist) > 0 Then  ' calc next miles
                        ' With fromLast "scheduled" and a previous due mileage, the interval is added
                        ' to that due point. Otherwise it is added to this service's odometer.
                        ' Example: previous due 30000, serviced at 29500, interval 5000 gives
                        ' 35000 when scheduled and 34500 otherwise.
                        If fromLast <> "scheduled" Or nextMiles = 0 Then nextMiles = SE_DATx(4)
                        nextMiles += CSng(repeatDist)
                    Else
                        ' With no active mileage interval, the new reminder carries 0 miles.
                        nextMiles = 0
                    End If
                    If repeatTimeOn = "1" And Val(repeatTime) > 0 Then  'calc next date
                        ' The date base follows the same rule as the mileage: the previous due
                        ' date for a scheduled interval that has one, otherwise this service's
                        ' date.
                        If fromLast <> "scheduled" Or nextDate = "" Then nextDate = SE_DATx(3)
                        If repeatUnits = "months" Then
                            ' These Substring calls need an 8-character yyyyMMdd value; a blank
                            ' service date with no earlier due date throws here and ends in the
                            ' Catch block.
                            Dim xyr As String = nextDate.Substring(0, 4)
                            Dim xx As String = nextDate.Substring(6, 2)
                            Dim xm As String = nextDate.Substring(4, 2)
                            ' Month intervals add to the month digits of a yyyyMMdd string and
                            ' keep the day digits, up to the new month's last day.
                            xm = VB6.Format(Val(xm) + Val(repeatTime), "00")
                            If Val(xm) > 12 Then
                                ' Months past 12 carry into the year; example: 20231115 plus 3
                                ' gives month 14, year 2023 + Int(13 / 12) = 2024 and month (13
                                ' Mod 12) + 1 = 2, so 20240215.
                                xyr = VB6.Format(Val(xyr) + Int((Val(xm) - 1) / 12), "0000")
                                xm = VB6.Format((Val(xm) - 1) Mod 12 + 1, "00")
                            End If
                            ' The day is capped at the target month's length; example: 20240131
                            ' plus 1 month gives 20240229.
                            xx = VB6.Format(Math.Min(Val(xx), Date.DaysInMonth(Val(xyr), Val(xm))), "00")
                            nextDate = xyr & xm & xx
                        Else
                            ' Weeks are turned into days, and any unit text other than months or
                            ' weeks is taken as a day count.
                            If repeatUnits = "weeks" Then
                                repeatTime = VB6.Format(Val(repeatTime) * 7, "0")
                            End If
                            Dim newDateJDN As Single
                            ' The day count is added to JDNumFor's value for the base date, and
                            ' DateFor turns the sum back into the date text stored in nextDate.
                            newDateJDN = JDNumFor(nextDate) + Val(repeatTime)
                            nextDate = DateFor(newDateJDN)
                        End If
                    Else
                        ' With no active time interval, the reminder has no date.
                        nextDate = ""
                    End If
                    ' A reminder is written only if at least one due point exists; example: vehID
                    ' V7, 34500 miles and 20240215 give V7~034500 followed by 20240215 and
                    ' CreateKey of the service.
                    If nextMiles > 0 Or nextDate <> "" Then
                        reminder_key = vehID & "~" & VB6.Format(nextMiles, "000000") & nextDate & CreateKey(service)
                        ' The new reminder is saved as an add with status 8, because the previous
                        ' one for this service was deleted above.
                        save_service_rem("add", 0, 8, reminder_key, service, nextDate, nextMiles)
                    End If
                End If

                ' The service button's click handler is called directly, as a user click on that
                ' button would call it.
                cmdService_Click(cmdService, New System.EventArgs())
            ElseIf lblGridTitle.Text = "Service Reminders:" Then
                '--------------------------------------------------------------------------------
                ' Verify data entry: Vehicle name, one date or miles field
                '--------------------------------------------------------------------------------
                rs.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & Replace(cboServiceRemVeh.Text, "'", "''") & "'"
                Dim rc As OleDbDataReader = rs.ExecuteReader
                If Not rc.HasRows Then  ' Blank vehicle name passed from form
                    result = MsgBox("A valid vehicle was not selected." & CR & CR & "Please select a vehicle.")
                    cboServiceRemVeh.Focus()
                    frmReady = True
                    rc.Close()
                    Exit Sub
                End If
                rc.Close()
                ' At least one of the date and distance reminders must be checked before anything
                ' is saved.
                If chkServiceRemDate.CheckState = CheckState.Unchecked And chkServiceRemDist.CheckState = CheckState.Unchecked Then
                    result = MsgBox("Either the date or odometer reminder must be enabled." & CR & CR & "Please enter an odometer reading or a date.")
                    frmReady = True
                    txtRemDist.Focus()
                    Exit Sub
                End If

                '------------------------------------------------------------------------
                ' Redefine all variables post-edit
                '-------------------------------------------------------------------------
                keyfield = txtServiceRemKey.Text
                keynum = CInt(txtServiceRemIDNum.Text)
                newstatus = txtServiceRemStatus.Text
                Dim RM_DATx(10) As String
                RM_DATx(2) = cboServiceRem.Text
                ' An unchecked date box stores an empty date even if the date picker holds a
                ' value.
                If IsDBNull(dtServiceRemDate.Value) Or chkServiceRemDate.CheckState = CheckState.Unchecked Then
                    RM_DATx(3) = ""
                Else
                    RM_DATx(3) = Format(dtServiceRemDate.Value, "yyyyMMdd")
                End If
                ' Likewise an unchecked distance box stores no distance.
                If chkServiceRemDist.CheckState = CheckState.Checked Then RM_DATx(4) = txtRemDist.Text
                ' An empty distance becomes 0, so the key and the stored distance both get a
                ' number; example: a date-only reminder stores distance 0.
                If RM_DATx(4) = "" Then RM_DATx(4) = "0"
                If units_distance = "km" Then
                    RM_DATx(4) = CStr(CDbl(RM_DATx(4)) / m2km)
                End If
                '----------------------------------------------------------
                'check to see if date or miles changed
                '------------------------------------------------------------
                If saveMode <> "Add" And (origRemDate <> RM_DATx(3) Or origRemDist <> RM_DATx(4)) Then
                    ' Date and distance both form the reminder key, so a change to either during
                    ' an edit deletes the old row and adds a new one; origRemDate and origRemDist
                    ' are compared as text after km conversion.
                    delete_record(keyfield, "AutoFileSRem")
                    saveMode = "Add"
                    newstatus = 8
                End If
                If saveMode <> "Add" And newstatus <> 8 And newstatus <> 2 Then newstatus = 4
                '----------------------------------------------------------------
                ' New record. Create keyfield (vehID~odo-date)
                '----------------------------------------------------------------
                If saveMode = "Add" Then
                    rs.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & Replace(cboServiceRemVeh.Text, "'", "''") & "'"
                    rc = rs.ExecuteReader
                    If rc.HasRows Then
                        rc.Read()
                        ' Manual reminder key: vehicle column value, a tilde, the distance padded
                        ' to six digits, then the date; example: 1250 and 20240601 give 001250 and
                        ' then 20240601, with no service key appended as in the service path's
                        ' keys.
                        keyfield = rc(3).ToString & "~" & VB6.Format(CDbl(RM_DATx(4)), "000000") & RM_DATx(3)
                    End If
                    rc.Close()
                End If
                If saveMode = "Add" Then
                    save_service_rem("add", 0, newstatus, keyfield, RM_DATx(2), RM_DATx(3), RM_DATx(4))
                Else
                    save_service_rem("update", 0, newstatus, keyfield, RM_DATx(2), RM_DATx(3), RM_DATx(4))
                End If
                ' The list button's caption is set to Service Reminders... before its click
                ' handler is called.
                cmdServiceList.Text = "Service Reminders..."
                cmdServiceList_Click(cmdServiceList, New System.EventArgs())
            ElseIf lblGridTitle.Text = "Memo Records:" Then
                '--------------------------------------------------------------------------------
                ' Verify data entry: title
                '--------------------------------------------------------------------------------
                If txtMemoTitle.Text = "" Then
                    result = MsgBox("The title field cannot be blank." & CR & CR & "Please enter a title.")
                    frmReady = True
                    txtMemoTitle.Focus()
                    Exit Sub
                End If
                '------------------------------------------------------------------------
                ' Redefine all variables post-edit
                '-------------------------------------------------------------------------
                keyfield = txtMemoKey.Text
                keynum = CInt(txtMemoIDNum.Text)
                newstatus = txtMemoStatus.Text
                Dim MM_DATx(8) As String
                MM_DATx(1) = txtMemoTitle.Text
                MM_DATx(2) = txtMemoNotes.Text
                '----------------------------------------------------------
                ' check to see if title changed
                '------------------------------------------------------------
                If MM_DATx(1) <> keyfield Then
                    If saveMode <> "Add" Then
                        delete_record(keyfield, "AutoFileMemo")
                        saveMode = "Add"
                        newstatus = 8
                    End If
                End If
                If saveMode <> "Add" And newstatus <> 8 And newstatus <> 2 Then newstatus = 4
                '----------------------------------------------------------------
                ' New record. Create keyfield (title)
                '----------------------------------------------------------------
                If saveMode = "Add" Then
                    keyfield = MM_DATx(1)
                End If
                If saveMode = "Add" Then
                    ' The title reaches save_memo only as keyfield, and the notes are the only
                    ' other field passed.
                    save_memo("add", 0, newstatus, keyfield, MM_DATx(2))
                Else
                    save_memo("update", 0, newstatus, keyfield, MM_DATx(2))
                End If
                cmdMemo_Click(cmdMemo, New System.EventArgs())

            End If

            ' ChangeMode("Clear") runs only after the branch's save calls and its list handler
            ' have returned.
            Call ChangeMode("Clear")
            ' saveMode is cleared only after a completed save, and the validation exits above leave
            ' it unchanged.
            saveMode = ""
            frmReady = True

        Catch ex As Exception
            ' Any exception, such as a failed conversion of typed text or a database error, is
            ' shown through ShowError with this method's name; saveMode is left as it was and
            ' ChangeMode is not called.
            ShowError(ex, "cmdNewSave_Click")
            frmReady = True
        End Try
    End Sub
End Class
