' Edits the custom service entries for each vehicle, which are stored in AutoFileSVeh under a Key
' of the vehicle's key, "~", and the service name. Load fills the service-type combo and the
' vehicle combo, with the hidden lstKeys list parallel to the vehicle combo. Choosing a vehicle
' lists its services, and choosing a service fills the detail fields as read-only. Edit and New
' unlock those fields and lock navigation until Save or Cancel, and a visible Save button marks
' that an edit is open. With InstallType "Win", deleted rows are removed and saved rows keep
' status unchanged; otherwise rows are marked new, changed or deleted, and every command built
' here runs on the shared connection con.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmCustomServices
	Inherits System.Windows.Forms.Form
	' REC_STATUS values: new, unchanged, changed and deleted, as the rest of the code writes them.
	Private Const REC_NEW As Short = 8, REC_UNCH As Short = 0, REC_CHGE As Short = 4, REC_DEL As Short = 2
    ''' <summary>
    ''' Rebuilds the service list for the chosen vehicle: the LIKE pattern "&lt;vehicle key&gt;~%"
    ''' matches every non-deleted AutoFileSVeh row whose Key starts with that vehicle's key.
    ''' </summary>
    Private Sub cboMasterList_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMasterList.TextChanged
        Dim MasterItemsCmd As OleDb.OleDbCommand
        Dim MasterItemsRS As OleDb.OleDbDataReader
        Dim tempItem As String
        Dim i As Integer
        Dim tempi As Integer
        Try
            lstMasterItems.Items.Clear()
            MasterItemsCmd = New OleDb.OleDbCommand
            MasterItemsCmd.Connection = con
            MasterItemsCmd.CommandText = "SELECT * FROM AutoFileSVeh WHERE REC_STATUS <> 2 AND [Key] like ?"
            ' OleDb binds "?" parameters by position, so the name "Key" is only a label; the
            ' vehicle key is read from lstKeys at the combo's index, which works only because both
            ' lists were filled in the same order.
            MasterItemsCmd.Parameters.AddWithValue("Key", VB6.GetItemString(lstKeys, cboMasterList.SelectedIndex) & "~%")
            MasterItemsRS = MasterItemsCmd.ExecuteReader()
            If MasterItemsRS.HasRows() Then
                Do While MasterItemsRS.Read
                    ' Column 2 is the Key; this keeps the text after the first "~", e.g. "V12~Oil
                    ' Change" has length 14 and "~" at 4, so Right takes 10 characters, "Oil
                    ' Change". A Key with no "~" gives InStr 0 and is kept whole.
                    tempItem = Microsoft.VisualBasic.Right(MasterItemsRS.Item(2).ToString, MasterItemsRS.Item(2).ToString.Length - InStr(1, MasterItemsRS.Item(2).ToString, "~"))
                    lstMasterItems.Items.Add((tempItem))
                Loop
            End If
            MasterItemsRS.Close()
            ' Selecting the first item fires lstMasterItems_SelIdxChanged, which loads its
            ' details; with no items there is nothing to edit or delete, so those buttons are
            ' hidden.
            If lstMasterItems.Items.Count > 0 Then
                lstMasterItems.SelectedIndex = 0
                lstMasterItems.SetSelected(0, True)
                cmdEdit.Visible = True
                cmdDelete.Visible = True
            Else
                cmdEdit.Visible = False
                cmdDelete.Visible = False
            End If
        Catch excep As System.Exception
            ShowError(excep, "cboMasterList_TextChanged")
        End Try
    End Sub
    Private Sub cboMasterList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMasterList.SelectedIndexChanged
        ' Any change of vehicle takes the same reload path as a text change.
        cboMasterList_TextChanged(cboMasterList, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Leaves edit mode by unlocking navigation and reloading the selected item from the database,
    ''' which drops unsaved field edits and disables the fields again.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        cboMasterList.Enabled = True
        lstMasterItems.Enabled = True
        cmdNew.Enabled = True
		cmdEdit.Enabled = True
		cmdDelete.Enabled = True
		cmdSave.Visible = False
		cmdCancel.Visible = False
		lstMasterItems_SelIdxChanged(lstMasterItems, New System.EventArgs())
	End Sub
	''' <summary>
	''' While Save is visible an edit is open; answering Yes keeps the form open so the user can
	''' save, and only No closes it.
	''' </summary>
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		''check to see if an edit is in progress
		If Me.cmdSave.Visible Then
			result = MsgBox("Do you want to go back and save this item?", MsgBoxStyle.YesNo, "Changes Pending")
			If result = MsgBoxResult.No Then
				Me.Close()
			End If
		Else
			Me.Close()
		End If
	End Sub
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		Dim delCmd As OleDb.OleDbCommand
		Dim tempKey As String
        Dim delRS As OleDb.OleDbDataReader
		Dim ExecutionStatus As Integer
		Dim i As Integer
		Try
            If lstMasterItems.Items.Count = 0 Then Exit Sub
            If lstMasterItems.SelectedIndex < 0 Then Exit Sub
            result = MsgBox("Do you really want to delete this list item?", MsgBoxStyle.YesNo, "Confirm Delete")
            If result = MsgBoxResult.No Then Exit Sub
            delCmd = New OleDb.OleDbCommand
            ' Rebuilds the record Key from the vehicle key and the displayed service name, the
            ' same form cmdSave_Click writes.
            tempKey = VB6.GetItemString(lstKeys, cboMasterList.SelectedIndex) & "~" & VB6.GetItemString((lstMasterItems), lstMasterItems.SelectedIndex)
            delCmd.Connection = con
            delCmd.CommandText = "SELECT * FROM AutoFileSVeh WHERE [Key]=?"
            delCmd.Parameters.AddWithValue("Key", tempKey)
            delRS = delCmd.ExecuteReader
            If delRS.HasRows Then
                delRS.Read()
                ' Column 1 is REC_STATUS. A row that is still new, or any row under a "Win"
                ' install, is removed outright; other rows are only marked deleted so the row
                ' stays in the table.
                If delRS.GetInt16(1) = REC_NEW Or InstallType = "Win" Then
                    delCmd.CommandText = "DELETE FROM AutoFileSVeh WHERE [Key]=?"
                Else
                    delCmd.CommandText = "UPDATE AutoFileSVeh SET [REC_STATUS]='" & REC_DEL & "' WHERE [Key]=?"
                End If
                ' The reader is closed before ExecuteNonQuery because an OleDb connection cannot
                ' run another command while a data reader on it is open; the command keeps its one
                ' Key parameter for the DELETE or UPDATE.
                delRS.Close()
                ExecutionStatus = delCmd.ExecuteNonQuery()
            Else
                delRS.Close()
            End If
            ''now remove highlighted record from list
            For i = 0 To lstMasterItems.Items.Count - 1
                If i > lstMasterItems.Items.Count - 1 Then Exit Sub
                If lstMasterItems.GetSelected(i) Then
                    lstMasterItems.Items.RemoveAt(i)
                    If i > 0 Then
                        lstMasterItems.SelectedIndex = i - 1
                        lstMasterItems.SetSelected(i - 1, True)
                    Else
                        cboMasterList_SelectedIndexChanged(cboMasterList, New System.EventArgs())
                    End If
                    Exit For
                End If
            Next i
        Catch excep As System.Exception
            ShowError(excep, "cmdDelete_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Enters edit mode: the detail fields become editable and the vehicle combo, list and
    ''' New/Edit/Delete are locked, so the selection cannot change under an open edit.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEdit.Click
        Try
            cboService.Enabled = True
            chkRepeatDist.Enabled = True
            txtService(3).Enabled = True
            chkRepeatTime.Enabled = True
            txtService(5).Enabled = True
            cboRepeatUnits.Enabled = True
            cboFromLast.Enabled = True
            txtService(8).Enabled = True
            cboService.Focus()
            cmdSave.Visible = True
            cmdCancel.Visible = True
            cboMasterList.Enabled = False
            lstMasterItems.Enabled = False
            cmdNew.Enabled = False
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        Catch excep As System.Exception
            ShowError(excep, "cmdEdit_Click")
        End Try
    End Sub
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Try
            ' REC_NEW in txtSTATUS and an empty txtKey tell cmdSave_Click to add a row rather than
            ' update one.
            txtSTATUS.Text = REC_NEW
            txtKey.Text = ""
            cmdEdit_Click(cmdEdit, New System.EventArgs())
            ' Index 0 of cboService is the blank entry added in Load, so Save is refused until a
            ' service type is picked.
            cboService.SelectedIndex = 0
            chkRepeatDist.CheckState = System.Windows.Forms.CheckState.Checked
            txtService(3).Text = ""
            chkRepeatTime.CheckState = System.Windows.Forms.CheckState.Unchecked
            txtService(5).Text = ""
            cboRepeatUnits.SelectedIndex = 2
            cboFromLast.SelectedIndex = 0
            txtService(8).Text = ""
            ' The limit is checked after entering edit mode, so the Cancel path is used to back
            ' out and restore the selected item.
            If lstMasterItems.Items.Count >= 100 Then
                result = MsgBox("The maximum number of items is " & Format(100, "#") & ".", MsgBoxStyle.OkOnly, "Maximum Items")
                cmdCancel_Click(cmdCancel, New System.EventArgs())
            End If
        Catch excep As System.Exception
            ShowError(excep, "cmdNew_Click")
        End Try
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim options(8) As String
        Dim rec_status As Short
        Dim ExecStatus As Short
        Dim tempStatus As Short
        Try
            ' Edit mode stays open when no service is chosen.
            If cboService.Text = "" Then Exit Sub 'No information was entered
            tempStatus = 0
            If txtSTATUS.Text <> "" Then tempStatus = CShort(txtSTATUS.Text)
            rec_status = REC_UNCH
            ' The new Key is the vehicle key, "~", and the chosen service name; comparing it with
            ' txtKey shows whether the service type was changed.
            options(0) = VB6.GetItemString(lstKeys, cboMasterList.SelectedIndex) & "~" & cboService.Text
            options(1) = VB6.Format(chkRepeatDist.CheckState, "") 'True and False can not be typed checked
            options(2) = txtService(3).Text
            options(3) = VB6.Format(chkRepeatTime.CheckState, "") 'Can not be typed checked
            options(4) = txtService(5).Text
            options(5) = cboRepeatUnits.Text
            options(6) = cboFromLast.Text
            options(7) = txtService(8).Text
            'Update existing record
            If txtKey.Text <> "" Then
                ' A changed service type means a different Key, so the old row is removed and a
                ' new one added instead of updated.
                If options(0) <> txtKey.Text Then 'service type has been CHANGED
                    delete_record(txtKey.Text, "AutoFileSVeh") 'delete Key
                    If InstallType <> "Win" Then rec_status = REC_NEW
                    save_service_veh("add", 0, rec_status, options(0), options(1), options(2), options(3), options(4), options(5), options(6), options(7))
                Else
                    ' Outside "Win" installs a row that was still new stays new, and any other row
                    ' becomes changed; under "Win" the status stays REC_UNCH (0).
                    If InstallType <> "Win" Then 'If InstallType = "Mobile" then update the field change from new to changed
                        If tempStatus <> REC_NEW Then
                            rec_status = REC_CHGE
                        Else
                            rec_status = REC_NEW
                        End If
                    End If
                    save_service_veh("update", 0, rec_status, options(0), options(1), options(2), options(3), options(4), options(5), options(6), options(7))
                End If
            Else
                'new record
                If InstallType <> "Win" Then rec_status = REC_NEW
                save_service_veh("add", 0, rec_status, options(0), options(1), options(2), options(3), options(4), options(5), options(6), options(7))
            End If
            'Update display
            cboMasterList_TextChanged(cboMasterList, New System.EventArgs)
            cmdCancel_Click(cmdCancel, New System.EventArgs())
        Catch excep As System.Exception
            ShowError(excep, "cmdSave_Click")
        End Try
    End Sub
    Private Sub frmCustomServices_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim VehicleCmd As OleDb.OleDbCommand
        Dim VehicleRS As OleDb.OleDbDataReader
        Dim tempItem As String
        VehicleCmd = New OleDb.OleDbCommand
        ' The blank first entry is the fallback that lstMasterItems_SelIdxChanged selects when a
        ' stored service name is not in the list.
        cboService.Items.Clear()
        cboService.Items.Add((""))
        VehicleCmd.Connection = con
        VehicleCmd.CommandText = "SELECT * FROM AutoFileSTyp WHERE REC_STATUS <> 2"
        VehicleRS = VehicleCmd.ExecuteReader
        If VehicleRS.HasRows Then
            Do While VehicleRS.Read
                ' Column 3 of AutoFileSTyp supplies the service names offered.
                tempItem = VehicleRS.Item(3).ToString
                cboService.Items.Add((tempItem))
            Loop
        End If
        VehicleRS.Close()
        cboMasterList.Items.Clear()
        lstKeys.Items.Clear()
        VehicleCmd.Connection = con
        ' lstKeys is filled in the same order as cboMasterList, so an index into one is also an
        ' index into the other. Records key on the VehID; the order is frmEditMaster's.
        VehicleCmd.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 ORDER BY [Name] Asc"
        VehicleRS = VehicleCmd.ExecuteReader
        If VehicleRS.HasRows Then
            Do While VehicleRS.Read
                ' Column 3 holds the vehicle key, and column 2 the name shown in the combo.
                lstMasterItems.Items.Add((VehicleRS.Item(3).ToString))
                cboMasterList.Items.Add((VehicleRS.Item(2).ToString))
                lstKeys.Items.Add((VehicleRS.Item(3).ToString))
            Loop
        End If
        VehicleRS.Close()
        ' Setting the index reloads this vehicle's services through cboMasterList_TextChanged,
        ' which first clears lstMasterItems.
        cboMasterList.SelectedIndex = My.Forms.frmEditMaster.lstMasterItems.SelectedIndex
    End Sub
    Private Sub lstMasterItems_SelIdxChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMasterItems.SelectedIndexChanged
        Dim service_name As String
        Dim i As Integer
        Dim servicecmd As OleDb.OleDbCommand
        Dim servicers As OleDb.OleDbDataReader
        Try
            ' Removing the selected item (Delete) fires this with no selection left.
            If lstMasterItems.Items.Count < 1 Or lstMasterItems.SelectedIndex < 0 Then Exit Sub
            servicecmd = New OleDb.OleDbCommand
            servicecmd.Connection = con
            ' The pattern has no wildcard, so LIKE matches the one Key built from the vehicle and
            ' service; if several rows match, the last one read fills the fields.
            servicecmd.CommandText = "SELECT * FROM AutoFileSVeh WHERE REC_STATUS <> 2 AND Key like ?"
            servicecmd.Parameters.AddWithValue("Key", VB6.GetItemString(lstKeys, cboMasterList.SelectedIndex) & "~" & VB6.GetItemString(lstMasterItems, lstMasterItems.SelectedIndex))
            servicers = servicecmd.ExecuteReader
            If servicers.HasRows Then
                Do While servicers.Read
                    txtSTATUS.Text = servicers(1).ToString
                    txtKey.Text = servicers(2).ToString
                    ' Takes the service name after the first "~" of the Key, as in
                    ' cboMasterList_TextChanged, and looks it up in cboService; if it is not found
                    ' the blank entry stays selected.
                    service_name = Microsoft.VisualBasic.Right(servicers(2).ToString, servicers(2).ToString.Length - InStr(1, servicers(2).ToString, "~"))
                    cboService.SelectedIndex = 0
                    For i = 0 To cboService.Items.Count - 1
                        If VB6.GetItemString(cboService, i) = service_name Then cboService.SelectedIndex = i
                    Next i
                    ' Check states are stored as text and read back with Val, so text that is not
                    ' numeric gives 0, Unchecked; columns 3 to 9 fill the same controls as
                    ' options(1) to options(7) in cmdSave_Click.
                    chkRepeatDist.CheckState = CInt(Val(servicers(3).ToString))
                    txtService(3).Text = servicers(4).ToString
                    chkRepeatTime.CheckState = CInt(Val(servicers(5).ToString))
                    txtService(5).Text = servicers(6).ToString
                    cboRepeatUnits.Text = servicers(7).ToString
                    cboFromLast.Text = servicers(8).ToString
                    txtService(8).Text = servicers(9).ToString
                    ' The fields are shown read-only until Edit is pressed.
                    cboService.Enabled = False
                    chkRepeatDist.Enabled = False
                    txtService(3).Enabled = False
                    chkRepeatTime.Enabled = False
                    txtService(5).Enabled = False
                    cboRepeatUnits.Enabled = False
                    cboFromLast.Enabled = False
                    txtService(8).Enabled = False
                Loop
            End If
            servicers.Close()
        Catch excep As System.Exception
            ShowError(excep, "lstMasterItems_SelIdxChanged")
        End Try
    End Sub
    Private Sub lstMasterItems_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstMasterItems.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode
        Dim Shift As Integer = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' The Delete key runs the same confirmed delete as the Delete button.
            Case System.Windows.Forms.Keys.Delete
                cmdDelete_Click(cmdDelete, New System.EventArgs())
        End Select
    End Sub
End Class
