' Builds the main window's record views and runs its startup and shutdown. Three click handlers
' reuse the shared gridViewer: each sets a header row, column widths and a hidden last column,
' then fills rows from an OLE DB reader on the shared connection con. The reader is filtered by
' the key at cboVehicles' selected index in lstKeys; service records and trips match keys followed
' by "-", reminders keys followed by "~". Load configures the registry and connection, applies
' default then stored preferences, loads the lists, and shows every vehicle's due reminders in one
' dialog. Grid events route to the edit and delete handlers, and closing saves the last vehicle
' and window position before ending the process.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb
Imports Microsoft.Win32.Registry
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    Private tbEdit As TextBox
    Private tbCombo As ComboBox
    Private tbLabel As Label
    Private tbLabel2 As Label
    ''' <summary>
    ''' When True, FormClosing skips the unsaved-changes prompt and FormClosed shows the hotsync
    ''' notice; Load starts it as False.
    ''' </summary>
    Private hotsync As Boolean

    ''' <summary>
    ''' Fills the grid with the selected vehicle's service and expense records and sets the reminder
    ''' button's caption so its next click opens reminders.
    ''' </summary>
    Private Sub cmdService_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdService.Click
        Dim rs As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim myRoutine As String

        Try

            ' With no vehicles there is no key to filter on, so the master lists open instead;
            ' GetOut leaves the Try block, and the Finally still shows the grid.
            If cboVehicles.Items.Count < 1 Then
                result = MsgBox("There are no vehicles available." & CR & CR & "Please create a vehicle profile.")
                cmdMasterLists_Click(cmdMasterLists, New System.EventArgs())
                GoTo GetOut
            End If

            lblGridTitle.Text = "Service / Expense Records:"
            cmdAdd.Visible = True
            cmdDel.Visible = True
            cmdServiceList.Text = "Service Reminders..."
            cmdServiceList.Visible = True
            frmViewer.BringToFront()
            frmViewer.Visible = True
            ' Five columns are titled, and their widths add up to the full grid width (0.15 × 4 +
            ' 0.4 = 1.0); the sixth stays hidden and holds each row's third field.
            gridViewer.Cols.Count = 6
            ' Keeping only the header row drops whatever rows the previous view left in the shared
            ' grid.
            gridViewer.Rows.Count = 1
            gridViewer.SetData(0, 0, "Date")
            gridViewer.SetData(0, 1, "Odometer (" & units_distance_short & ")")
            gridViewer.SetData(0, 2, "Total (" & currency_symbol & ")")
            gridViewer.SetData(0, 3, "Service / Expense")
            gridViewer.SetData(0, 4, "Category")
            gridViewer.Cols(0).Width = gridViewer.Width * 0.15
            gridViewer.Cols(1).Width = gridViewer.Width * 0.15
            gridViewer.Cols(2).Width = gridViewer.Width * 0.15
            gridViewer.Cols(3).Width = gridViewer.Width * 0.4
            gridViewer.Cols(4).Width = gridViewer.Width * 0.15
            gridViewer.Cols(0).Visible = True
            gridViewer.Cols(1).Visible = True
            gridViewer.Cols(2).Visible = True
            gridViewer.Cols(3).Visible = True
            gridViewer.Cols(4).Visible = True
            gridViewer.Cols(5).Visible = False
            cmd = New OleDbCommand
            cmd.Connection = con
            cmd.CommandText = "SELECT * FROM AutoFileSDat WHERE REC_STATUS <> 2 AND [Key] like ? ORDER BY [Key] ASC"
            ' lstKeys is read with the combo's index, so both lists must stay in the same order.
            ' The trailing -% matches every record whose Key starts with the vehicle key and "-".
            cmd.Parameters.AddWithValue("?", lstKeys.Items(cboVehicles.SelectedIndex).ToString & "-%")
            rs = cmd.ExecuteReader()
            If rs.HasRows Then

                Do While rs.Read()
                    ' Fields 4, 5, 7, 3, 11 and 2 become date, odometer, total, description,
                    ' category and the hidden column, in that order. The "000000" pattern rounds
                    ' and zero-pads, so a format_distance result of 1234.6 shows as "001235", and
                    ' a total of 12.5 shows as "12.50".
                    gridViewer.AddItem(fmtDate(rs(4).ToString) & TB & Format(format_distance(CSng(rs.GetValue(5))), "000000") & TB & Format(rs.GetValue(7), "0.00") & TB & rs(3).ToString & TB & rs(11).ToString & TB & rs(2).ToString)
                Loop
            End If
            rs.Close()

            ' Rows.Count minus one leaves out the header row, and Str puts a leading space before
            ' a non-negative number.
            StatusBar1.Items(0).Text = "Matching Records: " & Str(gridViewer.Rows.Count - 1) & " records"

        Catch myError As Exception

            myRoutine = "cmdService_Click"
            ShowError(myError, myRoutine)
        Finally

            gridViewer.Visible = True

        End Try
