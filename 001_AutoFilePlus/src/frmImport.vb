' Imports vehicle records into the application's tables from either a delimited text file or a
' folder of .cdb export files, using a form where the user picks the file, record type, column
' order and units. For text files, cmdImport_Click reads each line through ParseImportLine and
' copies the columns into the shared imp_data slots by matching the chosen field names against
' dbFuel, dbTrip, dbSDat or dbMemo. It then passes the row to EndAddCSV, which normalises dates
' and units, builds the record key and calls the matching save routine. For .cdb files a fixed
' chain of import_cdb_* routines each parses its own file into imp_data and saves every row. Each
' record starts with StartAdd clearing imp_data, rec_count and lblNum show progress, and the form
' settings are written to the INI file on import and read back on load.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmImport
    Inherits System.Windows.Forms.Form

    Private imp_obj As Object

    Private imp_line, imp_text, imp_key As String

    ''' <summary>
    ''' Per-record working buffer shared by every import routine; slot i holds the value for row i
    ''' of the active field table, and for fuel, trip and service rows slot 1 is overwritten with
    ''' the generated key. Slot 0 is used only by the service-type import, and no save call reads a
    ''' slot past 15.
    ''' </summary>
    Private imp_data(25) As String

    ''' <summary>
    ''' Column 4 value of the fuel row read just before the current one during the trip pass after a
    ''' fuel import; 0 means no earlier row has been seen yet.
    ''' </summary>
    Private last_odo As Single

    ''' <summary>
    ''' Records processed by the current import step, shown in lblNum; each import_cdb_* routine
    ''' resets it to 0, while the text import only adds to it.
    ''' </summary>
    Private rec_count As Integer

    ''' <summary>
    ''' Called before each record is parsed so values from the previous line cannot carry over;
    ''' slots 0 and 25 are left as they are, which is why the routines below still turn Nothing into
    ''' an empty string.
    ''' </summary>
    Public Sub StartAdd()

        imp_key = ""

        For i As Integer = 1 To 24
            imp_data(i) = ""
        Next i

    End Sub

    ''' <summary>
    ''' Turns a date of the form part/part/year into an eight-digit year, month, day string. Dashes
    ''' and dots count as slashes, the text after the last slash is the year, with "20" put in front
    ''' when it is shorter than four characters, and cboDateFmt decides which remaining part is the
    ''' month. Because imp_date is ByRef, the caller's string is cut down too. Example with index 0:
    ''' "3-7-24" gives "2024", then "03", then "07", returning "20240307".
    ''' </summary>
    Public Function import_fmt_date(ByRef imp_date As String) As String

        Dim fmt_date As String
        Dim f_slash As Integer

        imp_date = imp_date.Replace("-", "/")
        imp_date = imp_date.Replace(".", "/")

        ' InStrRev is 1-based, so using its result as a 0-based Substring start begins just after
        ' the slash.
        f_slash = InStrRev(imp_date, "/")
        fmt_date = imp_date.Substring(f_slash, imp_date.Length - f_slash)
        If fmt_date.Length < 4 Then fmt_date = "20" & fmt_date
        ' Keeps only the two parts before the year. A date with fewer than two separators makes a
        ' Substring length negative here or just below, and the exception ends up in EndAddCSV's
        ' Catch.
        imp_date = imp_date.Substring(0, f_slash - 1)
        f_slash = InStr(1, imp_date, "/")
        ' Index 0 reads the first part as the month and the second as the day; any other index
        ' reads them the other way round.
        If cboDateFmt.SelectedIndex = 0 Then
            fmt_date = fmt_date & Format(Val(imp_date.Substring(0, f_slash - 1)), "00")
            imp_date = imp_date.Substring(f_slash, imp_date.Length - f_slash)
        Else
            fmt_date = fmt_date & Format(Val(imp_date.Substring(f_slash, imp_date.Length - f_slash)), "00")
            imp_date = imp_date.Substring(0, f_slash - 1)
        End If
        ' The "00" format pads one-digit parts, so "7" becomes "07"; Val turns non-numeric text
        ' into 0.
        fmt_date = fmt_date & Format(Val(imp_date), "00")

        import_fmt_date = fmt_date

    End Function

    ''' <summary>
    ''' Finishes one text-file row held in imp_data. It picks the branch for the record type in
    ''' cboImport, fixes dates, money signs and units, builds the key from cboVehicles.Tag, and
    ''' saves the record. The Tag must already have been set by the vehicle lookup in
    ''' cmdImport_Click. Any exception is reported through ShowError and swallowed, so the calling
    ''' loop goes on with the next line.
    ''' </summary>
    Public Sub EndAddCSV()

        Try

            Dim imp_num As Integer
            Dim odo As Single

            If cboImport.SelectedIndex = 0 Then
                'Fuel
                If imp_data(3) <> "" Then

                    ' Fuel rows without slot 3, the value later read as odo, are not saved. The
                    ' loop starts at 2, but the inner test limits dollar-sign removal to slots 3
                    ' to 8, so the date in slot 2 is untouched.
                    For imp_num = 2 To 8

                        If imp_num > 2 And imp_num < 9 Then
                            If imp_data(imp_num) <> "" Then
                                imp_data(imp_num) = Replace(imp_data(imp_num), "$", "")
                            End If
                        End If

                    Next imp_num

                    ' The date becomes yyyymmdd here because the key built below contains it.
                    imp_data(2) = import_fmt_date(imp_data(2))

                    ' Fills whichever of slots 7 and 8 is missing from the other and slot 6: slot
                    ' 8 = slot 7 / slot 6, or slot 7 = slot 8 × slot 6. Example: slot 6 = 10 and
                    ' slot 7 = 35.5 with slot 8 empty gives slot 8 = "3.55". This runs before the
                    ' volume conversion, so both figures are in the file's own units.
                    If Val(imp_data(6)) > 0 And Val(imp_data(7)) > 0 And Val(imp_data(8)) = 0 Then
                        imp_data(8) = Format(Val(imp_data(7)) / Val(imp_data(6)), "0.###")
                    ElseIf Val(imp_data(6)) > 0 And Val(imp_data(8)) > 0 And Val(imp_data(7)) = 0 Then
                        imp_data(7) = Format(Val(imp_data(8)) * Val(imp_data(6)), "0.###")
                    End If

                    ' Only the exact text "km" divides slots 3 and 4 by m2km; any other choice
                    ' stores them as read.
                    If cboDistance.Text = "km" Then
                        imp_data(3) = Val(imp_data(3)) / m2km
                        imp_data(4) = Val(imp_data(4)) / m2km
                    End If

                    ' Only slot 6 is converted for volume; slots 7 and 8 keep the values worked
                    ' out above.
                    If cboVolume.Text = "UK gal" Then
                        imp_data(6) = Val(imp_data(6)) / usg2ukg
                    ElseIf cboVolume.Text = "Liters" Then
                        imp_data(6) = Val(imp_data(6)) / usg2l
                    End If

                    ' CSng throws on non-numeric text, and the Catch then reports the row and
                    ' skips it.
                    odo = CSng(imp_data(3))
                    ' The key is the vehicle ID from cboVehicles.Tag, a dash, invOdo of the
                    ' odometer value and the yyyymmdd date, so rows with the same vehicle,
                    ' odometer and date produce the same key.
                    imp_data(1) = cboVehicles.Tag.ToString & "-" & invOdo(odo) & imp_data(2)

                    ' Any slot still Nothing is turned into an empty string before the values
                    ' reach save_fuel.
                    For imp_num = 0 To 24
                        If imp_data(imp_num) Is Nothing Then imp_data(imp_num) = ""
                    Next imp_num

                    ' Slots 1 to 15 are passed in order after the fixed "add", 0 and 8 that every
                    ' save call in this class uses.
                    save_fuel("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8), imp_data(9), imp_data(10), imp_data(11), imp_data(12), imp_data(13), imp_data(14), imp_data(15))

                End If
            ElseIf cboImport.SelectedIndex = 1 Then
                'Trip
                If imp_data(4) <> "" Then

                    ' Trip rows need slot 4, which becomes odo below; the date in slot 2 is
                    ' normalised first.
                    imp_data(2) = import_fmt_date(imp_data(2))

                    ' Empty slots 5 and 6 become "0" so the numeric conversions below have
                    ' something to convert.
                    If imp_data(5) = "" Then imp_data(5) = "0"
                    If imp_data(6) = "" Then imp_data(6) = "0"

                    ' Dividing a String by m2km relies on Option Strict Off converting the text to
                    ' a number. The Else branch runs the text through CDbl and back so it is
                    ' stored in the same numeric form. Non-numeric text throws in either branch,
                    ' and the Catch skips the row.
                    If cboDistance.Text = "km" Then
                        imp_data(4) = imp_data(4) / m2km
                        imp_data(5) = imp_data(5) / m2km
                        imp_data(6) = imp_data(6) / m2km
                    Else
                        imp_data(4) = CStr(CDbl(imp_data(4)))
                        imp_data(5) = CStr(CDbl(imp_data(5)))
                        imp_data(6) = CStr(CDbl(imp_data(6)))
                    End If

                    ' When slot 6 is zero and slot 5 exceeds slot 4, slot 6 becomes their
                    ' difference: slot 4 = 1000 and slot 5 = 1250 give 250.
                    If Val(imp_data(6)) = 0 And Val(imp_data(5)) > Val(imp_data(4)) Then
                        imp_data(6) = Val(imp_data(5)) - Val(imp_data(4))
                    End If

                    odo = CSng(imp_data(4))
                    ' Trip keys also append slot 3 after the date, so two trips with the same
                    ' odometer value and date can still differ by that field.
                    imp_data(1) = cboVehicles.Tag.ToString & "-" & invOdo(odo) & imp_data(2) & imp_data(3)

                    ' Slots 2 and 3 are each passed twice, with a literal "0" before slots 4 to
                    ' 11.
                    save_trip("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(2), imp_data(3), "0", imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8), imp_data(9), imp_data(10), imp_data(11))

                End If
            ElseIf cboImport.SelectedIndex = 2 Then
                'Service
                If imp_data(4) <> "" Then

                    ' Service rows keep their date in slot 3 rather than slot 2, and they need
                    ' slot 4, which becomes odo.
                    imp_data(3) = import_fmt_date(imp_data(3))

                    If cboDistance.Text = "km" Then
                        ' Only slot 4 is converted for service rows; no volume field is involved.
                        imp_data(4) = imp_data(4) / m2km
                    End If

                    odo = CSng(imp_data(4))
                    ' Service keys put the date before slot 2, the reverse of the order in trip
                    ' keys.
                    imp_data(1) = cboVehicles.Tag.ToString & "-" & invOdo(odo) & imp_data(3) & imp_data(2)

                    save_service("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8), imp_data(9), imp_data(10), imp_data(11), imp_data(12), imp_data(13), imp_data(14))

                End If
            ElseIf cboImport.SelectedIndex = 3 Then
                'Memo
                If imp_data(1) <> "" Or imp_data(2) <> "" Then

                    ' A memo needs either slot filled. When slot 1 is empty and slot 2 is longer
                    ' than 50 characters, the first 50 characters of slot 2 fill slot 1; a shorter
                    ' slot 2 leaves slot 1 empty. Memos are saved without a vehicle key.
                    If imp_data(1) = "" Then
                        If imp_data(2).Length > 50 Then
                            imp_data(1) = imp_data(2).Substring(0, 50)
                        End If
                    End If

                    save_memo("add", 0, 8, imp_data(1), imp_data(2))

                End If

            End If

            ' The count rises once per call, including rows whose required slot was empty and so
            ' were not saved; an exception above skips it.
            rec_count = rec_count + 1
            lblNum.Text = Str(rec_count)
            lblNum.Refresh()

        Catch ex As Exception
            ShowError(ex, "frmImport_EndAdd")

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the available field list for the chosen record type and clears the selected fields,
    ''' since names from another table would not match. "IGNORE field" is always entry 0 and matches
    ''' no table row unless one carries that name, so a column mapped to it is parsed and dropped.
    ''' Row 0 of each table holds the row count in column 0. Fuel, trip and service lists start at
    ''' row 2 because slot 1 is replaced by the generated key, while memo lists start at row 1.
    ''' </summary>
    Private Sub CboImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboImport.TextChanged

        Dim i As Integer
        lstFieldsAvailable.Items.Clear()
        lstFieldsSelected.Items.Clear()
        lstFieldsAvailable.Items.Add("IGNORE field")
        If cboImport.SelectedIndex = 0 Then
            'Fuel
            For i = 2 To dbFuel(0, 0)
                lstFieldsAvailable.Items.Add(dbFuel(i, 0))
            Next i
        ElseIf cboImport.SelectedIndex = 1 Then
            'Trip
            For i = 2 To dbTrip(0, 0)
                lstFieldsAvailable.Items.Add(dbTrip(i, 0))
            Next i
        ElseIf cboImport.SelectedIndex = 2 Then
            'Service
            For i = 2 To dbSDat(0, 0)
                lstFieldsAvailable.Items.Add(dbSDat(i, 0))
            Next i
        ElseIf cboImport.SelectedIndex = 3 Then
            'Memo
            For i = 1 To dbMemo(0, 0)
                lstFieldsAvailable.Items.Add(dbMemo(i, 0))
            Next i
        End If

        ' Memos are saved without the vehicle key, so the vehicle picker is hidden for them.
        If cboImport.SelectedIndex = 3 Then
            cboVehicles.Visible = False
            lblDataFor.Visible = False
        Else
            cboVehicles.Visible = True
            lblDataFor.Visible = True
        End If

    End Sub

    Private Sub cboImport_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboImport.SelectedIndexChanged
        ' Routes selection changes through the same rebuild as text changes, so either event keeps
        ' the field lists in step with the record type.
        CboImport_Click(cboImport, New System.EventArgs())
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the file dialog in the folder of the last chosen file. The label is treated as a path
    ''' only when it contains a dot; the folder runs up to and including the last backslash, and a
    ''' label with no backslash gives an empty folder.
    ''' </summary>
    Private Sub cmdFileName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileName.Click
        Try

            Dim ReturnValue As System.Windows.Forms.DialogResult

            If VB.InStr(lblFilename.Text, ".") > 0 Then
                OpenFileDialog1.InitialDirectory = lblFilename.Text.Substring(0, VB.InStrRev(lblFilename.Text, "\"))
            End If

            OpenFileDialog1.FileName = ""
            ' FilterIndex is 1-based. The old-format option picks the first filter, the CSV option
            ' picks the second, and 0 is left when neither is checked.
            OpenFileDialog1.FilterIndex = 0
            If optFormatOldVersion.Checked Then OpenFileDialog1.FilterIndex = 1
            If optFormatCSV.Checked Then OpenFileDialog1.FilterIndex = 2
            ReturnValue = OpenFileDialog1.ShowDialog

            ' Any result other than Cancel stores the chosen name; lblFilename is what
            ' cmdImport_Click later checks and saves.
            If ReturnValue <> System.Windows.Forms.DialogResult.Cancel Then
                lblFilename.Text = OpenFileDialog1.FileName
            End If

        Catch ex As Exception
            ShowError(ex, "cmdFileName_Click")

        End Try

    End Sub

    ''' <summary>
    ''' Runs the whole import. It checks the file and saves every form setting to the INI file. It
    ''' then either chains the .cdb importers or parses the text file line by line into EndAddCSV. A
    ''' fuel import ends with a pass that fills in trip distances. Because the Finally block closes
    ''' the form, every exit path ends with the form closed, including the validation messages.
    ''' </summary>
    Private Sub cmdImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdImport.Click

        Dim fNumber As Integer
        Dim iSel As Integer
        ' Holds the parsed columns of one line at indexes 0 to 24, so no more than 25 fields can
        ' be selected.
        Dim cSel() As String = New String(24) {}
        Dim field_idx As Integer
        Dim i As Integer
        Dim fName As String
        Dim DatDel As String
        Dim date_selected As Boolean
        Dim header_read As Boolean
        Dim oleCmd As System.Data.OleDb.OleDbCommand
        Dim oleDr As System.Data.OleDb.OleDbDataReader
        Dim sections, keyname, Setting As String
        Dim oleUpd As System.Data.OleDb.OleDbCommand
        Dim oleSqlUpd As String
        Dim num_upd As Integer
        Dim sFields As String

        Try

            fName = lblFilename.Text

            ' Exit Sub inside Try still runs Finally, so the form closes after this message.
            If Not My.Computer.FileSystem.FileExists(fName) Then
                MsgBox("A valid file has not been selected", MsgBoxStyle.OkOnly, "Bad File Selection")
                Exit Sub
            End If

            sections = "Main"
            keyname = "ImportFile"
            Setting = VB6.Format(fName, "")
            ' Settings are saved before any import work starts, so they persist even when a later
            ' check or the import itself fails.
            result = WriteINI(sections, keyname, Setting, INIfile)

            sFields = ""
            iSel = lstFieldsSelected.Items.Count
            For field_idx = 0 To iSel - 1
                ' Each field name is followed by "~~". frmImport_Load splits on that marker and
                ' drops the empty piece left after the last one.
                sFields = sFields & VB6.GetItemString(lstFieldsSelected, field_idx) & "~~"
            Next field_idx

            sections = "Main"
            keyname = "ImportFields"
            result = WriteINI(sections, keyname, sFields, INIfile)

            sections = "Main"
            keyname = "ImportHeaderRow"
            ' Formatting the CheckState with an empty format string gives its number as text,
            ' which Load casts back to a CheckState.
            Setting = Format(chkHeader.CheckState, "")
            result = WriteINI(sections, keyname, Setting, INIfile)

            sections = "Main"
            keyname = "ImportData"
            Setting = Format(cboImport.SelectedIndex, "")
            result = WriteINI(sections, keyname, Setting, INIfile)

            sections = "Main"
            keyname = "ImportDateFmt"
            Setting = Format(cboDateFmt.SelectedIndex, "")
            result = WriteINI(sections, keyname, Setting, INIfile)

            ' Only "tab" or "comma" is written; Load treats anything other than "comma" as tab.
            If optDLtab.Checked Then
                sections = "Main"
                keyname = "ImportDelim"
                Setting = "tab"
                result = WriteINI(sections, keyname, Setting, INIfile)
            Else
                sections = "Main"
                keyname = "ImportDelim"
                Setting = "comma"
                result = WriteINI(sections, keyname, Setting, INIfile)
            End If

            sections = "Main"
            keyname = "ImportDistance"
            Setting = Format(cboDistance.SelectedIndex, "")
            result = WriteINI(sections, keyname, Setting, INIfile)

            sections = "Main"
            keyname = "ImportVolume"
            Setting = Format(cboVolume.SelectedIndex, "")
            result = WriteINI(sections, keyname, Setting, INIfile)

            ' fNumber is taken before the branch so the Catch can close it if the text import
            ' fails.
            fNumber = FreeFile()

            If optFormatOldVersion.Checked Then
                'old CDB version

                cmdImport.Visible = False
                cmdFileName.Visible = False

                Dim new_path As String

                ' The user selects AutoFileVeh.cdb. Removing that name leaves its folder, and
                ' every other .cdb file is opened from that same folder.
                new_path = Replace(lblFilename.Text, "AutoFileVeh.cdb", "")
                ' Preferences are imported and reloaded through load_db_prefs before any data rows
                ' are read. A missing .cdb file makes FileOpen throw, which stops the chain at
                ' that step and goes to the Catch.
                import_cdb_prefs(new_path)
                load_db_prefs()
                ' Vehicles are imported before their fuel, trip and service records. The calls
                ' after that import the reminder, memo, service-type and list tables.
                import_cdb_veh(new_path)
                import_cdb_fuel(new_path)
                import_cdb_trip(new_path)
                import_cdb_service(new_path)
                import_cdb_service_rem(new_path)
                import_cdb_memo(new_path)
                import_cdb_service_type(new_path)
                import_cdb_service_veh(new_path)
                import_cdb_oil(new_path)
                import_cdb_ftype(new_path)
                import_cdb_vend(new_path)
                import_cdb_pmt(new_path)
                import_cdb_cat(new_path)
                import_cdb_for(new_path)
                import_cdb_dest(new_path)
                import_cdb_why(new_path)

            Else
                'New CSV version

                If iSel = 0 Then
                    MsgBox("A list of fields has not been selected", MsgBoxStyle.OkOnly, "No Fields Selected")
                    Exit Sub
                End If

                ' A Date or Start Date column is required for every type except memos, because
                ' EndAddCSV runs import_fmt_date on the date slot and puts the result in the key.
                date_selected = False
                For field_idx = 0 To iSel - 1
                    If VB6.GetItemString(lstFieldsSelected, field_idx) = "Date" Or VB6.GetItemString(lstFieldsSelected, field_idx) = "Start Date" Then
                        date_selected = True
                        Exit For
                    End If
                Next field_idx

                If Not date_selected And cboImport.SelectedIndex <> 3 Then
                    MsgBox("The Date field must be one of the fields imported.  Please check the fields to be imported and try again.", MsgBoxStyle.OkOnly, "Required Field")
                    Exit Sub
                End If

                cmdImport.Visible = False
                cmdFileName.Visible = False

                ' Looks up the chosen vehicle by name among rows whose REC_STATUS is not 2. Column
                ' 3 of the first match goes into cboVehicles.Tag, which prefixes every key built
                ' in EndAddCSV and the LIKE pattern used after a fuel import. The lookup also runs
                ' for memos.
                oleCmd = New System.Data.OleDb.OleDbCommand
                oleCmd.Connection = con
                oleCmd.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name=?"
                oleCmd.Parameters.AddWithValue("@Name", cboVehicles.Text)

                oleDr = oleCmd.ExecuteReader()

                If oleDr.HasRows Then
                    oleDr.Read()
                    cboVehicles.Tag = oleDr.Item(3).ToString
                Else
                    result = CInt(MsgBox("A valid vehicle was not selected." & CR & CR & "Please select a vehicle.", MsgBoxStyle.OkOnly))
                    cboVehicles.Focus()
                    oleDr.Close()
                    Exit Sub
                End If

                oleDr.Close()

                ' The file stays open on fNumber until FileClose below or in the Catch, and
                ' ParseImportLine reads from the same number.
                FileOpen(fNumber, fName, OpenMode.Input)

                If optDLcomma.Checked Then
                    DatDel = ","
                Else
                    DatDel = TB
                End If

                ' With the header box checked, the first line is parsed once and discarded so its
                ' titles are not imported.
                If chkHeader.CheckState = System.Windows.Forms.CheckState.Checked Then header_read = ParseImportLine(fNumber, cSel, iSel, DatDel)
                Do While Not EOF(fNumber)
                    ' ParseImportLine returns False for blank lines, which are skipped without
                    ' touching the counter.
                    If ParseImportLine(fNumber, cSel, iSel, DatDel) Then

                        Call StartAdd()
                        If cboImport.SelectedIndex = 0 Then
                            ' Fuel
                            imp_data(5) = "1"
                            ' Fuel rows start with slot 5 set to "1" so it has a value when no
                            ' column is mapped to it. Each selected entry, in list order, names
                            ' the file column at the same position. The entry is found in dbFuel
                            ' by name, and the column text goes to the slot with that row number,
                            ' cut to the length limit in column 2. Example: a 12-character value
                            ' for a row with a limit of 10 keeps its first 10 characters.
                            For field_idx = 0 To iSel - 1
                                For i = 1 To dbFuel(0, 0)
                                    If dbFuel(i, 0) = VB6.GetItemString(lstFieldsSelected, field_idx) Then
                                        If cSel(field_idx).Length > CInt(dbFuel(i, 2)) Then
                                            imp_data(i) = cSel(field_idx).Substring(0, CInt(dbFuel(i, 2)))
                                        Else
                                            imp_data(i) = cSel(field_idx)
                                        End If
                                        ' The two characters backslash and n in the file become
                                        ' CR, restoring line breaks inside a value.
                                        imp_data(i) = Replace(imp_data(i), "\n", CR)
                                        Exit For
                                    End If
                                Next i
                            Next field_idx
                        ElseIf cboImport.SelectedIndex = 1 Then
                            ' Trip
                            For field_idx = 0 To iSel - 1
                                ' Same column-to-slot mapping as for fuel, using the trip field
                                ' table and its length limits.
                                For i = 1 To dbTrip(0, 0)
                                    If dbTrip(i, 0) = VB6.GetItemString(lstFieldsSelected, field_idx) Then
                                        If cSel(field_idx).Length > CInt(dbTrip(i, 2)) Then
                                            imp_data(i) = cSel(field_idx).Substring(0, CInt(dbTrip(i, 2)))
                                        Else
                                            imp_data(i) = cSel(field_idx)
                                        End If
                                        imp_data(i) = Replace(imp_data(i), "\n", CR)
                                        Exit For
                                    End If
                                Next i
                            Next field_idx
                        ElseIf cboImport.SelectedIndex = 2 Then
                            ' Service
                            For field_idx = 0 To iSel - 1
                                ' Same mapping against the service field table.
                                For i = 1 To dbSDat(0, 0)
                                    If dbSDat(i, 0) = VB6.GetItemString(lstFieldsSelected, field_idx) Then
                                        If cSel(field_idx).Length > CInt(dbSDat(i, 2)) Then
                                            imp_data(i) = cSel(field_idx).Substring(0, CInt(dbSDat(i, 2)))
                                        Else
                                            imp_data(i) = cSel(field_idx)
                                        End If
                                        imp_data(i) = Replace(imp_data(i), "\n", CR)
                                        Exit For
                                    End If
                                Next i
                            Next field_idx
                        ElseIf cboImport.SelectedIndex = 3 Then
                            ' Memo
                            For field_idx = 0 To iSel - 1
                                ' Same mapping against the memo field table, where slot 1 is a
                                ' real field instead of a key.
                                For i = 1 To dbMemo(0, 0)
                                    If dbMemo(i, 0) = VB6.GetItemString(lstFieldsSelected, field_idx) Then
                                        If cSel(field_idx).Length > CInt(dbMemo(i, 2)) Then
                                            imp_data(i) = cSel(field_idx).Substring(0, CInt(dbMemo(i, 2)))
                                        Else
                                            imp_data(i) = cSel(field_idx)
                                        End If
                                        imp_data(i) = Replace(imp_data(i), "\n", CR)
                                        Exit For
                                    End If
                                Next i
                            Next field_idx
                        End If
                        ' EndAddCSV reports its own errors, so one bad row does not stop the loop.
                        Call EndAddCSV()
                        ' DoEvents lets the form repaint lblNum and stay responsive during a long
                        ' import.
                        System.Windows.Forms.Application.DoEvents()
                    End If
                Loop

                FileClose(fNumber)

                If cboImport.SelectedIndex = 0 Then
                    'fuel
                    oleCmd.Parameters.Clear()
                    ' After a fuel import, reads every stored fuel row of this vehicle, not only
                    ' the new ones, in descending key order so each row can be compared with the
                    ' one read just before it.
                    oleCmd.CommandText = "SELECT * FROM AutoFileFuel WHERE REC_STATUS <> 2 AND Key like ? ORDER BY Key DESC"
                    ' The -% makes LIKE match every key that begins with the vehicle's ID and "-".
                    oleCmd.Parameters.AddWithValue("@Key", cboVehicles.Tag.ToString & "-%")

                    oleDr = oleCmd.ExecuteReader()

                    If oleDr.HasRows Then

                        last_odo = 0

                        While oleDr.Read()
                            ' A row whose column 5 is 0 gets Trip set to its column 4 minus
                            ' last_odo, which is column 4 of the previous row. Example: previous
                            ' row 12000 and this row 12350 give Trip "350". The first row is never
                            ' changed because last_odo is still 0.
                            If CDbl(oleDr.Item(5)) = 0 AndAlso last_odo > 0 Then
                                Dim trip_dist As Double = CDbl(oleDr.Item(4)) - last_odo
                                Dim row_key As String = oleDr.Item(2).ToString
                                oleSqlUpd = "UPDATE AutoFileFuel SET [Trip]=? WHERE [Key]=?"
                                oleUpd = New System.Data.OleDb.OleDbCommand(oleSqlUpd, con)
                                oleUpd.Parameters.AddWithValue("@Trip", CStr(trip_dist))
                                oleUpd.Parameters.AddWithValue("@Key", row_key)
                                num_upd = oleUpd.ExecuteNonQuery

                            End If

                            ' last_odo is taken from every row, updated or not, so the next row is
                            ' compared with this one.
                            last_odo = CSng(oleDr.Item(4))
                        End While

                    End If

                    oleDr.Close()

                End If

            End If

            Beep()
            lblImported.Text = "Status:"

            lblNum.Text = "DONE"

            Call MsgBox("Import Complete", MsgBoxStyle.OkOnly, "Import")

        Catch ex As Exception
            ' The Catch also closes fNumber; Finally then restores the buttons and labels and
            ' closes the form.
            Dim sSource As String
            sSource = "cmdImport_Click"
            ShowError(ex, sSource)
            FileClose(fNumber)

        Finally
            cmdImport.Visible = True
            cmdFileName.Visible = True
            lblImported.Text = "Records Imported:"
            lblNum.Text = "none"
            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Moves the single selected field one place. Direction 0 swaps it with the entry above, and
    ''' any other value swaps it with the entry below. Since list order sets which file column each
    ''' field reads, this is how the column order is adjusted. Shadows hides the inherited member
    ''' named Move inside this form.
    ''' </summary>
    Private Shadows Sub Move(ByVal Direction As Integer)

        Dim Temp As String
        Dim Item1 As Integer

        Try
            If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub
            Item1 = lstFieldsSelected.SelectedIndex
            ' The selection is cleared before the boundary checks, so pressing up on the first
            ' entry or down on the last leaves nothing selected.
            lstFieldsSelected.SelectedItems.Clear()

            If Direction = 0 Then
                'move up
                If Item1 = 0 Then Exit Sub
                Temp = lstFieldsSelected.Items(Item1).ToString
                lstFieldsSelected.Items(Item1) = lstFieldsSelected.Items(Item1 - 1)
                lstFieldsSelected.Items(Item1 - 1) = Temp
                ' Selecting the new index keeps the moved field selected, so repeated clicks keep
                ' moving it.
                lstFieldsSelected.SelectedIndex = Item1 - 1
            Else
                'move down
                If Item1 = lstFieldsSelected.Items.Count - 1 Then Exit Sub
                Temp = lstFieldsSelected.Items(Item1).ToString
                lstFieldsSelected.Items(Item1) = lstFieldsSelected.Items(Item1 + 1)
                lstFieldsSelected.Items(Item1 + 1) = Temp
                ' Mirror of the upward case, moving the selection one place down with the item.
                lstFieldsSelected.SelectedIndex = Item1 + 1

            End If

        Catch ex As Exception
            Dim sSource As String
            sSource = "cmdMove"
            ShowError(ex, sSource)

        End Try

    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Call Move(0)
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        Call Move(1)
    End Sub

    ''' <summary>
    ''' Restores the form from the INI file, reading each value under "Main" with a default for
    ''' missing keys. The vehicle list and its selection are copied from MainForm. ReadINI results
    ''' are assigned to Integer variables through Option Strict Off conversion. A non-numeric stored
    ''' value therefore throws, is reported by the Catch, and leaves the later settings unrestored.
    ''' </summary>
    Private Sub frmImport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim s As String
        Dim sArray() As String
        Dim idx As Integer
        Dim cmbImport, cmbDateFmt, cmbDistance, cmbVolume As Integer
        Dim DatDel, import_file As String
        Dim sections, keyname, default_val As String

        Try
            cboVehicles.Items.Clear()

            For idx = 0 To MainForm.cboVehicles.Items.Count - 1
                cboVehicles.Items.Add(VB6.GetItemString(MainForm.cboVehicles, idx))
            Next idx

            cboVehicles.SelectedIndex = MainForm.cboVehicles.SelectedIndex

            ' Both unit lists start at their first entry before the stored indexes are applied
            ' below.
            cboDistance.SelectedIndex = 0
            cboVolume.SelectedIndex = 0

            sections = "Main"
            keyname = "ImportData"
            default_val = "0"
            cmbImport = ReadINI(sections, keyname, default_val, INIfile)

            ' The record type is set before the field list is restored, because changing it clears
            ' lstFieldsSelected through CboImport_Click.
            cboImport.SelectedIndex = cmbImport

            sections = "Main"
            keyname = "ImportDateFmt"
            default_val = "0"
            cmbDateFmt = ReadINI(sections, keyname, default_val, INIfile)

            cboDateFmt.SelectedIndex = cmbDateFmt

            sections = "Main"
            keyname = "ImportFile"
            default_val = ""
            import_file = ReadINI(sections, keyname, default_val, INIfile)

            ' An empty stored file name leaves the label's existing text.
            If import_file <> "" Then
                lblFilename.Text = import_file
            End If

            lstFieldsSelected.Items.Clear()
            sections = "Main"
            keyname = "ImportFields"
            default_val = ""
            s = ReadINI(sections, keyname, default_val, INIfile)

            If s <> "" Then
                sArray = Split(s, "~~")

                ' The stored string ends with "~~", so the last element after Split is empty and
                ' the loop stops before it. Example: "A~~B~~" splits into three elements and adds
                ' A and B.
                For idx = 0 To UBound(sArray) - 1
                    lstFieldsSelected.Items.Add(sArray(idx))
                Next idx

            End If

            sections = "Main"
            keyname = "ImportHeaderRow"
            default_val = "0"
            ' The stored number is cast straight to a CheckState, matching how cmdImport_Click
            ' wrote it.
            chkHeader.CheckState = CType(CInt(ReadINI(sections, keyname, default_val, INIfile)), System.Windows.Forms.CheckState)

            sections = "Main"
            keyname = "ImportDistance"
            default_val = "0"
            cmbDistance = ReadINI(sections, keyname, default_val, INIfile)

            cboDistance.SelectedIndex = cmbDistance

            sections = "Main"
            keyname = "ImportVolume"
            default_val = "0"
            cmbVolume = ReadINI(sections, keyname, default_val, INIfile)

            cboVolume.SelectedIndex = cmbVolume

            sections = "Main"
            keyname = "ImportDelim"
            default_val = "comma"
            DatDel = ReadINI(sections, keyname, default_val, INIfile)

            ' Only the exact text "comma" selects the comma option; anything else selects tab.
            If DatDel = "comma" Then
                optDLcomma.Checked = True
            Else
                optDLtab.Checked = True
            End If

        Catch ex As Exception
            Dim sSource As String
            sSource = "frmImport_Load"
            ShowError(ex, sSource)

        End Try

    End Sub

    ''' <summary>
    ''' Reads one line and splits it into col_count columns stored in cols. The delimiter is appended so the
    ''' last column also ends with one. Example: "a,b" becomes "a,b," and yields "a" and "b".
    ''' Returns False for a blank or whitespace-only line, which is still consumed.
    ''' </summary>
    Private Function ParseImportLine(ByRef F As Integer, ByRef cols() As String, ByRef col_count As Integer, ByRef sDelim As String) As Boolean

        'this function reads one line from the import file and parses it into an
        'array of strings for import.  The array of strings has one entry for each
        'column in the file.
        Dim sImportLine As String
        Dim C As Integer
        Dim quote_pos As Integer
        Dim comma_pos As Integer

        sImportLine = LineInput(F)                               'reads one line of the import file (entire line)
        If Len(Trim(sImportLine)) < 1 Then
            ParseImportLine = False
            Exit Function
        End If

        sImportLine = sImportLine & sDelim

        ' quote_pos holds the index of the delimiter that ended the previous column. It starts at
        ' 0 and is changed to -1 for the first column, so a column begins at index quote_pos + 1,
        ' which Mid reaches with the 1-based start quote_pos + 2.
        quote_pos = 0
        For C = 0 To col_count - 1
            ' Quoted columns are recognised only with the comma delimiter. For column 0 the line's
            ' first character must be a quote; for later columns, the character right after the
            ' previous delimiter must be. Tab-delimited lines keep any quotes as part of the
            ' value.
            If (Mid(sImportLine, quote_pos + 2, 1) = """" And quote_pos > 0 And sDelim = ",") Or (sImportLine.Substring(0, 1) = """" And quote_pos = 0 And sDelim = ",") Then
                ' As below, the first column starts at -1, so its opening quote is character 0.
                If quote_pos = 0 Then quote_pos = -1
                quote_pos = quote_pos + 1
                ' The closing quote is looked for after the opening one.
                comma_pos = sImportLine.IndexOf("""" & ",", quote_pos + 1)
                While Mid(sImportLine, comma_pos, 1) = """" And Not (Mid(sImportLine, comma_pos - 1, 1) = """")
                    If sImportLine.IndexOf("""" & ",", Len(sImportLine) - comma_pos) < 1 Then Exit While
                    comma_pos = sImportLine.IndexOf("""" & ",", Len(sImportLine) - comma_pos)
                End While
                ' Takes the text between the opening quote and the quote before the comma, then
                ' collapses doubled quotes. Example: for the line "x,y",b, the opening quote is at
                ' index 0 and the closing quote-comma pair at 4, so Mid gives x,y and quote_pos
                ' moves to the comma at 5.
                cols(C) = Mid(sImportLine, quote_pos + 2, comma_pos - quote_pos - 1)
                cols(C) = Replace(cols(C), """""", """")
                quote_pos = comma_pos + 1
            Else
                ' An unquoted column runs to the next delimiter after quote_pos. Example: in a,b,
                ' the first search finds index 1, giving Mid(line, 1, 1) = a; the next finds index
                ' 3, giving Mid(line, 3, 1) = b.
                comma_pos = sImportLine.IndexOf(sDelim, quote_pos + 1)
                If comma_pos > quote_pos Then
                    If quote_pos = 0 Then quote_pos = -1
                    cols(C) = Mid(sImportLine, quote_pos + 2, comma_pos - quote_pos - 1)
                Else
                    cols(C) = ""
                End If
                quote_pos = comma_pos
            End If
        Next C
        ParseImportLine = True

    End Function

    ''' <summary>
    ''' Reads AutoFileVeh.cdb and saves each vehicle row through save_vehicle. The parse drops the
    ''' text up to the first comma, then up to the next comma-quote pair. It then takes mostly
    ''' quoted values, cutting each consumed part off the front of line. The same cutting pattern is
    ''' used by every .cdb routine below.
    ''' </summary>
    Public Sub import_cdb_veh(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Vehicles Imported:"
        lblImported.Refresh()

        rec_count = 0

        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFileVeh.cdb", OpenMode.Input)

        Do While Not EOF(ff)
            ' Line is long, break it into parts
            StartAdd()

            line = LineInput(ff)

            ' Lines starting with #, lines of three characters or fewer, and lines whose six
            ' characters from position 12 read "0x0002" are skipped. The same test opens every
            ' .cdb routine below.
            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then

                k = InStr(line, ",")
                ' InStr is 1-based, so Substring(k) starts just after the comma it found.
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                ' Starting at k + 1 skips the comma and the opening quote, leaving line at the
                ' first character of the first quoted value.
                line = line.Substring(k + 1, line.Length - k - 1)

                ' Each quoted value ends at the next quote-comma-quote sequence. k is the 1-based
                ' position of its closing quote, so Substring(0, k - 1) is the value and
                ' Substring(k + 2) starts the next one. Example: for ab","cd", k is 3, the value
                ' is ab and line becomes cd",. A k of 1 means an empty value, which leaves the
                ' slot as StartAdd set it.
                k = InStr(line, """,""")
                For x = 1 To 4
                    If k > 1 Then
                        imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    End If
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' Slot 5 is the last quoted value before a bare field, so it ends at a quote
                ' followed by a comma, with no opening quote after it.
                k = InStr(line, """,")
                imp_data(5) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)

                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, ",""")

                ' Slot 6 may be bare or quoted. A quoted value has its commas replaced by dots, so
                ' a decimal comma is stored as a dot.
                If line.Substring(0, 1) = """" Then
                    k = InStr(k, line, """")
                    imp_data(6) = Replace(Mid(line, 2, k - 2), ",", ".")
                Else
                    imp_data(6) = line.Substring(0, k - 1)
                End If

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)
                k = InStr(line, """,""")

                ' The comma-quote search just above moved line past slot 6, so slots 7 to 14 are
                ' read as quoted values again.
                For x = 7 To 14
                    If k > 1 Then
                        imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    End If
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 24
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                save_vehicle("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8), imp_data(9), imp_data(10), imp_data(11), imp_data(12), imp_data(13))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Reads AutoFileFuel.cdb with the same cutting pattern: slot 1 quoted, slot 2 ending at a
    ''' quote and comma, slots 3 to 8 as bare or quoted numbers, then quoted slots 9 to 15.
    ''' </summary>
    Public Sub import_cdb_fuel(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Fuel Records:"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFileFuel.cdb", OpenMode.Input)

        Do While Not EOF(ff)

            StartAdd()

            line = LineInput(ff)

            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                imp_data(1) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)

                line = line.Substring(k + 2, line.Length - k - 2)

                k = InStr(line, """,")
                imp_data(2) = line.Substring(0, k - 1)

                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, ",")

                ' A bare number runs to the next comma at k. A quoted one runs to the quote found
                ' from position k onward, and line is then cut past it.
                For x = 3 To 7
                    If line.Substring(0, 1) = """" Then

                        k = InStr(k, line, """")
                        imp_data(x) = Mid(line, 2, k - 2)
                        line = line.Substring(k + 1, line.Length - k - 1)

                    Else
                        imp_data(x) = line.Substring(0, k - 1)
                        line = line.Substring(k, line.Length - k)
                    End If
                    k = InStr(line, ",")
                Next x
                If line.Substring(0, 1) = """" Then
                    k = InStr(k, line, """")
                    imp_data(8) = Mid(line, 2, k - 2)
                Else
                    imp_data(8) = line.Substring(0, k - 1)
                End If
                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)
                k = InStr(line, """,""")

                For x = 9 To 15
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 24
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                ' An eight-digit date whose month part is over 12 while its day part is 12 or less
                ' has those two parts swapped back into year, month, day order. Example: 20241503
                ' becomes 20240315.
                If imp_data(2).Length = 8 AndAlso Val(imp_data(2).Substring(4, 2)) > 12 And Val(imp_data(2).Substring(6, 2)) < 13 Then imp_data(2) = imp_data(2).Substring(0, 4) & imp_data(2).Substring(6, 2) & imp_data(2).Substring(4, 2)

                ' Rows with "0" in slot 3, 4 or 6 are not saved, though they are still counted
                ' below.
                If imp_data(3) <> "0" And imp_data(4) <> "0" And imp_data(6) <> "0" Then save_fuel("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8), imp_data(9), imp_data(10), imp_data(11), imp_data(12), imp_data(13), imp_data(14), imp_data(15))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()
            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Reads AutoFileTrip.cdb: three quoted values, three bare or quoted numbers, then quoted slots
    ''' 7 to 11. Numbers given in quotes have their commas replaced by dots.
    ''' </summary>
    Public Sub import_cdb_trip(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Trip Records:"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFileTrip.cdb", OpenMode.Input)

        Do While Not EOF(ff)
            Call StartAdd()
            line = LineInput(ff)
            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                imp_data(1) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 2, line.Length - k - 2)

                k = InStr(line, """,""")
                imp_data(2) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 2, line.Length - k - 2)

                k = InStr(line, """,")
                imp_data(3) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, ",")

                For x = 4 To 5
                    If line.Substring(0, 1) = """" Then

                        k = InStr(k, line, """")
                        imp_data(x) = Replace(Mid(line, 2, k - 2), ",", ".")
                        line = line.Substring(k + 1, line.Length - k - 1)

                    Else
                        imp_data(x) = line.Substring(0, k - 1)
                        line = line.Substring(k, line.Length - k)
                    End If
                    k = InStr(line, ",")
                Next x

                If line.Substring(0, 1) = """" Then
                    k = InStr(k, line, """")
                    imp_data(6) = Replace(Mid(line, 2, k - 2), ",", ".")
                Else
                    imp_data(6) = line.Substring(0, k - 1)
                End If
                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)
                k = InStr(line, """,""")

                For x = 7 To 11
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 24
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                ' Slots 2 and 4 both go through the same month/day swap check used for fuel dates.
                If imp_data(2).Length = 8 AndAlso Val(imp_data(2).Substring(4, 2)) > 12 And Val(imp_data(2).Substring(6, 2)) < 13 Then imp_data(2) = imp_data(2).Substring(0, 4) & imp_data(2).Substring(6, 2) & imp_data(2).Substring(4, 2)
                If imp_data(4).Length = 8 AndAlso Val(imp_data(4).Substring(4, 2)) > 12 And Val(imp_data(4).Substring(6, 2)) < 13 Then imp_data(4) = imp_data(4).Substring(0, 4) & imp_data(4).Substring(6, 2) & imp_data(4).Substring(4, 2)

                ' Same argument layout as the text import: slots 2 and 3 twice, then "0", then
                ' slots 4 to 11.
                save_trip("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(2), imp_data(3), "0", imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8), imp_data(9), imp_data(10), imp_data(11))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Reads AutoFileSDat.cdb: three quoted values, slots 4 to 9 as bare or quoted numbers, then
    ''' quoted slots 10 to 14. As in the text import, slot 3 holds the date and gets the month/day
    ''' check.
    ''' </summary>
    Public Sub import_cdb_service(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Service Records:"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFileSDat.cdb", OpenMode.Input)

        Do While Not EOF(ff)
            Call StartAdd()
            line = LineInput(ff)
            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                imp_data(1) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 2, line.Length - k - 2)

                k = InStr(line, """,""")
                imp_data(2) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 2, line.Length - k - 2)

                k = InStr(line, """,")
                imp_data(3) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, ",")

                For x = 4 To 8
                    If line.Substring(0, 1) = """" Then

                        k = InStr(k, line, """")
                        imp_data(x) = Replace(Mid(line, 2, k - 2), ",", ".")
                        line = line.Substring(k + 1, line.Length - k - 1)

                    Else
                        imp_data(x) = line.Substring(0, k - 1)
                        line = line.Substring(k, line.Length - k)
                    End If
                    k = InStr(line, ",")
                Next x

                If line.Substring(0, 1) = """" Then
                    k = InStr(k, line, """")
                    imp_data(9) = Replace(Mid(line, 2, k - 2), ",", ".")
                Else
                    imp_data(9) = line.Substring(0, k - 1)
                End If
                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)
                k = InStr(line, """,""")

                For x = 10 To 14
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 24
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                If imp_data(3).Length = 8 AndAlso Val(imp_data(3).Substring(4, 2)) > 12 And Val(imp_data(3).Substring(6, 2)) < 13 Then imp_data(3) = imp_data(3).Substring(0, 4) & imp_data(3).Substring(6, 2) & imp_data(3).Substring(4, 2)

                save_service("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8), imp_data(9), imp_data(10), imp_data(11), imp_data(12), imp_data(13), imp_data(14))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Reads AutoFileSTyp.cdb, where all eight values are quoted, and stores CreateKey of the first
    ''' value in slot 0 as the record key.
    ''' </summary>
    Public Sub import_cdb_service_type(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Service Types:"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFileSTyp.cdb", OpenMode.Input)

        Do While Not EOF(ff)
            Call StartAdd()
            line = LineInput(ff)
            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                For x = 1 To 8
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 8
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                imp_data(0) = CreateKey(imp_data(1))

                save_service_type("add", 0, 8, imp_data(0), imp_data(1), imp_data(2), imp_data(3), imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Reads AutoFileSVeh.cdb as eight quoted values and passes them to save_service_veh without a
    ''' generated key.
    ''' </summary>
    Public Sub import_cdb_service_veh(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Vehicle Services:"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFileSVeh.cdb", OpenMode.Input)

        Do While Not EOF(ff)
            Call StartAdd()
            line = LineInput(ff)
            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                For x = 1 To 8
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 8
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                save_service_veh("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(4), imp_data(5), imp_data(6), imp_data(7), imp_data(8))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Reads AutoFileSRem.cdb: three quoted values, the third a date given the month/day check, and
    ''' a fourth value that may be bare or quoted.
    ''' </summary>
    Public Sub import_cdb_service_rem(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Service Reminders:"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFileSRem.cdb", OpenMode.Input)

        Do While Not EOF(ff)
            Call StartAdd()
            line = LineInput(ff)
            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                imp_data(1) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 2, line.Length - k - 2)

                k = InStr(line, """,""")
                imp_data(2) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 2, line.Length - k - 2)

                k = InStr(line, """,")
                imp_data(3) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, ",""")

                If line.Substring(0, 1) = """" Then
                    k = InStr(k, line, """")
                    imp_data(4) = Replace(Mid(line, 2, k - 2), ",", ".")
                Else
                    imp_data(4) = line.Substring(0, k - 1)
                End If

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 4
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                If imp_data(3).Length = 8 AndAlso Val(imp_data(3).Substring(4, 2)) > 12 And Val(imp_data(3).Substring(6, 2)) < 13 Then imp_data(3) = imp_data(3).Substring(0, 4) & imp_data(3).Substring(6, 2) & imp_data(3).Substring(4, 2)

                save_service_rem("add", 0, 8, imp_data(1), imp_data(2), imp_data(3), imp_data(4))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Reads AutoFileMemo.cdb as two quoted values saved through save_memo; unlike the text import,
    ''' slot 1 is not filled from slot 2.
    ''' </summary>
    Public Sub import_cdb_memo(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Memo Records:"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFileMemo.cdb", OpenMode.Input)

        Do While Not EOF(ff)

            StartAdd()

            line = LineInput(ff)

            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                For x = 1 To 2
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 24
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                save_memo("add", 0, 8, imp_data(1), imp_data(2))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Reads AutoFilePrefs.cdb as name and value pairs and writes each one to prefs_table through
    ''' save_pref with an empty middle argument.
    ''' </summary>
    Public Sub import_cdb_prefs(ByVal filepath As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = "Preferences:"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & "AutoFilePrefs.cdb", OpenMode.Input)

        Do While Not EOF(ff)

            StartAdd()

            line = LineInput(ff)

            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                For x = 1 To 2
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 24
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                save_pref(prefs_table, imp_data(1), "", imp_data(2))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' This wrapper and the four after it differ only in the label, .cdb file and table passed to
    ''' import_cdb_master_short.
    ''' </summary>
    Public Sub import_cdb_oil(ByVal filepath As String)

        Call import_cdb_master_short(filepath, "Oil List", "AutoFileOil.cdb", "AutoFileOil")

    End Sub

    Public Sub import_cdb_ftype(ByVal filepath As String)

        Call import_cdb_master_short(filepath, "Fuel Grade List", "AutoFileFTyp.cdb", "AutoFileFTyp")

    End Sub

    Public Sub import_cdb_pmt(ByVal filepath As String)

        Call import_cdb_master_short(filepath, "Payment List", "AutoFilePmt.cdb", "AutoFilePmt")

    End Sub

    Public Sub import_cdb_cat(ByVal filepath As String)

        Call import_cdb_master_short(filepath, "Category List", "AutoFileCat.cdb", "AutoFileCat")

    End Sub

    Public Sub import_cdb_why(ByVal filepath As String)

        Call import_cdb_master_short(filepath, "Why List", "AutoFileWhy.cdb", "AutoFileWhy")

    End Sub

    ''' <summary>
    ''' Shared reader for single-value lists. It parses two quoted values per line but saves only
    ''' the first, keyed by CreateKey of that value, into table_name through save_master_short. desc
    ''' sets the status label.
    ''' </summary>
    Public Sub import_cdb_master_short(ByVal filepath As String, ByVal desc As String, ByVal cdb_file As String, ByVal table_name As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = desc & ":"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & cdb_file, OpenMode.Input)

        Do While Not EOF(ff)

            StartAdd()

            line = LineInput(ff)

            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                For x = 1 To 2
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 2
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                save_master_short(table_name, "add", 0, 8, CreateKey(imp_data(1)), imp_data(1))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' This wrapper and the two after it pass their label, file and table to
    ''' import_cdb_master_long.
    ''' </summary>
    Public Sub import_cdb_vend(ByVal filepath As String)

        Call import_cdb_master_long(filepath, "Vendor List", "AutoFileVend.cdb", "AutoFileVend")

    End Sub

    Public Sub import_cdb_for(ByVal filepath As String)

        Call import_cdb_master_long(filepath, "For List", "AutoFileFor.cdb", "AutoFileFor")

    End Sub

    Public Sub import_cdb_dest(ByVal filepath As String)

        Call import_cdb_master_long(filepath, "Destination List", "AutoFileDest.cdb", "AutoFileDest")

    End Sub

    ''' <summary>
    ''' Shared reader for lists with extra detail. It parses five quoted values and saves the first
    ''' four, keyed by CreateKey of the first, through save_master_long.
    ''' </summary>
    Public Sub import_cdb_master_long(ByVal filepath As String, ByVal desc As String, ByVal cdb_file As String, ByVal table_name As String)

        Dim ff As Integer
        Dim line As String
        Dim k, x As Integer

        ff = FreeFile()

        lblImported.Text = desc & ":"
        lblImported.Refresh()

        rec_count = 0
        lblNum.Text = "0"
        lblNum.Refresh()

        FileOpen(ff, filepath & cdb_file, OpenMode.Input)

        Do While Not EOF(ff)

            StartAdd()

            line = LineInput(ff)

            If (Mid(line, 1, 1) <> "#") And (Len(line) > 3) And (Mid(line, 12, 6) <> "0x0002") Then
                k = InStr(line, ",")
                line = line.Substring(k, line.Length - k)

                k = InStr(line, ",""")
                line = line.Substring(k + 1, line.Length - k - 1)

                k = InStr(line, """,""")
                For x = 1 To 5
                    imp_data(x) = Replace(line.Substring(0, k - 1), """""", """", 1, -1, CompareMethod.Text)
                    line = line.Substring(k + 2, line.Length - k - 2)
                    k = InStr(line, """,""")
                    imp_data(x) = Replace(imp_data(x), "\n", CR, 1, -1, CompareMethod.Text)
                Next x

                ' clean up vars - this is ugly, but needed because of cdb import/export challenges
                For x = 0 To 5
                    If imp_data(x) Is Nothing Then imp_data(x) = ""
                Next x

                save_master_long(table_name, "add", 0, 8, CreateKey(imp_data(1)), imp_data(1), imp_data(2), imp_data(3), imp_data(4))

                rec_count = rec_count + 1
                lblNum.Text = Str(rec_count)
                lblNum.Refresh()

            End If
        Loop

        FileClose(ff)

    End Sub

    ''' <summary>
    ''' Re-enables the CSV-only settings. The handler runs on any change of the option and ignores
    ''' its new Checked value.
    ''' </summary>
    Private Sub optFormatCSV_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFormatCSV.CheckedChanged
        Frame2.Enabled = True
        chkHeader.Enabled = True
        cboDateFmt.Enabled = True
        cboVolume.Enabled = True
        cboDistance.Enabled = True
    End Sub

    ''' <summary>
    ''' Disables the settings that the .cdb branch of cmdImport_Click never reads.
    ''' </summary>
    Private Sub optFormatOldVersion_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFormatOldVersion.CheckedChanged
        Frame2.Enabled = False
        chkHeader.Enabled = False
        cboDateFmt.Enabled = False
        cboVolume.Enabled = False
        cboDistance.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies every highlighted available field to the end of the selected list. The same name,
    ''' including "IGNORE field", can be added more than once, so several unused columns can each
    ''' get a placeholder.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click

        Dim i As Integer

        Try
            If lstFieldsAvailable.SelectedIndex = -1 Then Exit Sub

            For i = 0 To lstFieldsAvailable.Items.Count - 1

                If lstFieldsAvailable.GetSelected(i) Then
                    lstFieldsSelected.Items.Add(lstFieldsAvailable.Items(i).ToString)
                End If
            Next i

        Catch ex As Exception
            Dim sSource As String
            sSource = "cmdAdd_Click"
            ShowError(ex, sSource)

        End Try

    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click

        Dim fItem As Integer

        Try

            If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub

            ' The For bound is fixed when the loop starts, so the guard below stops it once
            ' removals have shortened the list. Stepping fItem back after a removal rechecks the
            ' item that moved into that index.
            For fItem = 0 To lstFieldsSelected.Items.Count - 1
                If fItem > lstFieldsSelected.Items.Count - 1 Then Exit For

                If lstFieldsSelected.GetSelected(fItem) Then
                    lstFieldsSelected.Items.RemoveAt(fItem)
                    fItem = fItem - 1
                End If
            Next fItem

            ' If the selection index now lies past the end of the list, the last item is selected
            ' instead.
            If lstFieldsSelected.SelectedIndex > (lstFieldsSelected.Items.Count - 1) And lstFieldsSelected.Items.Count > 0 Then
                lstFieldsSelected.SetSelected(lstFieldsSelected.Items.Count - 1, True)
            End If

        Catch ex As Exception
            Dim sSource As String = "cmdRemove_Click"
            ShowError(ex, sSource)


        End Try

    End Sub

    ''' <summary>
    ''' Replaces the selection with every available field in table order, starting at 1 so "IGNORE
    ''' field" is left out.
    ''' </summary>
    Private Sub cmdAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAll.Click

        Dim I As Integer

        Try
            lstFieldsSelected.Items.Clear()

            For I = 1 To lstFieldsAvailable.Items.Count - 1
                lstFieldsSelected.Items.Add(lstFieldsAvailable.Items(I).ToString)
            Next I

        Catch ex As Exception
            Dim sSource As String = "cmdAll_Click"
            ShowError(ex, sSource)

        End Try

    End Sub

    Private Sub cmdNone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNone.Click

        Try
            ' Empties the selected list; the available list is kept for picking again.
            lstFieldsSelected.Items.Clear()

        Catch ex As Exception
            Dim sSource As String = "cmdNone_Click"
            ShowError(ex, sSource)


        End Try

    End Sub


End Class
