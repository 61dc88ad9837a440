' Lets the user pick a data set (fuel, trips, service or memos), a vehicle, a date range and an
' ordered list of fields to print, then opens the print preview. On load the choices are read back
' from the INI file, and they are written again when Print is clicked. Picking a data set fills
' the available list from row 0 of the matching table array, whose element (0,0) holds the last
' column index. The selected fields are stored as one string with "~~" after each field, which the
' load handler splits again. PrintPreview is disposed when this form closes, whichever button
' closed it.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmPrintOptions
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Rebuilds the available list from the column names in row 0 of the chosen array, and clears
    ''' the selected list, so any change of data set discards the fields already chosen.
    ''' </summary>
    Private Sub cboPrintData_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPrintData.TextChanged
        Dim I As Integer

        lstFieldsAvailable.Items.Clear()
        lstFieldsSelected.Items.Clear()
        If cboPrintData.SelectedIndex = 0 Then 'Fuel
            For I = 2 To dbFuel(0, 0)
                lstFieldsAvailable.Items.Add(dbFuel(I, 0))
                ' "Economy" is not read from dbFuel. It is added after column 8, so it appears
                ' between columns 8 and 9 and can be selected like a real column.
                If I = 8 Then lstFieldsAvailable.Items.Add("Economy")
            Next I
        ElseIf cboPrintData.SelectedIndex = 1 Then 'Trips
            For I = 2 To dbTrip(0, 0)
                lstFieldsAvailable.Items.Add(dbTrip(I, 0))
            Next I
        ElseIf cboPrintData.SelectedIndex = 2 Then 'Service
            For I = 2 To dbSDat(0, 0)
                lstFieldsAvailable.Items.Add(dbSDat(I, 0))
            Next I
        ElseIf cboPrintData.SelectedIndex = 3 Then 'Memos
            ' Memo columns start at index 1, while the other data sets start at index 2.
            For I = 1 To dbMemo(0, 0)
                lstFieldsAvailable.Items.Add(dbMemo(I, 0))
            Next I
        End If

        ' Memos are printed without a vehicle or date filter, so those controls are hidden or
        ' disabled for that data set only.
        If cboPrintData.SelectedIndex = 3 Then
            cboVehicles.Visible = False
            lblDataFor.Visible = False
            chkPrintDateRange.Enabled = False
            DTPrintEnd.Enabled = False
            DTPrintStart.Enabled = False
        Else
            cboVehicles.Visible = True
            lblDataFor.Visible = True
            chkPrintDateRange.Enabled = True
            DTPrintEnd.Enabled = True
            DTPrintStart.Enabled = True
        End If
    End Sub

    Private Sub cboPrintData_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPrintData.SelectedIndexChanged
        ' Forwards to the TextChanged handler, so the field list is refilled on whichever of the
        ' two events fires.
        cboPrintData_TextChanged(cboPrintData, New System.EventArgs())
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click

        Dim sAllSelectedFields As String
        Dim N As Integer
        ' The settings are saved before the empty-list check, so the choices are kept even when
        ' printing is refused.
        Result = WriteINI("Main", "PrintVehicle", VB6.Format(cboVehicles.SelectedIndex), INIfile)
        Result = WriteINI("Main", "PrintData", VB6.Format(cboPrintData.SelectedIndex), INIfile)
        Result = WriteINI("Main", "PrintDateRange", VB6.Format(chkPrintDateRange.CheckState), INIfile)
        Result = WriteINI("Main", "PrintSummary", VB6.Format(chkPrintSummary.CheckState), INIfile)
        ' Dates are saved as yyyyMMdd because the load handler parses them by fixed substring
        ' positions.
        Result = WriteINI("Main", "PrintDateStart", Format(DTPrintStart.Value, "yyyyMMdd"), INIfile)
        Result = WriteINI("Main", "PrintDateEnd", Format(DTPrintEnd.Value, "yyyyMMdd"), INIfile)

        sAllSelectedFields = ""
        For N = 0 To lstFieldsSelected.Items.Count - 1
            ' Each field is followed by "~~", so "Date" and "Odometer" are saved as
            ' "Date~~Odometer~~" with a separator at the end.
            sAllSelectedFields = sAllSelectedFields & VB6.GetItemString(lstFieldsSelected, N) & "~~"
        Next N

        Result = WriteINI("Main", "PrintFields", sAllSelectedFields, INIfile)

        If lstFieldsSelected.Items.Count = 0 Then
            N = MsgBox("Please select the fields to print.", MsgBoxStyle.OkOnly, "Fields Not Selected")
            Exit Sub
        End If

        ' global_print is set before the preview dialog opens.
        global_print = "profile"
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        PrintPreview.ShowDialog()

        ' Closing raises FormClosed, which disposes PrintPreview.
        Me.Close()

    End Sub


    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub frmPrintOptions_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        PrintPreview.Dispose()
    End Sub

    Private Sub frmPrintOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Integer
        Dim sTemp As String
        Dim sTempArr() As String
        Dim N As Integer
        Dim nr As String

        ' If a saved value is missing or invalid, such as an out-of-range index or a date string
        ' that is too short, that assignment is skipped and the control keeps its previous value.
        On Error Resume Next

        cboVehicles.Items.Clear()
        For I = 0 To MainForm.cboVehicles.Items.Count - 1
            cboVehicles.Items.Add(VB6.GetItemString(MainForm.cboVehicles, I))
        Next I
        ' The vehicle first mirrors the main form's selection. The saved index then overrides it,
        ' unless the stored value is empty and the assignment fails.
        cboVehicles.SelectedIndex = MainForm.cboVehicles.SelectedIndex

        nr = ReadINI("Main", "PrintVehicle", "0", INIfile)
        cboVehicles.SelectedIndex = ReadINI("Main", "PrintVehicle", "", INIfile)
        nr = ReadINI("Main", "PrintData", "0", INIfile)
        ' Setting this index fires the handlers that refill the available list and clear the
        ' selected list. It must therefore run before the saved fields are restored below.
        cboPrintData.SelectedIndex = nr
        chkPrintSummary.CheckState = ReadINI("Main", "PrintSummary", "1", INIfile)
        chkPrintDateRange.CheckState = ReadINI("Main", "PrintDateRange", "0", INIfile)
        nr = ReadINI("Main", "PrintDateStart", Format(Now, "yyyyMMdd"), INIfile)
        ' Parses year, month and day from the yyyyMMdd string written by cmdPrint_Click.
        DTPrintStart.Value = New Date(nr.Substring(0, 4), nr.Substring(4, 2), nr.Substring(6, 2), 0, 0, 0)
        nr = ReadINI("Main", "PrintDateEnd", Format(Now, "yyyyMMdd"), INIfile)
        DTPrintEnd.Value = New Date(nr.Substring(0, 4), nr.Substring(4, 2), nr.Substring(6, 2), 0, 0, 0)

        sTemp = ReadINI("Main", "PrintFields", "", INIfile)
        lstFieldsSelected.Items.Clear()
        If sTemp <> "" Then
            sTempArr = Split(sTemp, "~~")
            ' Stops one element short to skip the empty string left by the trailing "~~". For
            ' example, "A~~B~~" splits into "A", "B" and "", so UBound is 2 and only indices 0 and
            ' 1 are added.
            For N = 0 To UBound(sTempArr) - 1
                lstFieldsSelected.Items.Add(sTempArr(N))
            Next N
        End If


    End Sub

    Private Sub cmdAddOne_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddOne.Click

        Dim I As Integer


        Try
            If lstFieldsAvailable.SelectedIndex = -1 Then
                Exit Sub
            End If

            For I = 0 To lstFieldsAvailable.Items.Count - 1
                ' Copies every highlighted field, so in a multi-select list several fields can be
                ' added at once.
                If lstFieldsAvailable.GetSelected(I) = True Then lstFieldsSelected.Items.Add(lstFieldsAvailable.Items(I).ToString)
            Next I


        Catch ex0 As Exception

            ShowError(ex0, "cmdAdd_Click")
        End Try

    End Sub

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
        Dim I As Integer


        Try
            If lstFieldsSelected.SelectedIndex = -1 Then
                Exit Sub
            End If

            For I = 0 To lstFieldsSelected.Items.Count - 1
                ' The For limit is fixed when the loop starts, so this guard stops the loop once
                ' removals have shortened the list.
                If I > lstFieldsSelected.Items.Count - 1 Then Exit For
                If lstFieldsSelected.GetSelected(I) = True Then
                    lstFieldsSelected.Items.RemoveAt((I))
                    I = I - 1
                End If
            Next I

            If lstFieldsSelected.SelectedIndex > lstFieldsSelected.Items.Count - 1 And lstFieldsSelected.Items.Count > 0 Then
                ' If the selection points past the end after removals, the last remaining item is
                ' selected.
                lstFieldsSelected.SetSelected(lstFieldsSelected.Items.Count - 1, True)
            End If

        Catch ex0 As Exception

            ShowError(ex0, "cmdRemove_Click")
        End Try


    End Sub

    Private Sub cmdAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAll.Click
        Dim I As Integer

        Try
            lstFieldsSelected.Items.Clear()

            ' Replaces the selection with every available field in display order, including the
            ' inserted "Economy" entry.
            For I = 0 To lstFieldsAvailable.Items.Count - 1
                lstFieldsSelected.Items.Add(lstFieldsAvailable.Items(I).ToString)
            Next I


        Catch ex0 As Exception

            ShowError(ex0, "cmdAll_Click")
        End Try

    End Sub

    Private Sub cmdNone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNone.Click

        Try

            lstFieldsSelected.Items.Clear()


        Catch ex0 As Exception

            ShowError(ex0, "cmdNone_Click")
        End Try

    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        cmdMove(0)
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        cmdMove(1)
    End Sub

    ''' <summary>
    ''' With iDir 0 the selected field moves up one place, with 1 it moves down. It is swapped with
    ''' its neighbour and the selection follows it, so repeated clicks keep moving the same field.
    ''' </summary>
    Private Sub cmdMove(ByVal iDir As Integer)
        Dim iSel As Integer
        Dim sTemp As String
        Try
            If lstFieldsSelected.SelectedIndex = -1 Then
                Exit Sub
            End If
            iSel = lstFieldsSelected.SelectedIndex
            ' Clears the multi-selection so only the moved item ends up selected. At the top or
            ' bottom edge the method exits after this line, leaving nothing selected.
            lstFieldsSelected.SelectedItems.Clear()

            If iDir = 0 Then
                If iSel = 0 Then Exit Sub
                sTemp = lstFieldsSelected.Items(iSel).ToString
                lstFieldsSelected.Items(iSel) = lstFieldsSelected.Items(iSel - 1)
                lstFieldsSelected.Items(iSel - 1) = sTemp
                lstFieldsSelected.SelectedIndex = iSel - 1

            Else
                If iSel = lstFieldsSelected.Items.Count - 1 Then Exit Sub
                sTemp = lstFieldsSelected.Items(iSel).ToString
                lstFieldsSelected.Items(iSel) = lstFieldsSelected.Items(iSel + 1)
                lstFieldsSelected.Items(iSel + 1) = sTemp
                lstFieldsSelected.SelectedIndex = iSel + 1
            End If


        Catch ex0 As Exception

            ShowError(ex0, "cmdMove")
        End Try
    End Sub
End Class
