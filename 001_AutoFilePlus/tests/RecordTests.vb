Imports Mono.Data.Sqlite
Imports AutoFilePlus

''' <summary>
''' The record jobs of the main window: the views of a vehicle's fuel, trip, service, reminder and
''' memo records, and adding, editing and deleting them from the toolbar and the grid.
''' </summary>
Public Class RecordTests
    ''' <summary>
    ''' The fuel grid keeps each record's key in column 8 and its economy in column 4. Rows are
    ''' found by key, and a Delete key press on the grid removes the selected record.
    ''' </summary>
    <Fact>
    Public Sub FuelViewListsEconomyOverPartialFillsAndDeletesTheSelectedRow()
        Run(Sub(f)
                Dim veh As String = Sedan(f)
                ' A partial fill (85 mi, 3 gal) and the full one after it (60 mi, 2 gal) share 145 / 5.
                Dim part As String = veh & "-9977579.920250220", full As String = veh & "-9977519.920250301"
                ' The argument after the trip is 0 here and 1 in the next call. It is the only
                ' difference between the two records, and it makes the pair pool their economy.
                save_fuel("add", 0, 0, part, "20250220", "22420", "85", "0", "3", "9", "3", "", "Regular", "Corner Gas", "Cash", "Commute", "Personal", "")
                save_fuel("add", 0, 0, full, "20250301", "22480", "60", "1", "2", "6", "3", "", "Regular", "Corner Gas", "Cash", "Commute", "Personal", "")
                Try
                    f.cmdFuel.PerformClick()
                    Assert.Equal("Fuel Records:", f.lblGridTitle.Text)
                    Assert.Equal("29.0", f.gridViewer(Pick(f, 8, part), 4))
                    Assert.Equal("29.0", f.gridViewer(Pick(f, 8, full), 4))
                    Assert.Equal("29.3", f.gridViewer(Pick(f, 8, veh & "-9977664.920250202"), 4)) ' 325 mi / 11.1 gal
                    Pick(f, 8, part)
                    ' OnKeyDown is protected, so a Delete key press is raised on the grid by
                    ' reflection.
                    Raise(f.gridViewer, "KeyDown", New KeyEventArgs(Keys.Delete))
                    ' After the delete the refreshed view no longer lists the key, so Pick returns
                    ' 0.
                    Assert.Equal(0, Pick(f, 8, part))
                    Assert.Empty(Recs("AutoFileFuel", part))
                    ' Deleting the partial fill leaves the full fill after it in place.
                    Assert.Single(Recs("AutoFileFuel", full))
                Finally
                    ' Purge also removes rows marked deleted. Re-showing the fuel view leaves the
                    ' grid as later tests expect it.
                    Purge("AutoFileFuel", part, full)
                    f.cmdFuel.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub EditingAFuelOdometerReKeysTheRecord()
        Run(Sub(f)
                Dim veh As String = Sedan(f)
                ' Moving the odometer from 22410 to 22420 changes the key from 9977589.9 to
                ' 9977579.9.
                Dim old As String = veh & "-9977589.920250215", nu As String = veh & "-9977579.920250215"
                save_fuel("add", 0, 0, old, "20250215", "22410", "75", "1", "3", "9", "3", "", "Regular", "Corner Gas", "Cash", "Commute", "Personal", "RecTest")
                Try
                    f.cmdFuel.PerformClick()
                    Pick(f, 8, old)
                    ' A double-click on the selected row opens the record for editing.
                    Raise(f.gridViewer, "DoubleClick", EventArgs.Empty)
                    f.txtFuelOdo.Text = "022420"
                    f.cmdNewSave.PerformClick()
                    Assert.Empty(Recs("AutoFileFuel", old))
                    Dim r As Object() = Recs("AutoFileFuel", nu).Single()
                    ' Column 4 holds the odometer and column 16 the notes, which must carry over
                    ' to the re-keyed row.
                    Assert.Equal({"22420", "RecTest"}, {CStr(r(4)), r(16)})
                    Assert.NotEqual(0, Pick(f, 8, nu))
                Finally
                    Purge("AutoFileFuel", old, nu)
                    f.cmdFuel.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub EditingATripsNotesUpdatesItInPlace()
        Run(Sub(f)
                ' The trip key is the vehicle ID, 9999999.9 - 22300 = 9977699.9, then the start
                ' date and start time.
                Dim key As String = Sedan(f) & "-9977699.92025022007:00"
                save_trip("add", 0, 0, key, "20250220", "07:00", "20250221", "18:30", "35:30", "22300", "22340", "40", "Lake Cabin", "Personal", "Personal", "Vacation", "")
                Try
                    f.cmdTrip.PerformClick()
                    Pick(f, 6, key)
                    f.cmdEdit.PerformClick()
                    f.txtTripNotes.Text = "RecTest notes"
                    f.cmdNewSave.PerformClick()
                    ' The same row, marked changed, with only its notes new.
                    Dim r As Object() = Recs("AutoFileTrip", key).Single()
                    ' Column 1 is the record status and column 8 the start odometer; both are
                    ' numbers, hence CStr.
                    Assert.Equal({"4", "20250220", "07:00", "20250221", "18:30", "35:30", "22300", "RecTest notes"},
                                 {CStr(r(1)), r(3), r(4), r(5), r(6), r(7), CStr(r(8)), r(15)})
                Finally
                    Purge("AutoFileTrip", key)
                    f.cmdTrip.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TripsAddedFromTheToolbarComputeTheDistanceOrTheEndOdometer()
        Run(Sub(f)
                Dim veh As String = Sedan(f)
                Dim first As String = veh & "-9977599.92025030108:00", second As String = veh & "-9977577.92025030209:00"
                ' Starts a new trip, sets its start date and time, picks sample list entries, lets
                ' fill set the odometer fields, then saves.
                Dim add As Action(Of Date, Action) = Sub(d, fill)
                                                         f.cmdAdd.PerformClick()
                                                         f.dtTripStartDate.Value = d
                                                         f.dtTripStartTime.Value = d
                                                         SetLists(f.cboTripDest, "Lake Cabin", f.cboTripCat, "Personal", f.cboTripFor, "Personal", f.cboTripWhy, "Vacation")
                                                         fill()
                                                         f.cmdNewSave.PerformClick()
                                                     End Sub
                Try
                    f.cmdTrip.PerformClick()
                    add(#3/1/2025 8:00:00 AM#, Sub()
                                                   f.txtTripStartOdo.Text = "022400"
                                                   f.txtTripEndOdo.Text = "022422"
                                               End Sub)
                    ' Columns 8 to 10 hold start odometer, end odometer and distance. The distance
                    ' is 22422 - 22400 = 22.
                    Assert.Equal({"22400", "22422", "22"}, Recs("AutoFileTrip", first).Single().Skip(8).Take(3).Select(Function(v) CStr(v)))
                    ' The next trip starts where that one ended; its distance gives the end.
                    add(#3/2/2025 9:00:00 AM#, Sub() f.txtTripDist.Text = "45")
                    ' The end is 22422 + 45 = 22467, and the key begins 9999999.9 - 22422 =
                    ' 9977577.9.
                    Assert.Equal({"22422", "22467", "45"}, Recs("AutoFileTrip", second).Single().Skip(8).Take(3).Select(Function(v) CStr(v)))
                Finally
                    Purge("AutoFileTrip", first, second)
                    f.cmdFuel.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub RemindersEditKeepsTheKeyAndTheToolbarAddsAndDeletesThem()
        Run(Sub(f)
                Dim veh As String = Sedan(f)
                ' A reminder without a date, like the sample ones; then a date-only one.
                Dim key As String = veh & "~031000", added As String = veh & "~00000020260401"
                save_service_rem("add", 0, 0, key, "RecTest Belt", "", "31000")
                Try
                    f.cmdService.PerformClick()
                    f.cmdServiceList.PerformClick()
                    Pick(f, 3, key)
                    f.cmdEdit.PerformClick()
                    f.cboServiceRem.Text = "RecTest Hoses"
                    f.cmdNewSave.PerformClick()
                    Dim r As Object() = Recs("AutoFileSRem", key).Single()
                    ' The edit keeps the same key, marks the row status 4, and changes only the
                    ' service name. The date stays empty and the odometer stays 31000.
                    Assert.Equal({"4", "RecTest Hoses", "", "31000"}, {CStr(r(1)), r(3), r(4), CStr(r(5))})

                    f.cmdAdd.PerformClick()
                    f.cboServiceRem.Text = "RecTest Wipers"
                    ' Turning off the distance and turning on the date produces the key with a
                    ' zero odometer and the date 20260401.
                    f.chkServiceRemDist.Checked = False
                    f.chkServiceRemDate.Checked = True
                    f.dtServiceRemDate.Value = New Date(2026, 4, 1)
                    f.cmdNewSave.PerformClick()
                    r = Recs("AutoFileSRem", added).Single()
                    Assert.Equal({"RecTest Wipers", "20260401", "0"}, {r(3), r(4), CStr(r(5))})
                    Pick(f, 3, added)
                    ' The toolbar delete shows no message box, since Run fails the test on any
                    ' message.
                    f.cmdDel.PerformClick()
                    Assert.Equal(0, Pick(f, 3, added))
                    Assert.Empty(Recs("AutoFileSRem", added))
                Finally
                    Purge("AutoFileSRem", key, added)
                    f.cmdFuel.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub MemoAddedRenamedAndDeletedFromTheToolbar()
        Run(Sub(f)
                Try
                    f.cmdMemo.PerformClick()
                    f.cmdAdd.PerformClick()
                    f.txtMemoTitle.Text = "RecTest memo"
                    f.txtMemoNotes.Text = "Spare key in the drawer."
                    f.cmdNewSave.PerformClick()
                    Pick(f, 2, "RecTest memo")
                    f.cmdEdit.PerformClick()
                    f.txtMemoTitle.Text = "RecTest keys"
                    f.cmdNewSave.PerformClick()
                    ' Memos are keyed by their title, so renaming one leaves no row under the old
                    ' title.
                    Assert.Empty(Recs("AutoFileMemo", "RecTest memo"))
                    ' Column 3 of a memo row holds its notes.
                    Assert.Equal("Spare key in the drawer.", Recs("AutoFileMemo", "RecTest keys").Single()(3))
                    Pick(f, 2, "RecTest keys")
                    f.cmdDel.PerformClick()
                    Assert.Equal(0, Pick(f, 2, "RecTest keys"))
                    Assert.Empty(Recs("AutoFileMemo", "RecTest keys"))
                Finally
                    Purge("AutoFileMemo", "RecTest memo", "RecTest keys")
                    f.cmdFuel.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AddingAFuelRecordFromTheToolbarSavesAndListsIt()
        Run(Sub(f)
                ' The key holds the odometer inverted by VB6.Format: 9999999.9 - 22460.
                Dim key As String = Sedan(f) & "-9977539.920250305"
                Try
                    f.cmdFuel.PerformClick()
                    f.cmdAdd.PerformClick()
                    f.dtFuelDate.Value = New Date(2025, 3, 5)
                    f.txtFuelOdo.Text = "022460"
                    f.txtFuelTrip.Text = "125"
                    f.txtFuelQty.Text = "5.5"
                    f.txtFuelCost.Text = "17.05"
                    SetLists(f.cboFuelGrade, "Regular", f.cboFuelVendor, "Corner Gas", f.cboFuelPmtType, "Cash", f.cboFuelCategory, "Commute", f.cboFuelFor, "Personal")
                    f.cmdNewSave.PerformClick()
                    Dim row As Integer = Pick(f, 8, key)
                    ' The economy is 125 / 5.5 = 22.727, shown as 22.7. The price is 17.05 / 5.5 =
                    ' 3.1, shown to three places as 3.100.
                    Assert.Equal({"03/05/25", "022460", "125", "5.5", "22.7", "17.05", "3.100"},
                                 Enumerable.Range(0, 7).Select(Function(c) CStr(f.gridViewer(row, c))).ToArray())
                Finally
                    Purge("AutoFileFuel", key)
                    f.cmdFuel.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AddingAServiceReschedulesItsReminder()
        Run(Sub(f)
                Dim veh As String = Sedan(f)
                ' Inspections fall due 12 months on, counted from the previous due date.
                Dim first As String = veh & "-9977499.920250301inspection", second As String = veh & "-9977499.920250610inspection"
                ' Due1 is 12 months after 2025-03-01. Due2 is 20260301 plus 12 months, not
                ' 20260610 plus 12.
                Dim due1 As String = veh & "~00000020260301inspection", due2 As String = veh & "~00000020270301inspection"
                Dim add As Action(Of Date) = Sub(d)
                                                 f.cmdAdd.PerformClick()
                                                 f.cboService.Text = "Inspection"
                                                 f.dtServiceDate.Value = d
                                                 f.txtServOdo.Text = "022500"
                                                 SetLists(f.cboServiceCat, "Maintenance", f.cboServiceVend, "Quick Lube", f.cboServicePmt, "Cash")
                                                 f.cmdNewSave.PerformClick()
                                             End Sub
                Try
                    f.cmdService.PerformClick()
                    add(New Date(2025, 3, 1))
                    Assert.Single(Recs("AutoFileSRem", due1))
                    ' The user looks the record over first (Edit, Cancel), then adds the next one.
                    Pick(f, 5, first)
                    f.cmdEdit.PerformClick()
                    f.cmdNewCancel.PerformClick()
                    add(New Date(2025, 6, 10))
                    Assert.Single(Recs("AutoFileSDat", first))
                    Assert.Single(Recs("AutoFileSDat", second))
                    ' The old reminder is replaced, not kept alongside the new one.
                    Assert.Empty(Recs("AutoFileSRem", due1))
                    Assert.Equal("20270301", Recs("AutoFileSRem", due2).Single()(4))
                Finally
                    Purge("AutoFileSDat", first, second)
                    Purge("AutoFileSRem", due1, due2)
                    f.cmdFuel.PerformClick()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub AWeekIntervalDatesTheReminderSevenDaysOn()
        Run(Sub(f)
                Dim veh As String = Sedan(f)
                ' A one-week interval from 20250310 gives the due date 20250317.
                Dim svc As String = veh & "-9977499.920250310rectest wash", due As String = veh & "~00000020250317rectest wash"
                ' Saves this vehicle's own interval for the service under the key ID~name, with a
                ' unit of weeks, so the reminder is dated rather than counted in miles.
                save_service_veh("add", 0, 0, veh & "~RecTest Wash", "0", "", "1", "1", "weeks", "actual", "")
                Try
                    f.cmdService.PerformClick()
                    f.cmdAdd.PerformClick()
                    f.cboService.Text = "RecTest Wash"
                    f.dtServiceDate.Value = New Date(2025, 3, 10)
                    f.txtServOdo.Text = "022500"
                    ' An amount that is not a number yet, such as a lone minus sign, counts as zero.
                    f.txtServParts.Text = "40"
                    f.txtServLabor.Text = "-"
                    ' The lone minus sign counts as zero, so the total is 40 + 0 = 40.00.
                    Assert.Equal("40.00", f.txtServTotal.Text)
                    ' The labor box is emptied before saving so the record holds no stray sign.
                    f.txtServLabor.Text = ""
                    SetLists(f.cboServiceCat, "Maintenance", f.cboServiceVend, "Quick Lube", f.cboServicePmt, "Cash")
                    f.cmdNewSave.PerformClick()
                    Assert.Single(Recs("AutoFileSDat", svc))
                    Assert.Equal("20250317", Recs("AutoFileSRem", due).Single()(4))
                Finally
                    Purge("AutoFileSDat", svc)
                    Purge("AutoFileSRem", due)
                    ' The vehicle's own interval is removed too, so later tests see only the
                    ' sample services.
                    Purge("AutoFileSVeh", veh & "~RecTest Wash")
                    f.cmdFuel.PerformClick()
                End Try
            End Sub)
    End Sub

    ' A record that cannot be loaded (a NULL note from the handheld) shows the error and leaves no
    ' reader open; nor do deletes of a key or record id that is gone.
    <Fact>
    Public Sub FailedLoadsAndDeletesOfMissingRowsLeaveNoReaderOpen()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   Dim key As String = Sedan(f) & "-9977579.920250220"
                   save_fuel("add", 0, 0, key, "20250220", "22420", "85", "1", "3", "9", "3", "", "Regular", "Corner Gas", "Cash", "Commute", "Personal", "")
                   ' The NULL is written straight through SQL because save_fuel only takes
                   ' strings.
                   Modal.Value("UPDATE AutoFileFuel SET Notes=NULL WHERE [Key]=?", key)
                   ' The reader count before the failures must match the count after them.
                   Dim open As Integer = con.Readers.Count
                   Try
                       f.cmdFuel.PerformClick()
                       Pick(f, 8, key)
                       Raise(f.gridViewer, "DoubleClick", EventArgs.Empty)
                       Assert.StartsWith("Error in: ShowFields", Ui.Messages.Last())
                       ' Cancel leaves the edit state that the failed load opened.
                       f.cmdNewCancel.PerformClick()
                       ' The deletes name a title, a key and a record number that are not in their
                       ' tables, and none of them may leave a reader open.
                       delete_record("RecTest gone", "AutoFileMemo")
                       delete_index("RecTest gone", "AutoFileCat")
                       delete_record_bynum("987654", "AutoFileOil")
                       Assert.Equal(open, con.Readers.Count)
                   Finally
                       Purge("AutoFileFuel", key)
                       f.cmdFuel.PerformClick()
                   End Try
               End Sub)
    End Sub

    ' Runs body on the program's thread; the record jobs show no message box on the way, and close
    ' the readers they open on the shared connection.
    Private Shared Sub Run(ByVal body As Action(Of MainForm))
        Dim f As MainForm = Ui.Main()
        ' These baselines let Run check afterwards that body showed no message and closed every
        ' reader it opened.
        Dim seen As Integer = Ui.Messages.Count, open As Integer = con.Readers.Count
        Ui.Run(Sub() body(f))
        Assert.Empty(Ui.Messages.Skip(seen))
        Assert.Equal(open, con.Readers.Count)
    End Sub

    ' Shows the sample vehicle and returns its ID, the start of its records' keys.
    Private Shared Function Sedan(ByVal f As MainForm) As String
        ' lstKeys runs parallel to cboVehicles, so the same index gives the vehicle's ID.
        f.cboVehicles.SelectedIndex = f.cboVehicles.Items.IndexOf("Family Sedan")
        Return f.lstKeys.Items(f.cboVehicles.SelectedIndex).ToString
    End Function

    ' Selects the grid row whose column col holds value, as a click does; 0 when none does.
    Private Shared Function Pick(ByVal f As MainForm, ByVal col As Integer, ByVal value As String) As Integer
        Dim g As DataGridView = f.gridViewer
        ' The indexer counts the header as row 0, while Rows starts at the first record, hence r -
        ' 1.
        For r As Integer = 1 To f.gridViewer.Rows.Count - 1
            If CStr(f.gridViewer(r, col)) = value Then
                ' Setting CurrentCell selects the row just as a click on it would.
                g.CurrentCell = g.Rows(r - 1).Cells(0)
                Return r
            End If
        Next
        Return 0
    End Function

    ' Raises a grid event as a key press or double-click would (the handlers are private).
    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' OnKeyDown and OnDoubleClick are protected members of Control, so they are found and
        ' invoked by reflection.
        GetType(Control).GetMethod("On" & name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ' Fills combo boxes (pairs of box and text) with entries of the sample master lists.
    Private Shared Sub SetLists(ByVal ParamArray pairs() As Object)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            ' Setting Text enters the value as a user would type it, rather than choosing an item
            ' by index.
            CType(pairs(i), ComboBox).Text = pairs(i + 1)
        Next
    End Sub

    ' The rows the program reads (REC_STATUS <> 2) with this key; memos are keyed by title.
    Private Shared Function Recs(ByVal table As String, ByVal key As String) As List(Of Object())
        ' The table name is joined into the SQL and the key is passed as a parameter. Rows with
        ' status 2 are left out.
        Dim c As New SqliteCommand("SELECT * FROM " & table & " WHERE REC_STATUS <> 2 AND " & If(table = "AutoFileMemo", "[Title]", "[Key]") & "=?", con.Db)
        c.Parameters.Add(New SqliteParameter With {.Value = key})
        Dim l As New List(Of Object())
        Using rd As SqliteDataReader = c.ExecuteReader()
            Do While rd.Read()
                ' The array is sized to the column count and GetValues fills it in column order,
                ' so indexes such as r(3) follow the table's columns.
                Dim v(rd.FieldCount - 1) As Object
                rd.GetValues(v)
                l.Add(v)
            Loop
        End Using
        Return l
    End Function

    ' Removes the rows a test made, deleted ones included.
    Private Shared Sub Purge(ByVal table As String, ByVal ParamArray keys() As String)
        For Each k As String In keys
            ' No status filter is applied, so rows already marked deleted are removed along with
            ' the rest.
            Dim c As New SqliteCommand("DELETE FROM " & table & " WHERE " & If(table = "AutoFileMemo", "[Title]", "[Key]") & "=?", con.Db)
            c.Parameters.Add(New SqliteParameter With {.Value = k})
            c.ExecuteNonQuery()
        Next
    End Sub
End Class