GetOut:
    End Sub

    ''' <summary>
    ''' Works as a toggle: the button's caption names the view the next click will open.
    ''' </summary>
    Private Sub cmdServiceList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdServiceList.Click

        Dim rs As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim odoText As String
        Dim myDist As Single
        Dim myRoutine As String

        Try

            cmd = New OleDbCommand
            cmd.Connection = con

            ' When the caption already reads "Service Records...", the reminders are on screen, so
            ' this click returns to the records view.
            If cmdServiceList.Text = "Service Records..." Then

                cmdService_Click(cmdService, New System.EventArgs())
                GoTo GetOut
            End If

            lblGridTitle.Text = "Service Reminders:"
            ' The count comes from count_records, which is given only the table name, and it is
            ' set before any rows are read.
            StatusBar1.Items(0).Text = "Matching Records: " & count_records("AutoFileSRem")
            cmdAdd.Visible = True
            cmdDel.Visible = True
            cmdServiceList.Text = "Service Records..."
            cmdServiceList.Visible = True
            frmViewer.BringToFront()
            frmViewer.Visible = True
            ' Three visible columns whose widths add up to the full grid; the fourth is hidden and
            ' holds each reminder's third field.
            gridViewer.Cols.Count = 4
            gridViewer.Rows.Count = 1
            gridViewer.SetData(0, 0, "Date")
            gridViewer.SetData(0, 1, "Odometer (" & units_distance_short & ")")
            gridViewer.SetData(0, 2, "Service Reminder")
            gridViewer.Cols(0).Width = gridViewer.Width * 0.2
            gridViewer.Cols(1).Width = gridViewer.Width * 0.3
            gridViewer.Cols(2).Width = gridViewer.Width * 0.5
            gridViewer.Cols(0).Visible = True
            gridViewer.Cols(1).Visible = True
            gridViewer.Cols(2).Visible = True
            gridViewer.Cols(3).Visible = False
            cmd.CommandText = "SELECT * FROM AutoFileSRem WHERE REC_STATUS <> 2 AND [Key] like ? ORDER BY [Key] ASC"
            ' Reminders join the vehicle key with "~", not the "-" that records and trips use, so
            ' each query matches only its own table's rows for that vehicle.
            cmd.Parameters.AddWithValue("?", Compatibility.VB6.GetItemString(lstKeys, cboVehicles.SelectedIndex) & "~%")

            rs = cmd.ExecuteReader()
            If rs.HasRows Then

                Do While rs.Read()

                    ' The odometer is stored in odoText only as a display string.
                    myDist = CSng(rs.GetValue(5))
                    odoText = Microsoft.VisualBasic.Format(format_distance(myDist), "000000")
                    ' A zero odometer shows as a blank cell, so a reminder with no distance shows
                    ' only its date.
                    If odoText = "000000" Then
                        odoText = ""
                    End If
                    ' Date, odometer text, description and the hidden third field are joined with
                    ' TB, so each piece lands in its own column.
                    gridViewer.AddItem(fmtDate(rs(4).ToString) & TB & odoText & TB & rs(3).ToString & TB & rs(2).ToString)
                Loop
            End If

            rs.Close()
            gridViewer.Visible = True
            cmdServiceList.Text = "Service Records..."

        Catch myError As Exception

            myRoutine = "cmdServList_Click"
            ShowError(myError, myRoutine)
        End Try
GetOut:
    End Sub

    ''' <summary>
    ''' Fills the grid with the selected vehicle's trip records and hides the reminder button, since
    ''' trips have no reminder view.
    ''' </summary>
    Private Sub cmdTrip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTrip.Click

        Dim rs As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim myRoutine As String

        Try

            If cboVehicles.Items.Count < 1 Then
                result = MsgBox("There are no vehicles available." & CR & CR & "Please create a vehicle profile.")
                cmdMasterLists_Click(cmdMasterLists, New System.EventArgs())
                GoTo GetOut
            End If

            lblGridTitle.Text = "Trip Records:"
            cmdAdd.Visible = True
            cmdDel.Visible = True
            cmdServiceList.Visible = False
            frmViewer.BringToFront()
            frmViewer.Visible = True
            ' Six titled columns share the grid width (0.13 + 0.18 + 0.13 + 0.18 + 0.18 + 0.2 =
            ' 1.0); the seventh is hidden and holds each trip's third field.
            gridViewer.Cols.Count = 7
            gridViewer.Rows.Count = 1
            gridViewer.SetData(0, 0, "Date")
            gridViewer.SetData(0, 1, "Odometer (" & units_distance_short & ")")
            gridViewer.SetData(0, 2, "Dist (" & units_distance_short & ")")
            gridViewer.SetData(0, 3, "Why")
            gridViewer.SetData(0, 4, "Destination")
            gridViewer.SetData(0, 5, "Category")
            gridViewer.Cols(0).Width = gridViewer.Width * 0.13
            gridViewer.Cols(1).Width = gridViewer.Width * 0.18
            gridViewer.Cols(2).Width = gridViewer.Width * 0.13
            gridViewer.Cols(3).Width = gridViewer.Width * 0.18
            gridViewer.Cols(4).Width = gridViewer.Width * 0.18
            gridViewer.Cols(5).Width = gridViewer.Width * 0.2
            gridViewer.Cols(0).Visible = True
            gridViewer.Cols(1).Visible = True
            gridViewer.Cols(2).Visible = True
            gridViewer.Cols(3).Visible = True
            gridViewer.Cols(4).Visible = True
            gridViewer.Cols(5).Visible = True
            gridViewer.Cols(6).Visible = False
            cmd = New OleDbCommand
            cmd.Connection = con
            cmd.CommandText = "SELECT * FROM AutoFileTrip WHERE REC_STATUS <> 2 AND [Key] like ? ORDER BY [Key] ASC"
            cmd.Parameters.AddWithValue("?", lstKeys.Items(cboVehicles.SelectedIndex).ToString & "-%")
            rs = cmd.ExecuteReader()
            If rs.HasRows Then

                Do While rs.Read()

                    ' Fields 3, 8, 10, 14, 11, 12 and 2 fill date, odometer, distance, why,
                    ' destination, category and the hidden column. Distance keeps one decimal, so
                    ' 12.34 shows as "12.3".
                    gridViewer.AddItem(fmtDate(rs(3).ToString) & TB & Format(format_distance(CSng(rs.GetValue(8))), "000000") & TB & Format(format_distance(CSng(rs.GetValue(10))), "0.0") & TB & rs(14).ToString & TB & rs(11).ToString & TB & rs(12).ToString & TB & rs(2).ToString)

                Loop
            End If
            rs.Close()

            StatusBar1.Items(0).Text = "Matching Records: " & Str(gridViewer.Rows.Count - 1) & " records"

        Catch myError As Exception

            myRoutine = "cmdTrip_Click"
            ShowError(myError, myRoutine)
        Finally

            gridViewer.Visible = True

        End Try
GetOut:
    End Sub

    ''' <summary>
    ''' Startup order: the single-instance check and registry setup come first, and setup_conn runs
    ''' before any query in this handler. The default preferences are set before load_db_prefs so
    ''' stored values can replace them, and everything in the Finally block runs even when a step
    ''' fails.
    ''' </summary>
    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim myRoutine As String

        Try

            Dim aox As Short, sReminder As String, jdCurrDate As Single, myOdom As Single
            Dim jval As Double
            Dim vehID As String

            check_single_instance()
            frmReady = False
            cboHold = False
            justRestored = False
            hotsync = False
            no_list = False
            config_registry()
            frmSplash.Show()
            frmSplash.lblSplashStatus.Text = "Registry configured OK..."
            frmSplash.Refresh()
            HelpProvider1.HelpNamespace = AppPath & HelpFileName
            frmSplash.lblSplashStatus.Text = "Configuring database connection..."
            frmSplash.Refresh()
            setup_conn()
            read_reg_db(userIDstr, fRegCode, "AutoFileReg")
            frmSplash.lblSplashStatus.Text = "Checking registration status..."
            frmSplash.Refresh()
            check_reg_code(userIDstr, fRegCode)
            frmSplash.lblSplashStatus.Text = "Checking expiration date..."
            frmSplash.Refresh()
            check_exp_date()


            ' set defaults for old preferences (for legacy purposes)
            remind_time = "14"
            remind_units = "days"
            remind_distance = "300"
            units_distance = "miles"
            units_volume = "US gal"
            units_economy = "miles/US gal"
            currency_symbol = "$"
            date_format = "mmddyy"
            date_sep = "/"
            auto_add = "1"
            remind_time_on = "1"
            remind_dist_on = "1"
            password = ""

            ' if there are any db preferences, override the db preferences from above with those
            load_db_prefs()

            LoadFieldsArray()
            cmdNewSave.Visible = False
            cmdNewCancel.Visible = False

            ' An empty password skips the prompt. Otherwise the modal password form is shown twice
            ' at most, and a second wrong entry stops the process at once with End, before the
            ' Finally block can run.
            If password <> "" Then
                currPW = ""
                Compatibility.VB6.ShowForm(frmPassword, 1, Me)
                If password <> currPW Then
                    result = MsgBox("Password incorrect. Try again.", MsgBoxStyle.OkOnly, "Password Incorrect")
                    Compatibility.VB6.ShowForm(frmPassword, 1, Me)
                    If password <> currPW Then
                        result = MsgBox("Password incorrect.", MsgBoxStyle.OkOnly, "Password Incorrect")
                        End
                    End If
                End If
            End If

            StatusBar1.Items(0).Text = ""

            ' The vehicle combo and the other lists are filled here, before the reminder scan and
            ' the first view that read cboVehicles.
            load_vehicles()
            load_fuel()
            load_pmt()
            load_cat()
            load_vendor()
            load_dest()
            load_for()
            load_why()
            load_services()
            frmViewer.BringToFront()

            ' when they open the software, they will get warnings for service reminders

            sReminder = ""

            aox = 0

            ' Under Option Strict Off the string remind_time converts implicitly, so "14" becomes
            ' 14.
            jval = remind_time
            ' JDNumFor gets today's date as a yyyymmdd string, and the cutoff is today's day
            ' number plus remind_time; with "14", a reminder counts as due once its date is within
            ' 14 days.
            jdCurrDate = (jval + JulGregDates.JDNumFor(System.DateTime.Now.Year().ToString("0000") & System.DateTime.Now.Month().ToString("00") & System.DateTime.Now.Day().ToString("00")))

            Dim rs As OleDbDataReader
            Dim rsOthers As OleDbDataReader
            Dim cmd As OleDbCommand
            Dim cmdOthers As OleDbCommand
            Dim dtmp As String
            Dim vname As String
            Dim pass As Short

            ' Two commands are used because each vehicle's reminder reader is opened while the
            ' outer vehicle reader is still open.
            cmd = New OleDbCommand
            cmd.Connection = con

            cmdOthers = New OleDbCommand
            cmdOthers.Connection = con

            cmdOthers.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2"
            rsOthers = cmdOthers.ExecuteReader()
            If rsOthers.HasRows Then
                Do While rsOthers.Read()
                    vname = rsOthers(2).ToString
                    vehID = rsOthers(3).ToString
                    ' The vehicle's field 7 plus remind_distance gives the distance threshold;
                    ' 45000 with "300" makes 45300.
                    myOdom = CSng(rsOthers.GetValue(7)) + CSng(remind_distance)
                    cmd.CommandText = "SELECT * FROM AutoFileSRem WHERE REC_STATUS <> 2 AND [Key] like ?"
                    ' The same command is reused for every vehicle, so the old parameter is
                    ' cleared first; otherwise parameters would pile up across vehicles.
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("?", vehID & "~%")
                    rs = cmd.ExecuteReader()
                    If rs.HasRows Then
                        pass = 0
                        Do While rs.Read()
                            ' A nonzero reminder odometer at or below the threshold makes the
                            ' reminder due. If that test fails, a non-empty date is checked
                            ' against the cutoff instead. With a threshold of 45300, a reminder at
                            ' 45200 is due, while one at 46000 goes on to the date test.
                            If CSng(rs.GetValue(5)) <= myOdom And CSng(rs.GetValue(5)) > 0 Then
                                pass = 1
                            ElseIf rs(4).ToString <> "" Then
                                dtmp = rs(4).ToString
                                If JulGregDates.JDNumFor(dtmp) <= jdCurrDate Then
                                    pass = 1
                                End If
                            End If
                            If pass = 1 Then
                                ' Each due reminder adds one line: a space, the vehicle name, a
                                ' tab, then the reminder's description.
                                sReminder = sReminder & " " & vname & vbTab & rs(3).ToString & vbCrLf
                                pass = 0
                                ' pass is reset for every row, while aox stays 1 once any reminder
                                ' anywhere is due, which decides whether the dialog opens.
                                aox = 1
                            End If
                        Loop
                    End If
                    rs.Close()
                Loop
            End If
            rsOthers.Close()

            ' The fuel view opens only when the combo has a selected vehicle.
            If cboVehicles.SelectedIndex >= 0 Then cmdFuel_Click(cmdFuel, New System.EventArgs())

            If aox = 1 Then
                frmViewItem.rtViewer.Text = sReminder
                frmViewItem.ShowDialog()
            End If

            If import_old_data = True Then
                ' As File > Import: the lists are reloaded before the fuel view opens.
                mnuImport_Click(eventSender, eventArgs)
            End If

            ' An install type of "Win" hides the handheld menu.
            If InstallType = "Win" Then
                mnuHandheld.Visible = False
            End If

        Catch myError As Exception

            myRoutine = "MainForm_Load"
            ShowError(myError, myRoutine)
        Finally
            ' This runs whether or not startup failed, so the timer starts, the window position is
            ' restored, and frmReady turns True even after an error.
            Timer1.Enabled = True
            cmdNewSave.Visible = False
            cmdNewCancel.Visible = False
            Call RestoreFormPosition(Me)
            frmReady = True
        End Try
    End Sub

    ' Asked while the close can still be cancelled: Yes keeps the program and the open record.
    Private Sub MainForm_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt is skipped when justRestored or hotsync is set, and it is shown only while
        ' cmdNewSave is visible, meaning an add or edit is still open.
        If justRestored = False And hotsync = False Then
            If cmdNewSave.Visible = True Then
                result = MsgBox("You have made changes that have not been saved." & CR & CR & "Do you want to go back and save changes?", MsgBoxStyle.YesNo, "Changes Not Saved")
                If result = MsgBoxResult.Yes Then eventArgs.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the selected vehicle name and the window position, then ends the process in the
    ''' Finally block, even after an error.
    ''' </summary>
    Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim myRoutine As String

        Try

            ' The vehicle's display text is stored, not its key, under the "last_vehicle"
            ' preference.
            save_pref(prefs_table, "last_vehicle", last_vehicle, cboVehicles.Text)

            Cursor.Current = Cursors.WaitCursor

            Call SaveFormPosition(Me)

            Timer1.Enabled = False
            ' The form is disabled and redrawn before the hotsync notice so it can't be used while
            ' the message shows.
            Me.Enabled = False
            Me.Refresh()

            Cursor.Current = Cursors.Default

            If hotsync = True Then result = MsgBox("AutoFile Plus on the PC must be closed during the hotsync operation." & CR & CR & "A hotsync operation has been detected and your data has been saved." & CR & CR & "You may restart the software when the hotsync operation is complete.", MsgBoxStyle.OkOnly, "Hotsync Detected")

        Catch myError As Exception
            myRoutine = "MainForm_FormClosed"
            ShowError(myError, myRoutine)
        Finally
            End
        End Try

    End Sub


    ''' <summary>
    ''' A grid holding only its header row has nothing to edit, so the edit button is hidden; any
    ''' data row makes it visible.
    ''' </summary>
    Private Sub gridViewer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridViewer.Click

        If gridViewer.Rows.Count = 1 Then
            cmdEdit.Visible = False
            Exit Sub
        End If

        cmdEdit.Visible = True

    End Sub

    Private Sub gridViewer_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles gridViewer.DoubleClick

        ' A double-click edits only when the click handler has made cmdEdit visible, so
        ' double-clicking an empty grid does nothing.
        If cmdEdit.Visible = True Then cmdEdit_Click(cmdEdit, New System.EventArgs())

    End Sub

    Private Sub gridViewer_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles gridViewer.KeyDown

        ' The Delete key goes through the same handler as the delete button.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then cmdDel_Click(cmdDel, New System.EventArgs())

    End Sub

    Private Sub gridViewer_SelChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridViewer.SelChange
        ' Selection changes reuse the click logic, so moving through the grid with the keyboard
        ' updates the edit button too.
        gridViewer_Click(gridViewer, New System.EventArgs())
    End Sub

    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        Compatibility.VB6.ShowForm(frmAbout, 1, Me)
    End Sub

    Public Sub mnuBackup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBackup.Click
        backup_common()
    End Sub

    Public Sub mnuDnldUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDnldUpdate.Click
        OpenWebSite(Handle.ToInt32, "www.quareno.example/autofile/download.html")
    End Sub

    ''' <summary>
    ''' After the modal master-list editor closes, every list is reloaded so any edits show up, then
    ''' the mode is cleared and saveMode reset so no half-finished entry stays open.
    ''' </summary>
    Public Sub mnuEditMaster_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditMaster.Click
        frmEditMaster.ShowDialog()
        load_vehicles()
        load_fuel()
        load_pmt()
        load_cat()
        load_vendor()
        load_dest()
        load_for()
        load_why()
        load_services()
        ChangeMode("Clear")
        saveMode = ""
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        ' Closing the form runs FormClosing (the unsaved-changes prompt) and FormClosed (the last
        ' vehicle and the window position), which Mono's Application.Exit skips.
        Me.Close()
    End Sub

End Class
