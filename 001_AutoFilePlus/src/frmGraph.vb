' Plots a vehicle's fuel economy, monthly fuel or service cost, or monthly distance over a chosen
' date range, reading the fuel, service and trip tables through the shared command cmd. On load it
' copies the main form's vehicles in order, appends "All Vehicles" and restores the last settings
' from the INI file. The quick-range combo fills both date pickers and uses its Tag as a flag so
' the pickers' change handlers leave it alone. The Graph button saves the settings, reads the
' dates back as yyyymmdd integers and fills one chart series, which Print and Save then output.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmGraph
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' One reader slot is reused by every query in cmdGraph_Click, and each reader is closed before
	''' cmd is executed again.
	''' </summary>
	Private reader As System.Data.OleDb.OleDbDataReader
	
    ''' <summary>
    ''' The end picker is always now. Day ranges subtract whole days, and month ranges step the
    ''' month back while keeping today's day, clamped to the target month's length. Example: on 31
    ''' May, Last 1 month gives X = 4 and a start of 30 April; on 10 February, Last 3 months gives X
    ''' = -1, so the start is 10 November of the previous year.
    ''' </summary>
    Private Sub cboRange_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRange.TextChanged
        Dim X As Short
        ' Does nothing while the form is hidden.
        If Not Me.Visible Then Exit Sub

        'Quick Date Range Changed - Set From and To dates appropriately
        If cboRange.Text = "Custom Dates" Then Exit Sub
        'NOTE: Set tag to disable tag check
        cboRange.Tag = "working"
        ' Any text not matched below leaves X at 0, which the X < 1 branch turns into December of
        ' the previous year.
        X = 0
        DTGraphEnd.Value = Now
        DTGraphStart.Value = Now

        If cboRange.Text = "Last 7 days" Then
            ' Whole OLE days are subtracted, so the start keeps the current time of day.
            DTGraphStart.Value = Date.FromOADate(Now.ToOADate - 7)
        ElseIf cboRange.Text = "Last 14 days" Then
            DTGraphStart.Value = Date.FromOADate(Now.ToOADate - 14)
        Else
            If cboRange.Text = "Last 1 month" Then
                X = DTGraphStart.Value.Month - 1
            ElseIf cboRange.Text = "Last 2 months" Then
                X = DTGraphStart.Value.Month - 2
            ElseIf cboRange.Text = "Last 3 months" Then
                X = DTGraphStart.Value.Month - 3
            ElseIf cboRange.Text = "Last 6 months" Then
                X = DTGraphStart.Value.Month - 6
            ElseIf cboRange.Text = "Last 9 months" Then
                X = DTGraphStart.Value.Month - 9
            ElseIf cboRange.Text = "Last 12 months" Then
                X = DTGraphStart.Value.Month - 12
            End If

            'Reset date for months ( < 12 )
            If X < 1 Then
                ' X runs from -11 to 0 here, and adding 12 maps it onto months 1 to 12 of the
                ' previous year; Last 12 months always lands here, on the same month a year back.
                ' Math.Min avoids invalid dates such as 31 February.
                DTGraphStart.Value = New Date(System.DateTime.Now.Year - 1, X + 12, Math.Min(System.DateTime.Now.Day, Date.DaysInMonth(System.DateTime.Now.Year - 1, X + 12)))
            Else
                DTGraphStart.Value = New Date(System.DateTime.Now.Year, X, Math.Min(System.DateTime.Now.Day, Date.DaysInMonth(System.DateTime.Now.Year, X)))
            End If
        End If
        ' Clearing the working flag lets later picker edits mark the range as Custom Dates again.
        cboRange.Tag = "done"
    End Sub

    ''' <summary>
    ''' Choosing from the list reruns the same date calculation as typing a range.
    ''' </summary>
    Private Sub cboRange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRange.SelectedIndexChanged
        'Make some settings on entry
        cboRange_TextChanged(cboRange, New System.EventArgs())
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub SetVehicleKeyParameter()
        ' cmd is shared by every query, so its parameters are cleared before the one key value is
        ' added; the ? placeholder in each SQL string takes it by position.
        cmd.Parameters.Clear()
        ' The key is taken from MainForm.lstKeys at the same index as the vehicle list, with '-%'
        ' appended for a prefix LIKE. That index matching holds only because Load copies the
        ' vehicles in order.
        cmd.Parameters.AddWithValue("@Key", VB6.GetItemString(MainForm.lstKeys, cboVehicles.SelectedIndex) & "-%")
    End Sub

	''' <summary>
	''' The series is cleared once, and exactly one topic branch refills it, chosen by the topic's
	''' text; a text that matches no branch leaves the chart empty.
	''' </summary>
	Private Sub cmdGraph_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGraph.Click
		
        Dim tmpstr As String
        Dim strKey As String
        Dim strRecord As String
        Dim strValue As String
        Dim strTextDef As String
        Dim ini As String
        Dim SQL As String
        Dim startYmd As Object
        Dim endYmd As Object
        Dim yearMonth As Integer
        Dim avedate As Object
        Dim firstFuel As Short
        Dim qty As Single
        Dim dist As Single
        Dim volume As Double
        Dim distance As Double
        Dim tmpdate As Object
        Dim tmpeconomy As String
        Dim prevEndReading As Single
        Dim Var1 As Single
        Dim endReading As Single
        Dim plotMonth As Integer

        strKey = "Main"
        strRecord = "GraphDateStart"
        strValue = VB6.Format(DTGraphStart.Value)
        ' The four settings are saved before validation, so a rejected choice is still restored
        ' the next time the form opens.
        result = WriteINI(strKey, strRecord, strValue, INIfile)

        strKey = "Main"
        strRecord = "GraphDateEnd"
        strValue = VB6.Format(DTGraphEnd.Value)
        result = WriteINI(strKey, strRecord, strValue, INIfile)

        strKey = "Main"
        strRecord = "GraphTopic"
        strValue = VB6.Format(lstTopics.SelectedIndex)
        result = WriteINI(strKey, strRecord, strValue, INIfile)

        strKey = "Main"
        strRecord = "GraphVehicle"
        strValue = VB6.Format(cboVehicles.SelectedIndex)
        result = WriteINI(strKey, strRecord, strValue, INIfile)

        'Validation Checks
        If cboVehicles.Text = "All Vehicles" And _
           (lstTopics.SelectedIndex = 0 Or _
            lstTopics.SelectedIndex = 3) Then
            ' Validation tests topic indexes 0 and 3 while the branches below match by text, so
            ' those two topics must stay at those positions in lstTopics.
            MsgBox("Fuel Economy and Distance by Month cannot be graphed for all vehicles." & CR & CR & _
                   "Please select a single vehicle.", vbInformation, "Data Problem")


            Exit Sub
        End If
        'Set dates as integers
        strKey = "Main"
        strRecord = "GraphDateStart"
        strTextDef = Now
        ini = ReadINI(strKey, strRecord, strTextDef, INIfile)
        ' Dates become yyyymmdd integers for range checks and month loops: 5 March 2024 gives
        ' 2024*10000 + 3*100 + 5 = 20240305. They are parsed from the INI text just written, not
        ' taken from the pickers.
        startYmd = Year(CDate(ini)) * 10000 + Month(CDate(ini)) * 100 + DateAndTime.Day(CDate(ini))
        strKey = "Main"
        strRecord = "GraphDateEnd"
        strTextDef = Now
        ini = ReadINI(strKey, strRecord, strTextDef, INIfile)
        endYmd = Year(CDate(ini)) * 10000 + Month(CDate(ini)) * 100 + DateAndTime.Day(CDate(ini))
        'Fix dates to have begin and end times
        DTGraphStart.Value = New Date(DTGraphStart.Value.Year, DTGraphStart.Value.Month, DTGraphStart.Value.Day, 0, 0, 0)
        ' The queries below work only from startYmd and endYmd, not from these picker values.
        DTGraphEnd.Value = New Date(DTGraphEnd.Value.Year, DTGraphEnd.Value.Month, DTGraphEnd.Value.Day, 23, 59, 59)

        ' Only series 0 of group 0 is used, and clearing it stops a new graph from adding points
        ' to the previous one.
        C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).X.Clear()
        C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).Y.Clear()

        C1Chart1.ChartArea.AxisX.AnnoFormat = CType(0, C1.Win.C1Chart.FormatEnum)
        If lstTopics.Text = "Fuel Economy" Then
            C1Chart1.ChartArea.AxisX.AnnoFormat = CType(7, C1.Win.C1Chart.FormatEnum)


            'Econ   - Trip   divided by   Fuel Quantity
            SetVehicleKeyParameter()
            ' All live fuel records for the vehicle are read and the date range is applied in code
            ' rather than in the SQL.
            SQL = "SELECT * FROM AutoFileFuel WHERE REC_STATUS <> 2 AND " & "Key like ? " & "ORDER BY [Key] ASC"
            cmd.CommandText = SQL
            reader = cmd.ExecuteReader

            If reader.HasRows Then
                Do While reader.Read
                    ' Column 3 is converted to an integer and compared with the yyyymmdd bounds,
                    ' so it must hold a date in that form.
                    If (CInt(reader.Item(3)) >= startYmd) And (CInt(reader.Item(3)) <= endYmd) Then
                        tmpstr = reader.Item(3)
                        ' The dots in fmtDate4Y's result are turned into slashes before DateValue
                        ' parses it.
                        tmpdate = DateValue(Replace(fmtDate4Y(tmpstr), ".", "/"))
                        qty = reader.GetValue(reader.GetOrdinal("Qty"))
                        volume = format_volume(qty)
                        dist = reader.GetValue(reader.GetOrdinal("Trip"))
                        distance = format_distance(dist)
                        tmpeconomy = calc_econ(volume, distance)
                        ' A "-" result from calc_econ is plotted as 0 so that CDbl gets a number.
                        If tmpeconomy = "-" Then tmpeconomy = "0"

                        C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).X.Add(tmpdate)
                        C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).Y.Add(CDbl(tmpeconomy))

                        If firstFuel = 0 Then
                            avedate = tmpdate
                            firstFuel = 99
                        End If
                    End If
                Loop
            End If
            reader.Close()
            With C1Chart1
                .ChartGroups.Group0.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot
                .Text = "Fuel Economy"
                .ChartArea.AxisY.Text = "Fuel Economy (" & units_economy & ")"
                .ChartArea.AxisX.Text = "Date"
                .ChartArea.AxisY.Min = 0
            End With
        ElseIf lstTopics.Text = "Fuel Cost by Month" Then
            C1Chart1.ChartArea.AxisX.AnnoFormat = CType(7, C1.Win.C1Chart.FormatEnum)
            C1Chart1.ChartArea.AxisX.AnnoFormatString = "MMM yy"
            ' The month loop works on yyyymm: padding to eight digits and keeping six turns
            ' 20240305 into 202403. After December, 202412 + 1 gives 202413, and adding 88 gives
            ' 202501. Every month in the range gets a bar, 0 when it has no records.
            yearMonth = CDbl(VB.Left(VB6.Format(startYmd, "00000000"), 6))
            Do While yearMonth <= CDbl(VB.Left(VB6.Format(endYmd, "00000000"), 6))
                Var1 = 0
                If cboVehicles.Text = "All Vehicles" Then
                    ' All Vehicles drops the key filter, so the key parameter left from an earlier
                    ' query must be cleared; the month goes into the SQL as a text prefix on Date.
                    cmd.Parameters.Clear()
                    cmd.CommandText = "SELECT Cost FROM AutoFileFuel WHERE REC_STATUS <> 2 AND Date like '" & VB6.Format(yearMonth, "000000") & "%'"
                Else
                    SetVehicleKeyParameter()
                    cmd.CommandText = "SELECT Cost FROM AutoFileFuel WHERE REC_STATUS <> 2 AND " & "Key like ? " & "AND Date like '" & VB6.Format(yearMonth, "000000") & "%'"
                End If
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    Do While reader.Read
                        ' The costs of all the month's records are summed into Var1, which is
                        ' reset at the start of each pass.
                        Var1 = Var1 + reader.Item(0)
                    Loop
                End If
                ' Each bar is placed on the first day of its month.
                C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).X.Add(DateValue(Replace(fmtDate4Y(VB6.Format(yearMonth, "000000") & "01"), ".", "/")))
                C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).Y.Add(CDbl(Var1))
                yearMonth = yearMonth + 1
                If VB.Right(VB6.Format(yearMonth, "000000"), 2) = "13" Then yearMonth = yearMonth + 88
                reader.Close()
            Loop
            With C1Chart1
                .ChartGroups.Group0.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
                .Text = "Fuel Cost by Month"
                .ChartArea.AxisY.Text = "Fuel Cost"
                .ChartArea.AxisX.Text = "Month"
                .ChartArea.AxisY.Min = 0
            End With
        ElseIf lstTopics.Text = "Service Cost by Month" Then
            C1Chart1.ChartArea.AxisX.AnnoFormat = CType(7, C1.Win.C1Chart.FormatEnum)
            C1Chart1.ChartArea.AxisX.AnnoFormatString = "MMM yy"
            ' This is the same month loop as for fuel cost, run against the service table
            ' AutoFileSDat.
            yearMonth = CDbl(VB.Left(VB6.Format(startYmd, "00000000"), 6))
            Do While yearMonth <= CDbl(VB.Left(VB6.Format(endYmd, "00000000"), 6))
                Var1 = 0
                If cboVehicles.Text = "All Vehicles" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "SELECT Cost FROM AutoFileSDat WHERE REC_STATUS <> 2 AND Date like '" & VB6.Format(yearMonth, "000000") & "%'"
                Else
                    SetVehicleKeyParameter()
                    cmd.CommandText = "SELECT Cost FROM AutoFileSDat WHERE REC_STATUS <> 2 AND " & "Key like ? " & "AND Date like '" & VB6.Format(yearMonth, "000000") & "%'"
                End If
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    Do While reader.Read
                        Var1 = Var1 + reader.Item(0)
                    Loop
                End If
                C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).X.Add(DateValue(Replace(fmtDate4Y(VB6.Format(yearMonth, "000000") & "01"), ".", "/")))
                C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).Y.Add(CDbl(Var1))
                yearMonth = yearMonth + 1
                If VB.Right(VB6.Format(yearMonth, "000000"), 2) = "13" Then yearMonth = yearMonth + 88
                reader.Close()
            Loop
            With C1Chart1
                .ChartGroups.Group0.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
                .Text = "Service Cost by Month"
                .ChartArea.AxisY.Text = "Service Cost"
                .ChartArea.AxisX.Text = "Month"
                .ChartArea.AxisY.Min = 0
            End With
        ElseIf lstTopics.Text = "Distance by Month" Then
            C1Chart1.ChartArea.AxisX.AnnoFormat = CType(7, C1.Win.C1Chart.FormatEnum)
            C1Chart1.ChartArea.AxisX.AnnoFormatString = "MMM yy"
            C1Chart1.ChartArea.AxisX.AnnotationRotation = 90
            ' A month's distance is the next month's odometer reading minus this month's start
            ' reading, taken from trip and fuel records. This topic always filters by vehicle key.
            yearMonth = CDbl(VB.Left(VB6.Format(startYmd, "00000000"), 6))
            Do While yearMonth <= CDbl(VB.Left(VB6.Format(endYmd, "00000000"), 6))
                ' Var1 is this month's start reading and endReading the next month's reading; both
                ' restart at 0 on each pass, while prevEndReading carries from one pass to the
                ' next.
                Var1 = 0 : endReading = 0
                SetVehicleKeyParameter()
                cmd.CommandText = "SELECT StartOdometer FROM AutoFileTrip WHERE REC_STATUS <> 2 AND " & _
                    "Key like ? " & "AND StartDate like '" & VB6.Format(yearMonth, "000000") & "%' ORDER BY StartDate ASC"
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    Do While reader.Read
                        ' Rows come in StartDate order and each one overwrites Var1, so the latest
                        ' trip's start odometer is kept.
                        Var1 = reader.Item(0)
                    Loop
                End If
                reader.Close()


                SetVehicleKeyParameter()
                cmd.CommandText = "SELECT Odometer FROM AutoFileFuel WHERE REC_STATUS <> 2 AND " & _
                    "Key like ? " & "AND Date like '" & VB6.Format(yearMonth, "000000") & "%' ORDER BY Date ASC"
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    Do While reader.Read
                        ' Fuel odometers then lower the start. The first one fills an empty start,
                        ' and any smaller one replaces it. Example: a trip start of 10,500 with
                        ' fuel readings of 10,200 and 10,600 gives 10,200.
                        If Var1 = 0 Then Var1 = reader.Item(0)
                        If reader.Item(0) < Var1 Then Var1 = reader.Item(0)
                    Loop
                End If
                reader.Close()
                ' prevEndReading holds the previous month's end reading, which starts at 0. A higher
                ' carried reading replaces this month's start.
                If prevEndReading > Var1 Then
                    Var1 = prevEndReading
                End If
                ' plotMonth keeps the month being measured, because yearMonth now moves on to the
                ' next month, whose readings supply the end.
                plotMonth = yearMonth
                yearMonth = yearMonth + 1
                If VB.Right(VB6.Format(yearMonth, "000000"), 2) = "13" Then yearMonth = yearMonth + 88
                '------------------------------------------------------------------------------------
                SetVehicleKeyParameter()
                cmd.CommandText = "SELECT StartOdometer FROM AutoFileTrip WHERE REC_STATUS <> 2 AND " & _
                    "Key like ? " & _
                    "AND StartDate like '" & VB6.Format(yearMonth, "000000") & "%' ORDER BY StartDate ASC"
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    Do While reader.Read
                        ' endReading becomes the start odometer of the next month's latest trip,
                        ' or stays 0 when there is none.
                        endReading = reader.Item(0)
                    Loop
                End If
                reader.Close()
                SetVehicleKeyParameter()
                cmd.CommandText = "SELECT Odometer FROM AutoFileFuel WHERE REC_STATUS <> 2 AND " & "Key like ? " & "AND Date like '" & VB6.Format(yearMonth, "000000") & "%' ORDER BY Date ASC"
                reader = cmd.ExecuteReader
                If reader.HasRows Then
                    Do While reader.Read
                        ' Fuel readings can only lower endReading, so with no trips it stays 0 and
                        ' the fallback below runs.
                        If reader.Item(0) < endReading Then endReading = reader.Item(0)
                    Loop
                End If
                reader.Close()
                ' When the next month yields no reading above the start, endReading is taken instead
                ' from that month's trip end readings and its highest fuel odometer.
                If endReading <= Var1 Then
                    SetVehicleKeyParameter()
                    cmd.CommandText = "SELECT EndOdometer FROM AutoFileTrip WHERE REC_STATUS <> 2 AND " & _
                        "Key like ? " & _
                        "AND StartDate like '" & VB6.Format(yearMonth, "000000") & "%' ORDER BY StartDate DESC"
                    reader = cmd.ExecuteReader
                    If reader.HasRows Then
                        Do While reader.Read
                            ' Rows come newest first, so the last one read leaves the earliest
                            ' trip's end odometer.
                            endReading = reader.Item(0)
                        Loop
                    End If
                    reader.Close()
                    SetVehicleKeyParameter()
                    cmd.CommandText = "SELECT Odometer FROM AutoFileFuel WHERE REC_STATUS <> 2 AND " & _
                        "Key like ? " & "AND Date like '" & VB6.Format(yearMonth, "000000") & "%' ORDER BY Date DESC"
                    reader = cmd.ExecuteReader
                    If reader.HasRows Then
                        Do While reader.Read
                            ' Any higher fuel odometer then raises endReading to that month's
                            ' highest reading.
                            If reader.Item(0) > endReading Then endReading = reader.Item(0)
                        Loop
                    End If
                    reader.Close()
                End If

                ' The end reading is carried forward before the zero checks below, so the next
                ' month can start from it.
                prevEndReading = endReading
                ' A month with no reading of its own or carried from before has no start, so it
                ' gets no distance rather than the whole next reading.
                If Var1 = 0 Then endReading = 0
                ' Example: a start of 10,000 and an end of 10,800 give 800 before format_distance
                ' converts it. A negative difference, or one below 1, is plotted as 0.
                Var1 = endReading - Var1
                If Var1 < 1 Then
                    Var1 = 0
                End If
                Var1 = format_distance(Var1)

                ' Distance bars are placed on the 20th of the month that was measured.
                C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).X.Add(DateValue(Replace(fmtDate4Y(VB6.Format(plotMonth, "000000") & "20"), ".", "/")))
                C1Chart1.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).Y.Add(CDbl(Var1))
            Loop
            With C1Chart1
                .ChartGroups.Group0.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
                .Text = "Distance by Month for " & cboVehicles.Text
                .ChartArea.AxisY.Text = "Distance (" & units_distance & ")"
                .ChartArea.AxisX.Text = "Month"
                .ChartArea.AxisY.Min = 0
                .ChartArea.AxisX.TickMinor = C1.Win.C1Chart.TickMarksEnum.None
            End With

        End If
        ' Leaves the shared command with no parameters for whatever uses it next.
        cmd.Parameters.Clear()

	End Sub
	
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        C1Chart1.PrintChart(CType(1, C1.Win.C1Chart.PrintScaleEnum))
    End Sub

	''' <summary>
	''' The image format follows the last three letters of the chosen name, in any case. gif and bmp
	''' map to their own formats, and anything else, including jpg and names picked under All files,
	''' is written as JPEG.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim CMDFileName As String
		
		' Any error while saving ends the handler with the error shown.
		On Error GoTo cmdSave_ErrorHandler
		
		CommonDialog1Save.Title = "Save Graph to File"
        'img JPEG, GIF, BMP

		CommonDialog1Save.Filter = "JPEG Image (*.jpg)|*.jpg|GIF Image (*.gif)|*.gif|BMP Image (*.bmp)|*.bmp|All files (*.*)|*.*"
		CommonDialog1Save.DefaultExt = "*.gif"
		
		
        ' Cancel leaves without saving; an error raised by SaveImage goes to the handler below.
        If CommonDialog1Save.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        CMDFileName = CommonDialog1Save.FileName
        If LCase(VB.Right(CMDFileName, 3)) = "gif" Then
            C1Chart1.SaveImage(CMDFileName, System.Drawing.Imaging.ImageFormat.Gif)
        ElseIf LCase(VB.Right(CMDFileName, 3)) = "bmp" Then
            C1Chart1.SaveImage(CMDFileName, System.Drawing.Imaging.ImageFormat.Bmp)
        Else
            C1Chart1.SaveImage(CMDFileName, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If

		
		
		Exit Sub
		
cmdSave_ErrorHandler: 
		' ShowError receives the exception along with the handler's name.
		ShowError(Err.GetException(), "cmdSave_Click")
	End Sub
	
    ''' <summary>
    ''' Any change to a picker made outside cboRange_TextChanged switches the range combo to Custom
    ''' Dates, and that handler ignores this text.
    ''' </summary>
    Private Sub DTGraphEnd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTGraphEnd.ValueChanged
        'Set the quick select date range to custom
        If cboRange.Tag.ToString <> "working" Then cboRange.Text = "Custom Dates"
    End Sub
	
    ''' <summary>
    ''' Applies the same rule as DTGraphEnd_ValueChanged, for the start picker.
    ''' </summary>
    Private Sub DTGraphStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTGraphStart.ValueChanged
        'Set the quick select date range to custom
        If cboRange.Tag.ToString <> "working" Then cboRange.Text = "Custom Dates"
    End Sub
	
	''' <summary>
	''' Vehicles are copied in the main form's order and All Vehicles is added last, so each index
	''' lines up with MainForm.lstKeys for SetVehicleKeyParameter.
	''' </summary>
	Private Sub frmGraph_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim tmpVehicle As Integer
        Dim I As Object
        Dim strKey As String
        Dim strRecord As String
        Dim strTextDef As String
        cboVehicles.Items.Clear()

        'get list of defined vehicles
        For I = 0 To MainForm.cboVehicles.Items.Count - 1
            cboVehicles.Items.Add(VB6.GetItemString(MainForm.cboVehicles, I))
        Next I
        cboVehicles.Items.Add("All Vehicles")
        'select current vehicle as default
        cboVehicles.SelectedIndex = MainForm.cboVehicles.SelectedIndex

        'Load last used values
        strKey = "Main"
        strRecord = "GraphDateStart"
        strTextDef = Now
        ' Restoring the saved dates fires the pickers' change handlers, which can switch the range
        ' combo to Custom Dates.
        DTGraphStart.Value = ReadINI(strKey, strRecord, strTextDef, INIfile)
        strKey = "Main"
        strRecord = "GraphDateEnd"
        strTextDef = Now
        DTGraphEnd.Value = ReadINI(strKey, strRecord, strTextDef, INIfile)
        strKey = "Main"
        strRecord = "GraphTopic"
        strTextDef = "0"
        ' The topic and vehicle indexes default to 0 when nothing has been saved.
        lstTopics.SelectedIndex = Val(ReadINI(strKey, strRecord, strTextDef, INIfile))

        strKey = "Main"
        strRecord = "GraphVehicle"
        strTextDef = "0"

        tmpVehicle = Val(ReadINI(strKey, strRecord, strTextDef, INIfile))
        ' A saved vehicle index is applied only when it is below the item count; otherwise the
        ' main form's current vehicle stays selected.
        If tmpVehicle < cboVehicles.Items.Count Then cboVehicles.SelectedIndex = tmpVehicle


    End Sub
End Class
