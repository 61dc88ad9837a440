' Exports the records of one of four tables (AutoFileFuel, AutoFileTrip, AutoFileSDat or
' AutoFileMemo) to a delimited text file. The user picks a table in cboExport, which fills
' lstFieldsAvailable from the matching name table, then copies fields into lstFieldsSelected and
' orders them. cmdExport_Click saves those choices to the INI file and writes a header line. It
' then maps each chosen display name to its column name in exFields and streams rows from an OleDb
' reader. The next time the form loads, frmExport_Load restores the saved choices.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmExport
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Kept at form level so the Catch block in cmdExport_Click can close a reader left open by a
	''' failed export.
	''' </summary>
	Dim rsSource As OleDbDataReader

    ''' <summary>
    ''' Row 0 holds the chosen display names and row 1 the matching column names, both used from
    ''' index 1 to numFields. That allows at most 100 fields per export.
    ''' </summary>
    Dim exFields(1, 100) As String
	''' <summary>
	''' Count of selected fields, set at the start of each export; the row loops read exFields only
	''' up to this index.
	''' </summary>
	Dim numFields As Integer
	
	''' <summary>
	''' Rebuilds the field lists for the chosen table. Because both lists are cleared, switching
	''' tables discards any fields already selected.
	''' </summary>
	Private Sub cboExport_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboExport.TextChanged
        lstFieldsAvailable.Items.Clear()
        lstFieldsSelected.Items.Clear()
				
		If cboExport.SelectedIndex = 0 Then
			' Each name table holds its last used row number in (0,0) and display names in column
			' 0. Fuel, trip and SDat names start at row 2.
			For index = 2 To CShort(Val(dbFuel(0, 0)))
				lstFieldsAvailable.Items.Add(dbFuel(index, 0))
				' Economy has no column of its own; it is inserted after row 8 and computed during
				' export.
				If index = 8 Then lstFieldsAvailable.Items.Add("Economy")
			Next 
		ElseIf cboExport.SelectedIndex = 1 Then 
			For index = 2 To CShort(Val(dbTrip(0, 0)))
				lstFieldsAvailable.Items.Add(dbTrip(index, 0))
			Next 
		ElseIf cboExport.SelectedIndex = 2 Then 
			For index = 2 To CShort(Val(dbSDat(0, 0)))
				lstFieldsAvailable.Items.Add(dbSDat(index, 0))
			Next 
		ElseIf cboExport.SelectedIndex = 3 Then 
			' Memo names start at row 1, unlike the other three tables.
			For index = 1 To CShort(Val(dbMemo(0, 0)))
				lstFieldsAvailable.Items.Add(dbMemo(index, 0))
			Next 
		End If

        ' Memo export is not filtered by vehicle, so the vehicle picker is hidden for it.
        If cboExport.SelectedIndex = 3 Then
            cboVehicles.Visible = False
            lblDataFor.Visible = False
        Else
            cboVehicles.Visible = True
            lblDataFor.Visible = True
        End If

    End Sub
	
	''' <summary>
	''' A change of selection runs the same rebuild as a change of text.
	''' </summary>
	Private Sub cboExport_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboExport.SelectedIndexChanged
		cboExport_TextChanged(cboExport, New System.EventArgs())
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Validates the choices, saves them to the INI file, writes a header, then writes one line per
	''' record with every field followed by the delimiter. Each line therefore ends with a trailing
	''' delimiter.
	''' </summary>
	Private Sub cmdExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExport.Click
        Dim file_num As Integer
        Try

            ' The label holds this placeholder text until cmdGetDir_Click stores a chosen path.
            If lblFilename.Text = "No Filename Selected" Then
                ' The dialog stays open after each of these prompts, so the choices can be
                ' corrected.
                Dim dummy As Short = VB.MsgBox("Please select a filename.",  , "File Not Selected")
                Exit Sub
            End If

            If lstFieldsSelected.Items.Count = 0 Then
                Dim dummy As Short = VB.MsgBox("Please select a field to export.",  , "Field Not Selected")
                Exit Sub
            End If

            Dim fn As String = lblFilename.Text
            ' OpenMode.Output replaces an existing file, so the user must confirm before it is
            ' overwritten.
            If My.Computer.FileSystem.FileExists(fn) Then
                Dim answer As Short = VB.MsgBox("The filename already exists.  Would you " & "like to overwrite the current file?", MsgBoxStyle.YesNo, "File Exists")
                If answer = MsgBoxResult.No Then Exit Sub
            End If

            'save filename
            Dim sec As String = "Main"
            Dim key As String = "ExportFile"
            Dim sval As String = Support.Format(fn)
            result = WriteINI(sec, key, sval, INIfile)


            'save selected fields in order of each listbox item index
            Dim s As String = ""
            Dim i As Integer
            ' Every name is followed by "~~", including the last one. frmExport_Load relies on
            ' this when it splits the string back apart.
            For i = 0 To lstFieldsSelected.Items.Count - 1
                s = s & GetItemString(lstFieldsSelected, i) & "~~"
            Next i
            sec = "Main"
            key = "ExportFields"
            result = WriteINI(sec, key, s, INIfile)

            'save ExportData drop down
            sec = "Main"
            key = "ExportData"
            sval = Support.Format(cboExport.SelectedIndex)
            result = WriteINI(sec, key, sval, INIfile)

            ' Stored as the words "comma" or "tab", or as the custom text itself; frmExport_Load
            ' maps these back to the option buttons.
            Dim delim_setting As String = "comma"
            If optDLtab.Checked = True Then delim_setting = "tab"
            If optDLcustom.Checked = True Then delim_setting = txtDelim.Text
            sec = "Main"
            key = "ExportDelim"
            result = WriteINI(sec, key, delim_setting, INIfile)

            ' FreeFile returns a file number not currently in use, which the Catch block also
            ' closes.
            file_num = FreeFile()

            FileOpen(file_num, fn, OpenMode.Output)

            lblExported.Visible = True
            lblNum.Visible = True

            ' Option buttons are checked in the same order as when saving, so tab wins over
            ' custom, and custom wins over comma.
            Dim del As String
            If optDLtab.Checked = True Then
                del = vbTab
            ElseIf optDLcustom.Checked = True Then
                del = txtDelim.Text
            Else
                del = ","
            End If
            Dim line As String
            Dim xval As String
            Dim num As Integer = 0
            ' Rebuilt from the list on each export; list index i - 1 goes to slot i.
            numFields = lstFieldsSelected.Items.Count
            For i = 1 To numFields
                exFields(0, i) = GetItemString(lstFieldsSelected, i - 1)
            Next i

            line = ""
            For i = 1 To numFields
                ' Header names get a unit suffix. For example, if units_distance is "km", the Trip
                ' column is written as "Trip (km)" followed by the delimiter. Any name that
                ' contains "Odometer" gets the distance unit.
                If InStr(1, exFields(0, i), "Odometer") > 0 Or exFields(0, i) = "Trip" Or exFields(0, i) = "Distance" Then
                    line = line & exFields(0, i) & " (" & units_distance & ")" & del
                ElseIf exFields(0, i) = "Fuel Qty" Then
                    line = line & exFields(0, i) & " (" & units_volume & ")" & del
                ElseIf exFields(0, i) = "Economy" Then
                    line = line & exFields(0, i) & " (" & units_economy & ")" & del
                ElseIf exFields(0, i) = "Fuel Cost" Or exFields(0, i) = "Total" Or exFields(0, i) = "Parts" Or exFields(0, i) = "Labor" Or exFields(0, i) = "Tax" Then
                    line = line & exFields(0, i) & " (" & currency_symbol & ")" & del
                Else
                    line = line & exFields(0, i) & del
                End If
                ' Translates the display name into a column name by searching column 0 of the same
                ' name table that filled the available list.
                If cboExport.SelectedIndex = 0 Then
                    If exFields(0, i) = "Economy" Then
                        ' The marker value "Economy" tells the row loop to compute this field
                        ' rather than read a column.
                        exFields(1, i) = "Economy"
                    Else
                        ' The search starts at row 0 and stops at the first match, so the first
                        ' row with that name wins.
                        For index = 0 To CInt(Val(dbFuel(0, 0)))
                            If exFields(0, i) = dbFuel(index, 0) Then
                                exFields(1, i) = dbFuel(index, 1)
                                Exit For
                            End If
                        Next index
                    End If
                ElseIf cboExport.SelectedIndex = 1 Then 
                    For index = 0 To CInt(Val(dbTrip(0, 0)))
                        If exFields(0, i) = dbTrip(index, 0) Then
                            exFields(1, i) = dbTrip(index, 1)
                            Exit For
                        End If
                    Next index
                ElseIf cboExport.SelectedIndex = 2 Then 
                    For index = 0 To CInt(Val(dbSDat(0, 0)))
                        If exFields(0, i) = dbSDat(index, 0) Then
                            exFields(1, i) = dbSDat(index, 1)
                            Exit For
                        End If
                    Next index
                ElseIf cboExport.SelectedIndex = 3 Then 
                    For index = 0 To CInt(Val(dbMemo(0, 0)))
                        If exFields(0, i) = dbMemo(index, 0) Then
                            exFields(1, i) = dbMemo(index, 1)
                            Exit For
                        End If
                    Next index
                End If
            Next i
            ' The header is written before the query runs, so an export with no matching records
            ' still produces a header-only file.
            PrintLine(file_num, line)


            Dim cmd As OleDbCommand = New OleDbCommand
            cmd.Connection = con
            ' The key is taken from MainForm.lstKeys at the vehicle's index, so that list must
            ' stay in the same order as MainForm.cboVehicles, which this form copied.
            Dim veh_key As String = GetItemString(MainForm.lstKeys, cboVehicles.SelectedIndex)
            If cboExport.SelectedIndex = 0 Then
                cmd.CommandText = "SELECT * FROM AutoFileFuel WHERE REC_STATUS <> 2 AND [Key] like ?"
                ' LIKE with "-%" matches every key that begins with veh_key and "-", not only an exact
                ' match.
                cmd.Parameters.AddWithValue("@key", veh_key & "-%")
                rsSource = cmd.ExecuteReader()
                Dim qty As Single
                Dim qty_units As Double
                Dim stored_val As Single
                Dim trip_units As Double
                If rsSource.HasRows = True Then
                    Do While rsSource.Read() = True
                        line = ""
                        For i = 1 To numFields
                            ' Each selected field is turned into text according to its column
                            ' name, in the order of lstFieldsSelected.
                            If exFields(1, i) = "Economy" Then
                                ' Economy is computed from the unit-formatted quantity and trip.
                                qty = CSng(rsSource.GetValue(rsSource.GetOrdinal("Qty")))
                                qty_units = format_volume(qty)
                                stored_val = CSng(rsSource.GetValue(rsSource.GetOrdinal("Trip")))
                                trip_units = format_distance(stored_val)
                                s = calc_econ(qty_units, trip_units)
                            ElseIf exFields(1, i) = "Date" Then
                                ' GetString requires the Date column to hold text; fmtDate4Y then
                                ' reformats that text.
                                xval = rsSource.GetString(rsSource.GetOrdinal(exFields(1, i)))
                                s = fmtDate4Y(xval)
                            ElseIf exFields(1, i) = "Odometer" Or exFields(1, i) = "Trip" Then
                                ' Distances and quantities pass through format_distance or
                                ' format_volume, so the file holds the same units named in the
                                ' header.
                                stored_val = CSng(rsSource.GetValue(rsSource.GetOrdinal(exFields(1, i))))
                                s = format_distance(stored_val)
                            ElseIf exFields(1, i) = "Qty" Then
                                stored_val = CSng(rsSource.GetValue(rsSource.GetOrdinal(exFields(1, i))))
                                s = format_volume(stored_val)
                            Else
                                s = rsSource.GetValue(rsSource.GetOrdinal(exFields(1, i))).ToString
                            End If
                            ' Carriage returns become the two characters \n, so a multi-line value
                            ' stays on one output line.
                            s = Replace(s, CR, "\n")
                            ' A value that contains the delimiter is wrapped in double quotes, so
                            ' it is read as one field.
                            If InStr(s, del) Then
                                line = line & """" & s & """" & del
                            Else
                                line = line & s & del
                            End If
                        Next i
                        PrintLine(file_num, line)
                        num += 1
                        ' The running count is shown and repainted on each row, because the loop
                        ' holds the UI thread until the export ends.
                        lblNum.Text = num
                        lblNum.Refresh()
                    Loop 
                End If
                rsSource.Dispose()
            ElseIf cboExport.SelectedIndex = 1 Then 
                cmd.CommandText = "SELECT * FROM AutoFileTrip WHERE REC_STATUS <> 2 AND [Key] like ?"
                cmd.Parameters.AddWithValue("@key", veh_key & "-%")
                rsSource = cmd.ExecuteReader()
                Dim stored_dist As Single
                If rsSource.HasRows = True Then
                    Do While rsSource.Read() = True
                        line = ""
                        For i = 1 To numFields
                            ' Any trip column whose name contains "Date" is formatted as a date,
                            ' and any column whose name contains "Odometer" as a distance.
                            If InStr(1, exFields(1, i), "Date") > 0 Then
                                xval = rsSource.GetString(rsSource.GetOrdinal(exFields(1, i)))
                                s = fmtDate4Y(xval)
                            ElseIf InStr(1, exFields(1, i), "Odometer") > 0 Or exFields(1, i) = "Distance" Then
                                stored_dist = CSng(rsSource.GetValue(rsSource.GetOrdinal(exFields(1, i))))
                                s = format_distance(stored_dist)
                            Else
                                s = rsSource.GetValue(rsSource.GetOrdinal(exFields(1, i))).ToString
                            End If
                            s = Replace(s, CR, "\n")
                            If InStr(s, del) Then
                                line = line & """" & s & """" & del
                            Else
                                line = line & s & del
                            End If
                        Next i
                        PrintLine(file_num, line)
                        num += 1
                        lblNum.Text = num
                        lblNum.Refresh()
                    Loop 
                End If
                rsSource.Dispose()
            ElseIf cboExport.SelectedIndex = 2 Then 
                cmd.CommandText = "SELECT * FROM AutoFileSDat WHERE REC_STATUS <> 2 AND [Key] like ?"
                cmd.Parameters.AddWithValue("@key", veh_key & "-%")
                rsSource = cmd.ExecuteReader()
                Dim stored_odo As Single
                If rsSource.HasRows = True Then
                    Do While rsSource.Read() = True
                        line = ""
                        For i = 1 To numFields
                            ' Only columns named exactly "Date" and "Odometer" are reformatted for
                            ' this table; every other column is written with ToString.
                            If exFields(1, i) = "Date" Then
                                xval = rsSource.GetString(rsSource.GetOrdinal(exFields(1, i)))
                                s = fmtDate4Y(xval)
                            ElseIf exFields(1, i) = "Odometer" Then
                                stored_odo = CSng(rsSource.GetValue(rsSource.GetOrdinal(exFields(1, i))))
                                s = format_distance(stored_odo)
                            Else
                                s = rsSource.GetValue(rsSource.GetOrdinal(exFields(1, i))).ToString
                            End If
                            s = Replace(s, CR, "\n")
                            If InStr(s, del) Then
                                line = line & """" & s & """" & del
                            Else
                                line = line & s & del
                            End If
                        Next i
                        PrintLine(file_num, line)
                        num += 1
                        lblNum.Text = num
                        lblNum.Refresh()
                    Loop 
                End If
                rsSource.Dispose()
            ElseIf cboExport.SelectedIndex = 3 Then 
                ' Memo rows are read for all keys, matching the hidden vehicle picker.
                cmd.CommandText = "SELECT * FROM AutoFileMemo WHERE REC_STATUS <> 2"
                rsSource = cmd.ExecuteReader()
                If rsSource.HasRows = True Then
                    Do While rsSource.Read() = True
                        line = ""
                        For i = 1 To numFields
                            ' Every memo column is written as its plain ToString text.
                            s = rsSource.GetValue(rsSource.GetOrdinal(exFields(1, i))).ToString
                            s = Replace(s, CR, "\n")
                            If InStr(s, del) Then
                                line = line & """" & s & """" & del
                            Else
                                line = line & s & del
                            End If
                        Next i
                        PrintLine(file_num, line)
                        num += 1
                        lblNum.Text = num
                        lblNum.Refresh()
                    Loop 
                End If
                rsSource.Dispose()
            End If

            ' The file is closed before the completion message, so the data is on disk when the
            ' user sees it.
            FileClose(file_num)

            VB.MsgBox("Export Complete",  , "Export")
            ' The form closes after success and after an error.
            Me.Close()

            Exit Sub

        Catch ex As Exception
            ShowError(ex, "cmdExport_click")
            ' What was written so far is kept, and the file and reader are released.
            FileClose(file_num)
            If rsSource IsNot Nothing Then rsSource.Close()
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Only stores the path; nothing is written until cmdExport_Click runs.
    ''' </summary>
    Private Sub cmdGetDir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetDir.Click
        Try
            ' Cancel leaves the earlier filename, or the placeholder, in the label.
            Dim result As DialogResult = SaveFileDialog1.ShowDialog()

            If result = Windows.Forms.DialogResult.Cancel Then Exit Sub

            lblFilename.Text = SaveFileDialog1.FileName


        Catch ex As Exception
            ShowError(ex, "cmdGetDir_Click")
        End Try
    End Sub
	
	''' <summary>
	''' Swaps the selected field with its neighbour, where direction 0 means up and any other value
	''' means down, then selects the moved item. Nothing changes if no item is selected or the item
	''' is already at that end of the list.
	''' </summary>
	Private Sub cmdMove(ByVal direction As Integer)
		Try
			Dim holdpos As Integer
			Dim holditem As String = ""
			
			If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub
			
			holdpos = lstFieldsSelected.SelectedIndex
			' The selection is cleared before the swap so that only the moved item ends up
			' selected.
			lstFieldsSelected.SelectedItems.Clear()
			
			If direction = 0 Then 'move up
				If holdpos = 0 Then Exit Sub 
				holditem = lstFieldsSelected.Items(holdpos).ToString
				lstFieldsSelected.Items(holdpos) = lstFieldsSelected.Items(holdpos - 1)
				lstFieldsSelected.Items(holdpos - 1) = holditem
				lstFieldsSelected.SelectedIndex = holdpos - 1
			Else 
				If holdpos = lstFieldsSelected.Items.Count - 1 Then Exit Sub 
				holditem = lstFieldsSelected.Items(holdpos).ToString
				lstFieldsSelected.Items(holdpos) = lstFieldsSelected.Items(holdpos + 1)
				lstFieldsSelected.Items(holdpos + 1) = holditem
				lstFieldsSelected.SelectedIndex = holdpos + 1
			End If
			
		Catch ex As Exception
            ShowError(ex, "cmdMove")
		End Try
	End Sub
	
	''' <summary>
	''' Restores the vehicle list and the last export settings from the INI file.
	''' </summary>
	Private Sub frmExport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			
			Dim str() As String
			Dim i As Integer
			
			cboVehicles.Items.Clear()
			For index_i = 0 To MainForm.cboVehicles.Items.Count - 1
				cboVehicles.Items.Add(GetItemString(MainForm.cboVehicles, index_i))
			Next index_i
			
			' Starts on the vehicle that is current in MainForm.
			cboVehicles.SelectedIndex = MainForm.cboVehicles.SelectedIndex
			
			'delim
			'"comma"
			Dim sec = "Main"
			Dim key = "ExportDelim"
			Dim defval = "comma"
			Dim readval = ReadINI(sec, key, defval, INIfile)
			' Any stored value other than "comma" or "tab" is treated as custom delimiter text.
			If readval = "comma" Then
				optDLcomma.Checked = True
			ElseIf readval = "tab" Then 
				optDLtab.Checked = True
			Else
				optDLcustom.Checked = True
				txtDelim.Text = readval
			End If
			
			'ExportData
			'0
			sec = "Main"
			key = "ExportData"
			defval = "0"
			readval = ReadINI(sec, key, defval, INIfile)
			' Setting SelectedIndex raises SelectedIndexChanged, which refills lstFieldsAvailable
			' and clears lstFieldsSelected. The saved fields must therefore be restored after this
			' line.
			cboExport.SelectedIndex = CInt(Val(readval))
			
			'ExportFile
			'""
			sec = "Main"
			key = "ExportFile"
			defval = ""
			Dim outval = ReadINI(sec, key, defval, INIfile)
			If outval <> "" Then lblFilename.Text = outval
			
			'ExportFields
			Me.lstFieldsSelected.Items.Clear()
			sec = "Main"
			key = "ExportFields"
			defval = ""
			readval = ReadINI(sec, key, defval, INIfile)
			If readval <> "" Then
				' Because every saved name ends with "~~", the split leaves an empty last element.
				' For example, "Date~~Qty~~" gives {"Date","Qty",""} with UBound 2, so the loop
				' adds indices 0 and 1 only.
				str = Split(readval, "~~")
				For i = 0 To UBound(str) - 1
					lstFieldsSelected.Items.Add(str(i))
				Next i
			End If
			
		Catch ex As Exception
            ShowError(ex, "frmExport_Load")
		End Try
	End Sub
	
	''' <summary>
	''' Copies every highlighted available field to the end of the selected list. A field that is
	''' already selected is added again.
	''' </summary>
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		
		Try
			If lstFieldsAvailable.SelectedIndex = -1 Then Exit Sub 
			
			For i = 0 To lstFieldsAvailable.Items.Count - 1
				If lstFieldsAvailable.GetSelected(i) Then lstFieldsSelected.Items.Add(lstFieldsAvailable.Items(i).ToString)
			Next i
			
		Catch ex As Exception
            ShowError(ex, "cmdAdd_Click")
		End Try
	End Sub
	
	Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
		
		Try
			If lstFieldsSelected.SelectedIndex = -1 Then Exit Sub 
			
			' The loop bound is fixed when the loop starts, so the guard on the next line stops it
			' once removals have shortened the list.
			For i = 0 To lstFieldsSelected.Items.Count - 1
				If i > lstFieldsSelected.Items.Count - 1 Then Exit For
				If lstFieldsSelected.GetSelected(i) Then
					lstFieldsSelected.Items.RemoveAt(i)
					' Stepping back after a removal makes the item that moved into index i get
					' checked on the next pass.
					i = i - 1
				End If
			Next i
			' If the selected index now points past the end of the list, the last remaining item
			' is selected.
			If lstFieldsSelected.SelectedIndex > lstFieldsSelected.Items.Count - 1 And lstFieldsSelected.Items.Count > 0 Then lstFieldsSelected.SetSelected(lstFieldsSelected.Items.Count - 1, True)
		Catch ex As Exception
            ShowError(ex, "cmdRemove_Click")
		End Try
	End Sub
	
	Private Sub cmdAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAll.Click
		
		Try
			
			' Replaces the selection with every available field in list order, discarding any
			' custom order.
			lstFieldsSelected.Items.Clear()
			
			For i = 0 To lstFieldsAvailable.Items.Count - 1
				Me.lstFieldsSelected.Items.Add(lstFieldsAvailable.Items(i).ToString)
			Next i
			
		Catch ex As Exception
            ShowError(ex, "cmdAll_Click")
		End Try
	End Sub
	
	Private Sub cmdNone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNone.Click
        
        Try

            lstFieldsSelected.Items.Clear()
	
        Catch ex As Exception
            ShowError(ex, "cmdNone_Click")
        End Try
	End Sub
	
	Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
		cmdMove(0)
	End Sub
	
	Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
		cmdMove(1)
	End Sub
End Class
