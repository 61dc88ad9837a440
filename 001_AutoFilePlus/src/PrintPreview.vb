' Builds a printable preview of one vehicle's fuel, trip or service records, or of all memos, as a
' C1 print document when the form loads. Load reads the chosen vehicle and record kind from the
' INI file, and the selected columns and date range from frmPrintOptions. It maps each shown
' column name to a database column, then has headers_add_units write the header row. Each reader
' row then goes to a print_record_list routine that filters by date, and a get_print_fields
' routine that fills the next table row and adds to the running totals. Those totals live in class
' fields and feed the totals row and the optional per-category summary tables, so the summaries
' must run after the record pass. The shared reader, table, fields array and p counter tie the
' routines together in that order.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports C1.C1Preview

Public Class PrintPreview

    ''' <summary>
    ''' Holds the open result set that the record and summary routines read from; Load and each
    ''' summary reopen it on the shared cmd, and the Catch block in Load closes it if an error
    ''' leaves it set.
    ''' </summary>
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Index of the last table row written: row 0 is the header, so data rows run from 1 to
    ''' record_count and the totals go in the row after the last one.
    ''' </summary>
    Dim record_count As Integer

    ''' <summary>
    ''' Created once with the form and added back to the document body by headers_add_units on every
    ''' Load.
    ''' </summary>
    Dim table As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable

    Dim item As String
    Dim table_name As String

    ''' <summary>
    ''' Row 0 holds the field names as shown in the list and row 1 the matching database column
    ''' names; entries run from index 1 to field_count, and index 0 is not used, so at most 100 fields fit.
    ''' </summary>
    Dim fields(1, 100) As String
    Dim display As String

    ''' <summary>
    ''' Both are read from the INI file on Load: the vehicle is an index into MainForm.lstKeys, and
    ''' the option picks the record kind (0 fuel, 1 trip, 2 service, 3 memo).
    ''' </summary>
    Dim selected_print_vehicle As Short
    Dim selected_print_option As Short

    ''' <summary>
    ''' Number of columns chosen in lstFieldsSelected; every per-row loop and both rows of fields
    ''' run from 1 to field_count.
    ''' </summary>
    Dim field_count As Integer

    Dim label As String

    Dim v As Integer
    ''' <summary>
    ''' Class-level counters; the summary routines also use p as the summary table row, and place
    ''' the Unknown and TOTAL rows relative to its final value.
    ''' </summary>
    Dim p As Integer

    ''' <summary>
    ''' Running sums over the rows that are actually printed, reset in Load before each record pass
    ''' and read later by the totals row and the summaries.
    ''' </summary>
    Dim total_cost As Single
    Dim total_labor As Single
    Dim total_parts As Single
    Dim total_units As Single
    Dim total_tax As Single
    Dim total_comp As Single
    Dim total_dist As Single
    Dim total_misc As Single

    ''' <summary>
    ''' Date-range bounds as yyyyMMdd integers, so comparing two of them numerically gives calendar
    ''' order.
    ''' </summary>
    Dim start_date As Integer
    Dim end_date As Integer

    Dim start_dist As Single
    Dim start_cost As Single
    ''' <summary>
    ''' Each starts as the overall total and has each category's sum subtracted, leaving what no
    ''' listed category claimed; for example, a total cost of 100.00 with categories at 30.00 and
    ''' 50.00 leaves 20.00 for Unknown.
    ''' </summary>
    Dim remainder_cost As Single
    Dim remainder_dist As Single



    ' Centred on its parent after Load; Mono leaves it there past the screen's top or left edge,
    ' where Windows would have kept it on the screen.
    Private Sub PrintPreview_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Location = New Point(Math.Max(Me.Left, 0), Math.Max(Me.Top, 0))
    End Sub

    ''' <summary>
    ''' Builds the whole document in one pass; any exception skips Generate and is reported through
    ''' ShowError.
    ''' </summary>
    Private Sub PrintPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        '******************************
        ' Print Start
        '******************************

        Try
            'Remove old header
            Me.C1PrintDocument1.Clear()
            ' Clearing the document and its body, then detaching the reused table, makes a reload
            ' start from an empty page instead of adding a second copy of the table.
            Me.C1PrintDocument1.Body.Children.Clear()
            Me.C1PrintDocument1.Body.Children.Remove(table)


            'set font size
            Dim ini_data As String
            Dim default_font_size As Single
            ' Values of 5 or less, or text that Val reads as 0, fall back to 10; for example "4"
            ' gives 10 and "12" gives 12.
            ini_data = ReadINI("Main", "print_fontsize", "10", INIfile)
            default_font_size = 10
            If VB.Val(ini_data) > 5 Then
                default_font_size = ini_data
            End If
            Me.C1PrintDocument1.Style.FontSize = default_font_size

            'Start printing

            record_count = 0

            ' The title uses the combo boxes' current text, while the record kind and vehicle
            ' actually queried come from the INI values read below.
            Dim paragraph1 As C1.C1Preview.RenderParagraph
            paragraph1 = New C1.C1Preview.RenderParagraph(AlignHorzEnum.Center)
            paragraph1.Content.AddText( _
                "AutoFile " & frmPrintOptions.cboPrintData.Text & " List" & CR _
                & "Vehicle: " & frmPrintOptions.cboVehicles.Text & vbCrLf & vbCrLf)
            paragraph1.Style.FontBold = True
            Me.C1PrintDocument1.Body.Children.Add(paragraph1)


            'Set up footer
            Dim tableFooter As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(1, 3)
            ' Three-cell footer repeated on every page: program name, date and page counter, each
            ' pushed down a line by the leading vbCrLf.
            tableFooter.Cells(0, 0).Text = vbCrLf & "AutoFile Plus"
            tableFooter.Cells(0, 1).Text = vbCrLf & Format(Today, "")
            ' [PageNo] and [PageCount] are tags the C1 document fills in with page numbers when it
            ' generates.
            tableFooter.Cells(0, 2).Text = vbCrLf & "Page [PageNo] of [PageCount]"
            tableFooter.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
            tableFooter.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
            Me.C1PrintDocument1.PageLayout.PageFooter = tableFooter


            'Get print data
            selected_print_vehicle = ReadINI("Main", "PrintVehicle", "0", INIfile)
            ' The INI strings are converted implicitly to Short; a value that is not a number
            ' makes the conversion throw, which lands in the Catch block.
            selected_print_option = ReadINI("Main", "PrintData", "0", INIfile)

            'Get date range
            start_date = Format(frmPrintOptions.DTPrintStart.Value, "yyyyMMdd")
            end_date = Format(frmPrintOptions.DTPrintEnd.Value, "yyyyMMdd")

            'Init totals
            total_cost = 0
            total_labor = 0
            total_parts = 0
            total_units = 0
            total_tax = 0
            total_comp = 0
            total_dist = 0
            total_misc = 0

            'Start from max distance
            start_dist = 999999
            start_cost = 0


            'List the selected fields (up to 100)

            field_count = frmPrintOptions.lstFieldsSelected.Items.Count

            ' Each option builds the same two-row mapping and runs the same reader loop; only the
            ' lookup table, the query and the row routine differ.
            If selected_print_option = 0 Then
                For p = 1 To field_count
                    ' fields is 1-based, so list item p - 1 goes into slot p.
                    fields(0, p) = frmPrintOptions.lstFieldsSelected.Items(p - 1).ToString

                Next
                'Get relationship for fuel fields
                For v = 1 To field_count
                    'get name of fuel field
                    For p = 0 To dbFuel(0, 0)
                        'compare with fuel table
                        If fields(0, v) = dbFuel(p, 0) Then
                            ' The lookup tables pair a display name in column 0 with a database
                            ' column in column 1, with dbFuel(0, 0) as the loop bound; a name with
                            ' no match leaves fields(1, v) unchanged.
                            fields(1, v) = dbFuel(p, 1)
                            Exit For
                        End If
                        ' Economy has no database column of its own, so it maps to itself and
                        ' get_print_fields_fuel computes it from Qty and Trip.
                        If (fields(0, v) = "Economy") Then
                            fields(1, v) = "Economy"
                            Exit For
                        End If
                    Next p
                Next v


                '--------------------------------
                'Add units to headers
                '--------------------------------
                Call headers_add_units()


                'Get the fuel data
                cmd.CommandText = "SELECT * FROM AutoFileFuel WHERE REC_STATUS <> 2 AND Key like ? ORDER BY [Key] ASC"
                ' The query uses a positional ? placeholder, so the parameter list is cleared
                ' first to hold only this key.
                cmd.Parameters.Clear()
                ' Records belong to a vehicle when their Key starts with that vehicle's key and
                ' "-". Adding -% turns LIKE into a prefix match.
                cmd.Parameters.AddWithValue("@key", VB6.GetItemString(MainForm.lstKeys, selected_print_vehicle) & "-%")
                ' Rows with REC_STATUS 2 are left out, and Key order sets the row order of the
                ' printed table.
                reader = cmd.ExecuteReader()
                ' Clearing after ExecuteReader leaves the shared cmd with no stale parameter for
                ' the next query.
                cmd.Parameters.Clear()
                ' Each row goes through print_record_list_fuel, which decides by date whether it
                ' becomes a table row.
                If reader.HasRows Then
                    While reader.Read
                        'Write the fuel data to document
                        Call print_record_list_fuel()
                    End While
                End If
                ' Closed before the summaries, which reopen reader on the same cmd.
                reader.Close()

            ElseIf selected_print_option = 1 Then

                ' Trip names have no derived entries, so a selected name gets a column only if
                ' dbTrip lists it.
                For p = 1 To field_count
                    fields(0, p) = frmPrintOptions.lstFieldsSelected.Items(p - 1).ToString

                Next
                'Get relationship for trip fields
                For v = 1 To field_count
                    'get name of trip field
                    For p = 0 To dbTrip(0, 0)
                        'compare with trip table
                        If fields(0, v) = dbTrip(p, 0) Then
                            fields(1, v) = dbTrip(p, 1)
                            Exit For
                        End If
                    Next p
                Next v


                '--------------------------------
                'Add units to headers
                '--------------------------------

                Call headers_add_units()


                'Get the trip data
                cmd.CommandText = "SELECT * FROM AutoFileTrip WHERE REC_STATUS <> 2 AND Key like ? ORDER BY [Key] ASC"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@key", VB6.GetItemString(MainForm.lstKeys, selected_print_vehicle) & "-%")
                reader = cmd.ExecuteReader()
                cmd.Parameters.Clear()
                If reader.HasRows Then
                    While reader.Read
                        'Write the trip data to document
                        Call print_record_list_trip()
                    End While
                End If
                reader.Close()

            ElseIf selected_print_option = 2 Then

                ' Service records are mapped through dbSDat and read from AutoFileSDat.
                For p = 1 To field_count
                    fields(0, p) = frmPrintOptions.lstFieldsSelected.Items(p - 1).ToString

                Next
                'Get relationship for service fields
                For v = 1 To field_count
                    'get name of service field
                    For p = 0 To dbSDat(0, 0)
                        'compare with service table
                        If fields(0, v) = dbSDat(p, 0) Then
                            fields(1, v) = dbSDat(p, 1)
                            Exit For
                        End If
                    Next p
                Next v

                '--------------------------------
                'Add units to headers
                '--------------------------------

                Call headers_add_units()


                'Get the service data
                cmd.CommandText = "SELECT * FROM AutoFileSDat WHERE REC_STATUS <> 2 AND Key like ? ORDER BY [Key] ASC"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@key", VB6.GetItemString(MainForm.lstKeys, selected_print_vehicle) & "-%")
                reader = cmd.ExecuteReader()
                cmd.Parameters.Clear()
                If reader.HasRows Then
                    While reader.Read
                        'Write the service data to document
                        Call print_record_list_service()
                    End While
                End If
                reader.Close()

            ElseIf selected_print_option = 3 Then

                '--------------------------------
                'Create headers
                '--------------------------------
                For p = 1 To field_count
                    ' Memo columns are mapped through dbMemo; headers_add_units still runs so the
                    ' header row and column alignment are set.
                    fields(0, p) = frmPrintOptions.lstFieldsSelected.Items(p - 1).ToString

                Next
                'Get relationship for memo fields
                For v = 1 To field_count
                    'get name of memo field
                    For p = 0 To dbMemo(0, 0)
                        'compare with memo table
                        If fields(0, v) = dbMemo(p, 0) Then
                            fields(1, v) = dbMemo(p, 1)
                            Exit For
                        End If
                    Next p
                Next v


                '--------------------------------
                'Add units to headers
                '--------------------------------
                Call headers_add_units()

                'Get the memo data
                cmd.CommandText = "SELECT * FROM AutoFileMemo WHERE REC_STATUS <> 2 ORDER BY [Title] ASC"
                ' Memos are not filtered by vehicle or date: every memo not marked 2 is listed,
                ' sorted by Title, and the query takes no parameter.
                reader = cmd.ExecuteReader()
                If reader.HasRows Then
                    While reader.Read
                        'Write the memo data to document
                        Call print_record_list_memo()
                    End While
                End If
                reader.Close()

            End If


            'Now draw line under last row
            Dim last_row As Integer
            ' With no data rows this is the header row, so the line falls under the header and the
            ' totals go in row 1.
            last_row = table.Rows.Count - 1
            table.Rows(last_row).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", System.Drawing.Color.Black)

            'add totals for fields

            For p = 1 To field_count
                ' Totals are chosen by database column, not display name: Trip and Distance both
                ' show total_dist, and columns without a total, such as dates, get an empty cell.
                If fields(1, p) = "Trip" Then
                    display = VB6.Format(format_distance(total_dist), "0")
                ElseIf fields(1, p) = "Distance" Then
                    display = VB6.Format(format_distance(total_dist), "0")
                ElseIf fields(1, p) = "Qty" Then
                    display = VB6.Format(format_volume(total_units), "0.0")
                ElseIf fields(1, p) = "Cost" Then
                    display = VB6.Format(total_cost, "0.00")
                ElseIf fields(1, p) = "Total" Then
                    display = VB6.Format(total_comp, "0.00")
                ElseIf fields(1, p) = "Parts" Then
                    display = VB6.Format(total_parts, "0.00")
                ElseIf fields(1, p) = "Labor" Then
                    display = VB6.Format(total_labor, "0.00")
                ElseIf fields(1, p) = "Tax" Then
                    display = VB6.Format(total_tax, "0.00")
                ElseIf fields(1, p) = "Economy" Then
                    ' The Economy total is computed once from the converted total volume and
                    ' distance, not averaged from the per-row figures.
                    display = calc_econ(format_volume(total_units), format_distance(total_dist))
                Else
                    display = ""
                End If
                ' last_row + 1 is a new row past the last record, and column p - 1 matches the
                ' 1-based field index.
                table.Cells(last_row + 1, p - 1).Text = display
            Next p


            If frmPrintOptions.chkPrintSummary.CheckState = CheckState.Checked Then

                '******************************
                ' Print Summary
                '******************************

                If selected_print_option = 0 Then

                    ' Each call appends its own heading and table after the record table; memos
                    ' (option 3) get no summary.
                    Call print_summary_fuel("Category", "AutoFileCat")
                    Call print_summary_fuel("For", "AutoFileFor")

                ElseIf selected_print_option = 1 Then

                    ' Four trip summaries, one per category table; each sets its remainder afresh
                    ' from total_dist, so one summary does not affect the next.
                    Call print_summary_trips("Why", "AutoFileWhy")
                    Call print_summary_trips("Destination", "AutoFileDest")
                    Call print_summary_trips("Category", "AutoFileCat")
                    Call print_summary_trips("For", "AutoFileFor")

                ElseIf selected_print_option = 2 Then

                    Call print_summary_service("Category", "AutoFileCat")

                End If

            End If


            'Render the document
            C1PrintDocument1.Generate()

            'back to default cursor
            Windows.Forms.Cursor.Current = Cursors.Default

        Catch ex As Exception

            ' reader may still be open from the step that failed, so it is closed so that the
            ' shared cmd can run again on the next Load.
            Call ShowError(ex, "PrintPreview_Load")
            If reader IsNot Nothing Then reader.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Adds the shared table to the body after the title, then writes header row 0 from the display
    ''' names in fields(0, ...), adding the unit in brackets; it must run after fields is filled and
    ''' before any record row is written.
    ''' </summary>
    Sub headers_add_units()

        'Now add table to document
        Me.C1PrintDocument1.Body.Children.Add(table)

        'Enter the data units into header
        For p = 1 To field_count

            ' Right alignment is the default for each column; the Else branch below resets plain
            ' text columns to centred.
            table.Cols(p - 1).Style.TextAlignHorz = AlignHorzEnum.Right

            ' InStr catches any display name containing Odometer, such as Start Odometer, and Trip
            ' and Distance take the same distance unit.
            If InStr(1, fields(0, p), "Odometer") > 0 Or InStr(1, fields(0, p), "End Odometer") > 0 Or fields(0, p) = "Trip" Or fields(0, p) = "Distance" Then
                table.Cells(0, p - 1).Text = fields(0, p) & " (" & units_distance & ")"

            ElseIf fields(0, p) = "Fuel Qty" Then
                table.Cells(0, p - 1).Text = fields(0, p) & " (" & units_volume & ")"

            ElseIf fields(0, p) = "Economy" Then
                table.Cells(0, p - 1).Text = fields(0, p) & " (" & units_economy & ")"

            ElseIf fields(0, p) = "Cost / Qty" Then
                ' Cost / Qty gets no unit suffix but keeps the right alignment set above.
                table.Cells(0, p - 1).Text = fields(0, p)

            ElseIf fields(0, p) = "Fuel Cost" Or fields(0, p) = "Total" Or fields(0, p) = "Parts" Or fields(0, p) = "Labor" Or fields(0, p) = "Tax" Then
                ' Money columns take the currency symbol in brackets.
                table.Cells(0, p - 1).Text = fields(0, p) & " (" & currency_symbol & ")"

            Else
                table.Cells(0, p - 1).Text = fields(0, p)
                table.Cols(p - 1).Style.TextAlignHorz = AlignHorzEnum.Center
            End If
        Next p

        'set row name to auto print on each page
        table.RowGroups(0, 1).PageHeader = True

        'add a line under the column names
        table.Rows(0).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", System.Drawing.Color.Black)


    End Sub

    ''' <summary>
    ''' When chkPrintDateRange is ticked, column 3 of the fuel row is read as an integer and the row
    ''' is printed only if it lies between start_date and end_date inclusive; otherwise every row is
    ''' printed.
    ''' </summary>
    Sub print_record_list_fuel()

        If frmPrintOptions.chkPrintDateRange.CheckState = CheckState.Checked Then

            If CInt(reader(3)) >= start_date And CInt(reader(3)) <= end_date Then
                Call get_print_fields_fuel()
            End If

        Else

            Call get_print_fields_fuel()

        End If

    End Sub

    ''' <summary>
    ''' Writes the current reader row into table row record_count, formatting each selected column
    ''' by its database name, then adds the row's cost, distance and quantity to the totals.
    ''' </summary>
    Sub get_print_fields_fuel()

        ' Incremented before writing, so the first record lands in row 1 under the header.
        record_count = record_count + 1
        Dim p As Integer
        Dim item As String

        item = ""

        For p = 1 To field_count
            Dim fval As Single
            ' Odometer and Trip go through format_distance and are shown whole, while Fillup is a
            ' flag: a stored 1 prints Yes, and any other value prints No.
            If fields(1, p) = "Odometer" Or fields(1, p) = "Trip" Or fields(1, p) = "Fillup" Then
                If fields(1, p) = "Fillup" Then
                    'Fillup boolean
                    If CInt(reader.GetValue(reader.GetOrdinal(fields(1, p)))) = 1 Then
                        item = "Yes"
                    Else
                        item = "No"
                    End If
                Else
                    fval = reader.GetValue(reader.GetOrdinal(fields(1, p)))
                    item = VB6.Format(format_distance(fval), "0")
                End If
            ElseIf fields(1, p) = "Qty" Then
                fval = reader.GetValue(reader.GetOrdinal(fields(1, p)))
                ' Volume is shown with one decimal, cost with two, and cost per unit with three.
                item = VB6.Format(format_volume(fval), "0.0")
            ElseIf fields(1, p) = "Cost" Then
                item = VB6.Format(CSng(reader.GetValue(reader.GetOrdinal(fields(1, p)))), "0.00")
            ElseIf fields(1, p) = "CostQty" Then
                item = VB6.Format(CSng(reader.GetValue(reader.GetOrdinal(fields(1, p)))), "0.000")
            ElseIf fields(1, p) = "Date" Then
                Dim user_date As String
                user_date = reader.GetString(reader.GetOrdinal(fields(1, p)))
                ' Dates are read as text and passed to fmtDate for display.
                item = fmtDate(user_date)
            ElseIf fields(1, p) = "Economy" Then
                Dim trip_dist As Single '(trip)
                ' Per-row economy uses that row's own Qty and Trip, both converted to display
                ' units before calc_econ.
                fval = reader.GetValue(reader.GetOrdinal("Qty"))
                trip_dist = reader.GetValue(reader.GetOrdinal("Trip"))
                item = calc_econ(format_volume(fval), format_distance(trip_dist))
            Else
                ' Any other column is printed as its stored text.
                item = reader.GetString(reader.GetOrdinal(fields(1, p)))
            End If
            table.Cells(record_count, p - 1).Text = item

        Next p

        'summation fields
        total_cost = total_cost + CSng(reader.GetValue(8))
        ' Totals use fixed ordinals of the SELECT * row (8 for cost, 5 for distance, 7 for
        ' quantity) and are added whether or not those columns are shown, so the totals row and
        ' the summaries have them for every printed row.
        total_dist = total_dist + CSng(reader.GetValue(5))
        total_units = total_units + CSng(reader.GetValue(7))

    End Sub

    ''' <summary>
    ''' Same inclusive date test as for fuel, on column 3 of the trip row.
    ''' </summary>
    Sub print_record_list_trip()


        If frmPrintOptions.chkPrintDateRange.CheckState = CheckState.Checked Then

            If CInt(reader(3)) >= start_date And CInt(reader(3)) <= end_date Then
                Call get_print_fields_trip()
            End If

        Else

            Call get_print_fields_trip()

        End If

    End Sub

    ''' <summary>
    ''' Fills the next table row from a trip record: odometer readings and distance go through
    ''' format_distance, dates through fmtDate, and everything else is printed as text. After the
    ''' row, only distance is totalled, from ordinal 10, so the cost, labour, parts and tax totals
    ''' stay at 0 for trips.
    ''' </summary>
    Sub get_print_fields_trip()

        record_count = record_count + 1
        Dim p As Integer
        Dim item As String

        item = ""

        For p = 1 To field_count
            If fields(1, p) = "StartOdometer" Or fields(1, p) = "EndOdometer" Or fields(1, p) = "Distance" Then
                Dim fval As Single
                fval = reader.GetValue(reader.GetOrdinal(fields(1, p)))
                item = VB6.Format(format_distance(fval), "0")
            ElseIf fields(1, p) = "StartDate" Or fields(1, p) = "EndDate" Then
                Dim user_date As String
                user_date = reader.GetString(reader.GetOrdinal(fields(1, p)))
                item = fmtDate(user_date)
            Else
                item = reader.GetString(reader.GetOrdinal(fields(1, p)))
            End If
            table.Cells(record_count, p - 1).Text = item

        Next p

        'summation fields
        total_dist = total_dist + CSng(reader.GetValue(10))


    End Sub

    ''' <summary>
    ''' Service rows keep their date in column 4, so the inclusive range test reads that column
    ''' instead of column 3.
    ''' </summary>
    Sub print_record_list_service()

        If frmPrintOptions.chkPrintDateRange.CheckState = CheckState.Checked Then

            If CInt(reader(4)) >= start_date And CInt(reader(4)) <= end_date Then
                Call get_print_fields_service()
            End If

        Else

            Call get_print_fields_service()

        End If

    End Sub

    ''' <summary>
    ''' Fills the next table row from a service record: odometer through format_distance, dates
    ''' through fmtDate, and money columns with two decimals, adding each selected money column to
    ''' its own total.
    ''' </summary>
    Sub get_print_fields_service()

        record_count = record_count + 1
        Dim p As Integer
        Dim item As String

        item = ""

        For p = 1 To field_count
            If fields(1, p) = "Odometer" Then
                Dim fval As Single
                fval = reader.GetValue(reader.GetOrdinal(fields(1, p)))
                item = VB6.Format(format_distance(fval), "0")
            ElseIf fields(1, p) = "Date" Then
                Dim user_date As String
                user_date = reader.GetString(reader.GetOrdinal(fields(1, p)))
                item = fmtDate(user_date)
            ElseIf fields(1, p) = "Cost" Or fields(1, p) = "Labor" Or fields(1, p) = "Parts" Or fields(1, p) = "Tax" Then
                item = VB6.Format(CSng(reader.GetValue(reader.GetOrdinal(fields(1, p)))), "0.00")

                'Summations
                ' Labor, parts and tax totals only grow for the columns that are selected.
                If fields(1, p) = "Labor" Then
                    total_labor = total_labor + CSng(reader.GetValue(reader.GetOrdinal(fields(1, p))))
                ElseIf fields(1, p) = "Parts" Then
                    total_parts = total_parts + CSng(reader.GetValue(reader.GetOrdinal(fields(1, p))))
                ElseIf fields(1, p) = "Tax" Then
                    total_tax = total_tax + CSng(reader.GetValue(reader.GetOrdinal(fields(1, p))))
                End If

            Else
                item = reader.GetString(reader.GetOrdinal(fields(1, p)))
            End If
            table.Cells(record_count, p - 1).Text = item

        Next p

        ' As for fuel, the cost is summed whether or not its column is printed, so the service
        ' summary's Unknown and TOTAL rows cover every printed row.
        total_cost = total_cost + CSng(reader.GetValue(reader.GetOrdinal("Cost")))

    End Sub

    ''' <summary>
    ''' Memo rows are never date-filtered; every selected column is read as text into the next table
    ''' row.
    ''' </summary>
    Sub print_record_list_memo()

        record_count = record_count + 1

        Dim p As Integer
        Dim item As String

        item = ""

        For p = 1 To field_count
            item = reader.GetString(reader.GetOrdinal(fields(1, p)))
            table.Cells(record_count, p - 1).Text = item

        Next p

    End Sub

    ''' <summary>
    ''' Returns the text at column lbl, a space, the text at column vl and a line break, or an empty
    ''' string when either column is null or the value text is empty; for example, label "Oil" and
    ''' value "Filter" give "Oil Filter" and a line break.
    ''' </summary>
    Function print_line(ByVal lbl As Integer, ByVal vl As Integer) As String

        Dim value As String
        Dim label As String

        value = ""
        label = ""

        print_line = ""


        If reader(lbl) IsNot DBNull.Value And reader(vl) IsNot DBNull.Value Then
            value = reader.GetString(vl)
            If value.Length > 0 Then
                label = reader.GetString(lbl)
                print_line = label & " " & value & vbCrLf
            End If
        End If

    End Function

    ''' <summary>
    ''' Appends a "Summary by" heading and a four-column table. For each category row of
    ''' category_table, it sums cost and trip distance over the vehicle's fuel records whose type
    ''' column equals that category. It then writes one row per category, an Unknown row with what
    ''' is left of the totals, and a TOTAL row.
    ''' </summary>
    Sub print_summary_fuel(ByVal type As String, ByVal category_table As String)

        'cost, distance

        Dim cmd2 As OleDbCommand
        ' A second command carries the per-category query while reader stays open on cmd over the
        ' category list; both use the shared connection con.
        cmd2 = New OleDbCommand
        cmd2.Connection = con

        ' Row 0 sums cost and row 1 distance for each category; index 0 stays unused because p
        ' starts at 1, and the limit of 105 below matches the array bound.
        Dim fuel_summary(1, 105) As Single

        Dim paragraph1 As C1.C1Preview.RenderParagraph
        Dim summary_table As C1.C1Preview.RenderTable

        paragraph1 = New C1.C1Preview.RenderParagraph(AlignHorzEnum.Center)
        paragraph1.Content.AddText(vbCrLf & "Summary by " & type & vbCrLf)
        paragraph1.Style.FontBold = True
        Me.C1PrintDocument1.Body.Children.Add(paragraph1)

        Dim reader2 As OleDbDataReader
        summary_table = New C1.C1Preview.RenderTable()
        Me.C1PrintDocument1.Body.Children.Add(summary_table)
        summary_table.Cells(0, 0).Text = "Total (" & currency_symbol & ")"
        summary_table.Cells(0, 1).Text = "Distance (" & units_distance & ")"
        summary_table.Cells(0, 2).Text = "Distance (%)"
        summary_table.Cells(0, 3).Text = type

        'Draw under column headings
        summary_table.Rows(0).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", System.Drawing.Color.Black)
        'Align columns
        summary_table.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        summary_table.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
        summary_table.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        summary_table.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Center


        'init remainder
        remainder_cost = total_cost
        ' Both remainders start from the record-pass totals and shrink by each category's sums.
        remainder_dist = total_dist

        ' Each row of category_table has in its fourth column, GetString(3), the name compared
        ' against the record column named by type.
        cmd.CommandText = "SELECT * FROM " & category_table & " WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"

        reader = cmd.ExecuteReader()
        ' p counts categories and doubles as the summary table row, so row 1 holds the first
        ' category.
        p = 0
        If reader.HasRows Then

            'Loop through each master record
            'Subtotal item cost
            'get date for item


            While reader.Read

                p = p + 1

                ' Stops before p could index past the 105 slots of the arrays.
                If p > 105 Then
                    Exit While
                End If

                'lookup in db2

                cmd2.CommandText = "SELECT [Cost],[Trip],[Date] FROM " & _
                    "AutoFileFuel WHERE REC_STATUS <> 2 AND " & type & "=?" & _
                    " AND [Key] like ?"
                ' type is a column name written into the SQL text, while the category name and
                ' vehicle key go in as ? parameters, in that order.
                cmd2.Parameters.Clear()
                cmd2.Parameters.AddWithValue("@value", reader.GetString(3))
                cmd2.Parameters.AddWithValue("@key", VB6.GetItemString(MainForm.lstKeys, selected_print_vehicle) & "-%")
                reader2 = cmd2.ExecuteReader()

                If reader2.HasRows Then

                    While reader2.Read

                        If frmPrintOptions.chkPrintDateRange.CheckState = CheckState.Checked Then

                            ' Same inclusive yyyyMMdd test as the record pass, on the Date column,
                            ' so the sums cover the same records as total_cost and total_dist.
                            If CInt(reader2(2)) >= start_date And CInt(reader2(2)) <= end_date Then
                                fuel_summary(0, p) = fuel_summary(0, p) + CSng(reader2.GetValue(0))
                                fuel_summary(1, p) = fuel_summary(1, p) + CSng(reader2.GetValue(1))
                            End If

                        Else

                            fuel_summary(0, p) = fuel_summary(0, p) + CSng(reader2.GetValue(0))
                            fuel_summary(1, p) = fuel_summary(1, p) + CSng(reader2.GetValue(1))

                        End If

                    End While

                End If

                ' Closed before the next category's query reuses cmd2.
                reader2.Close()

                summary_table.Cells(p, 0).Text = Format(fuel_summary(0, p), "0.00")
                summary_table.Cells(p, 1).Text = Format(format_distance(fuel_summary(1, p)), "0")
                summary_table.Cells(p, 3).Text = reader.GetString(3)
                ' The percentage is the category's share of total distance, e.g. 250 of 1000 gives
                ' 25.0; it is left blank when total_dist is 0, so no value is computed from a zero
                ' divisor.
                If total_dist > 0 Then
                    summary_table.Cells(p, 2).Text = Format((fuel_summary(1, p) * 100 / total_dist), "0.0")
                End If

                ' After the loop, the remainders hold the cost and distance of printed records
                ' whose value matches no listed category.
                remainder_cost = remainder_cost - fuel_summary(0, p)
                remainder_dist = remainder_dist - fuel_summary(1, p)

            End While


        End If

        reader.Close()

        'add undefined item 
        summary_table.Cells(p + 1, 0).Text = Format(remainder_cost, "0.00")
        ' The Unknown row sits at p + 1, right after the last category; with no categories p is 0,
        ' so Unknown is row 1 and TOTAL is row 2.
        summary_table.Cells(p + 1, 1).Text = Format(format_distance(remainder_dist), "0")
        summary_table.Cells(p + 1, 3).Text = "Unknown"
        If total_dist > 0 Then
            summary_table.Cells(p + 1, 2).Text = Format((remainder_dist * 100 / total_dist), "0.0")
        End If

        'Draw a line under this row
        summary_table.Rows(p + 1).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", System.Drawing.Color.Black)


        'and print out totals
        summary_table.Cells(p + 2, 0).Text = Format(total_cost, "0.00")
        summary_table.Cells(p + 2, 1).Text = Format(format_distance(total_dist), "0")
        ' The percentage is fixed at 100.0 because this row is total_dist itself.
        summary_table.Cells(p + 2, 2).Text = "100.0"
        summary_table.Cells(p + 2, 3).Text = "TOTAL"


    End Sub

    ''' <summary>
    ''' Same pattern as the fuel summary but for distance only: three columns, with each category's
    ''' trip Distance summed where the type column matches, filtered on StartDate.
    ''' </summary>
    Sub print_summary_trips(ByVal type As String, ByVal category_table As String)

        'distance

        Dim cmd2 As OleDbCommand
        cmd2 = New OleDbCommand
        cmd2.Connection = con

        ' Only row 1, the distance sum, is used; row 0 stays zero.
        Dim summary(1, 105) As Single

        Dim paragraph1 As C1.C1Preview.RenderParagraph
        Dim summary_table As C1.C1Preview.RenderTable

        paragraph1 = New C1.C1Preview.RenderParagraph(AlignHorzEnum.Center)
        paragraph1.Content.AddText(vbCrLf & "Summary by " & type & vbCrLf)
        paragraph1.Style.FontBold = True
        Me.C1PrintDocument1.Body.Children.Add(paragraph1)

        Dim reader2 As OleDbDataReader
        summary_table = New C1.C1Preview.RenderTable()
        Me.C1PrintDocument1.Body.Children.Add(summary_table)
        summary_table.Cells(0, 0).Text = "Distance (" & units_distance & ")"
        summary_table.Cells(0, 1).Text = "Distance (%)"
        summary_table.Cells(0, 2).Text = type

        'Draw under column headings
        summary_table.Rows(0).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", System.Drawing.Color.Black)
        'Align columns
        summary_table.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        summary_table.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
        summary_table.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Center

        'init remainder
        remainder_dist = total_dist

        ' Each of the four calls from Load runs this on its own category table, reusing reader and
        ' cmd after the previous call closed them.
        cmd.CommandText = "SELECT * FROM " & category_table & " WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"

        reader = cmd.ExecuteReader()
        p = 0

        If reader.HasRows Then
            'Loop through each master record

            While reader.Read

                p = p + 1

                If p > 105 Then
                    Exit While
                End If

                'lookup in db2

                cmd2.CommandText = "SELECT [Distance],[StartDate] FROM " & _
                    "AutoFileTrip WHERE REC_STATUS <> 2 AND " & type & "=?" & _
                    " AND [Key] like ?"
                cmd2.Parameters.Clear()
                cmd2.Parameters.AddWithValue("@value", reader.GetString(3))
                cmd2.Parameters.AddWithValue("@key", VB6.GetItemString(MainForm.lstKeys, selected_print_vehicle) & "-%")
                reader2 = cmd2.ExecuteReader()

                If reader2.HasRows Then

                    While reader2.Read

                        If frmPrintOptions.chkPrintDateRange.CheckState = CheckState.Checked Then

                            ' A trip counts in the range by its StartDate alone.
                            If CInt(reader2(1)) >= start_date And CInt(reader2(1)) <= end_date Then
                                summary(1, p) = summary(1, p) + CSng(reader2.GetValue(0))
                            End If

                        Else

                            summary(1, p) = summary(1, p) + CSng(reader2.GetValue(0))

                        End If

                    End While

                End If

                reader2.Close()

                summary_table.Cells(p, 0).Text = Format(format_distance(summary(1, p)), "0")
                summary_table.Cells(p, 2).Text = reader.GetString(3)
                If total_dist > 0 Then
                    ' Share of total distance with one decimal, skipped when total_dist is 0.
                    summary_table.Cells(p, 1).Text = Format((summary(1, p) * 100 / total_dist), "0.0")
                End If

                ' What is left after every category is printed below as Unknown.
                remainder_dist = remainder_dist - summary(1, p)

            End While

        End If

        reader.Close()

        'and undefined item 
        summary_table.Cells(p + 1, 0).Text = Format(format_distance(remainder_dist), "0")
        ' Unknown sits at p + 1, below the last category row.
        summary_table.Cells(p + 1, 2).Text = "Unknown"
        If total_dist > 0 Then
            summary_table.Cells(p + 1, 1).Text = Format((remainder_dist * 100 / total_dist), "0.0")
        End If

        'Draw a line under this row
        summary_table.Rows(p + 1).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", System.Drawing.Color.Black)

        'and print out totals
        summary_table.Cells(p + 2, 0).Text = Format(format_distance(total_dist), "0")
        ' The percentage is fixed at 100.0 because this row is total_dist itself.
        summary_table.Cells(p + 2, 1).Text = "100.0"
        summary_table.Cells(p + 2, 2).Text = "TOTAL"


    End Sub

    ''' <summary>
    ''' Cost-only summary for service records, with no percentage column. It relies on total_cost,
    ''' which counts every printed row.
    ''' </summary>
    Sub print_summary_service(ByVal type As String, ByVal category_table As String)

        'cost

        Dim cmd2 As OleDbCommand
        ' cmd2 runs the per-category cost sum while the category reader stays open on cmd.
        cmd2 = New OleDbCommand
        cmd2.Connection = con

        ' Only row 0, the cost sum, is used.
        Dim summary(1, 105) As Single

        Dim paragraph1 As C1.C1Preview.RenderParagraph
        Dim summary_table As C1.C1Preview.RenderTable

        paragraph1 = New C1.C1Preview.RenderParagraph(AlignHorzEnum.Center)
        paragraph1.Content.AddText(vbCrLf & "Summary by " & type & vbCrLf)
        paragraph1.Style.FontBold = True
        Me.C1PrintDocument1.Body.Children.Add(paragraph1)

        Dim reader2 As OleDbDataReader
        summary_table = New C1.C1Preview.RenderTable()
        Me.C1PrintDocument1.Body.Children.Add(summary_table)
        summary_table.Cells(0, 0).Text = "Total (" & currency_symbol & ")"
        summary_table.Cells(0, 1).Text = type

        'Draw under column headings
        summary_table.Rows(0).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", System.Drawing.Color.Black)
        'Align columns
        summary_table.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        summary_table.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center

        'init remainder
        remainder_cost = total_cost

        ' Categories come back in Key order, which sets the row order of the summary.
        cmd.CommandText = "SELECT * FROM " & category_table & " WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"

        reader = cmd.ExecuteReader()
        p = 0

        If reader.HasRows Then
            'Loop through each master record

            While reader.Read

                p = p + 1

                If p > 105 Then
                    Exit While
                End If

                'lookup in db2

                cmd2.CommandText = "SELECT [Cost],[Date] FROM " & _
                    "AutoFileSDat WHERE REC_STATUS <> 2 AND " & type & "=?" & _
                    " AND [Key] like ?"
                cmd2.Parameters.Clear()
                cmd2.Parameters.AddWithValue("@value", reader.GetString(3))
                cmd2.Parameters.AddWithValue("@key", VB6.GetItemString(MainForm.lstKeys, selected_print_vehicle) & "-%")
                reader2 = cmd2.ExecuteReader()

                If reader2.HasRows Then

                    While reader2.Read

                        If frmPrintOptions.chkPrintDateRange.CheckState = CheckState.Checked Then

                            ' Column 1 of the Cost, Date select holds the service date tested
                            ' against the range.
                            If CInt(reader2(1)) >= start_date And CInt(reader2(1)) <= end_date Then
                                summary(0, p) = summary(0, p) + CSng(reader2.GetValue(0))
                            End If

                        Else

                            summary(0, p) = summary(0, p) + CSng(reader2.GetValue(0))

                        End If

                    End While

                End If

                reader2.Close()

                summary_table.Cells(p, 0).Text = Format(summary(0, p), "0.00")
                summary_table.Cells(p, 1).Text = reader.GetString(3)

                ' Subtracting each category's cost leaves, after the loop, the cost of printed
                ' service records in no listed category.
                remainder_cost = remainder_cost - summary(0, p)

            End While

        End If

        reader.Close()

        'and undefined item 
        summary_table.Cells(p + 1, 0).Text = Format(remainder_cost, "0.00")
        ' With no categories p is 0, so Unknown is row 1 and TOTAL row 2.
        summary_table.Cells(p + 1, 1).Text = "Unknown"

        'Draw a line under this row
        summary_table.Rows(p + 1).Style.GridLines.Bottom = New C1.C1Preview.LineDef("0.5mm", System.Drawing.Color.Black)


        'and print out totals
        summary_table.Cells(p + 2, 0).Text = Format(total_cost, "0.00")
        ' The TOTAL row repeats total_cost, which equals the category rows plus Unknown.
        summary_table.Cells(p + 2, 1).Text = "TOTAL"


    End Sub

End Class
