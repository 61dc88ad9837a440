' Edits the program's master lists: vehicles, oil grades, fuel types, vendors, payment types,
' categories, "for" entries, destinations, "why" entries and service types, each kept in its own
' AutoFile table. The index of cboMasterList, from 0 to 9, chooses the table, the panel brought
' forward and the input fields in use. lstMasterItems shows the names in that table, and selecting
' one loads its row into the fields. Edit and New unlock the fields and lock navigation until Save
' or Cancel ends the edit. Delete and Clear List either remove rows or set REC_STATUS to 2,
' depending on InstallType. Every query here skips rows already at 2, and the shared flag frmReady
' stops selection changes from reloading fields while items are being removed.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility


''' <summary>
''' The loaded row is tracked in controls, not in class fields. txtKey holds the key it was read
''' under, or empty for a new item, txtSTATUS holds its REC_STATUS and txtRECID its record number.
''' cmdSave_Click and cmdDelete_Click read these to decide between add and update and to choose
''' which row to delete, so they must be filled by lstMasterItems_Click, or cleared by cmdNew_Click,
''' before either runs.
''' </summary>
Friend Class frmEditMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lstMasterItems for the list chosen in cboMasterList. It brings forward the panel
    ''' that holds that list's fields, reads the display text of every row whose REC_STATUS isn't 2,
    ''' then selects the first entry so lstMasterItems_Click loads it. Besides handling TextChanged,
    ''' it is called directly after a save and, through cboMasterList_Click, after a delete, so the
    ''' list always reflects the table after a change.
    ''' </summary>
    Private Sub cboMasterList_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMasterList.TextChanged

        Try

            ' Cleared before any query runs, so names from the previously chosen list never mix
            ' with the new one, and an empty table leaves an empty list.
            lstMasterItems.Items.Clear()

            ' Index 0 uses the vehicle fields. Indexes 1, 2, 4, 5 and 8 share the one-field frmOil
            ' panel, and 3, 6 and 7 share the name, phone, address and notes panel frmVendor.
            ' Every other index, including 9 and the -1 of no selection, falls through to
            ' frmServices.
            If cboMasterList.SelectedIndex = 0 Then 'vehicle
                frmVehicle.BringToFront()
            ElseIf cboMasterList.SelectedIndex = 1 Or cboMasterList.SelectedIndex = 2 Or cboMasterList.SelectedIndex = 4 _
            Or cboMasterList.SelectedIndex = 5 Or cboMasterList.SelectedIndex = 8 Then
                ' The shared panel takes its caption from the chosen combo entry, and lblMasterA
                ' shows that caption with " List" replaced by a colon. An entry reading "Fuel Type
                ' List" would give the label "Fuel Type:".
                frmOil.Text = VB6.GetItemString(cboMasterList, cboMasterList.SelectedIndex)
                lblMasterA.Text = Replace(frmOil.Text, " List", ":")
                frmOil.BringToFront()
            ElseIf cboMasterList.SelectedIndex = 3 Or cboMasterList.SelectedIndex = 6 Or cboMasterList.SelectedIndex = 7 Then
                ' The three lists sharing frmVendor use the same caption and label scheme as the
                ' one-field lists above.
                frmVendor.Text = VB6.GetItemString(cboMasterList, cboMasterList.SelectedIndex)
                lblMasterA.Text = Replace(frmVendor.Text, " List", ":")
                frmVendor.BringToFront()
            Else
                ' With SelectedIndex -1 no query below matches, the list stays empty, and
                ' clear_fields then changes nothing because none of its branches match either.
                frmServices.BringToFront()
            End If

            ' con is a connection shared beyond this class. Each branch closes its reader before
            ' returning, which matters because the connection can't run another command while a
            ' data reader is still open on it.
            Dim mycmd As New OleDbCommand
            Dim myread As OleDbDataReader

            mycmd.Connection = con
            '-----------------------------------------------------------------------
            If cboMasterList.SelectedIndex = 0 Then 'vehicle
                ' Vehicles are sorted by Name and show column 2, which lstMasterItems_Click later
                ' matches against Name to find the row again.
                mycmd.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 ORDER BY [Name] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        ' Column 2 is the vehicle name, the same value lstMasterItems_Click copies
                        ' into both txtKey and txtVName, because vehicles are keyed by name.
                        lstMasterItems.Items.Add(myread(2).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 1 Then 'oil grade
                ' In the other tables column 2 is the key and column 3 the display text, so
                ' entries appear in key order rather than in the order of the text shown.
                mycmd.CommandText = "SELECT * FROM AutoFileOil WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        ' The text added here is what lstMasterItems_Click matches against
                        ' MasterItem, so the displayed string is the lookup value for the row.
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 2 Then 'fuel type
                mycmd.CommandText = "SELECT * FROM AutoFileFTyp WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 3 Then 'vendor
                mycmd.CommandText = "SELECT * FROM AutoFileVend WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 4 Then 'payment type
                mycmd.CommandText = "SELECT * FROM AutoFilePmt WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 5 Then 'category
                mycmd.CommandText = "SELECT * FROM AutoFileCat WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 6 Then 'for
                mycmd.CommandText = "SELECT * FROM AutoFileFor WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 7 Then 'destination
                mycmd.CommandText = "SELECT * FROM AutoFileDest WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 8 Then 'why
                mycmd.CommandText = "SELECT * FROM AutoFileWhy WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
                '-----------------------------------------------------------------------
            ElseIf cboMasterList.SelectedIndex = 9 Then 'service types
                ' Service types also show column 3, but lstMasterItems_Click matches it against
                ' the Service column instead of MasterItem.
                mycmd.CommandText = "SELECT * FROM AutoFileSTyp WHERE REC_STATUS <> 2 ORDER BY [Key] Asc"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    Do While myread.Read()
                        lstMasterItems.Items.Add(myread(3).ToString)
                    Loop
                End If
                myread.Close()
            End If
            '-----------------------------------------------------------------------
            If lstMasterItems.Items.Count > 0 Then
                ' Selecting index 0 raises SelectedIndexChanged, which loads that row through
                ' lstMasterItems_Click when frmReady is True.
                lstMasterItems.SelectedIndex = 0
                lstMasterItems.SetSelected(0, True)
                ' Edit and Delete are offered only while there is an item to act on. With an empty
                ' table the fields are blanked and both menu items are hidden.
                menuEdit.Visible = True
                menuDelete.Visible = True
            Else
                clear_fields()
                menuEdit.Visible = False
                menuDelete.Visible = False
            End If

            ' Save and Cancel are hidden on every reload. Navigation is disabled during an edit,
            ' so a reload only happens from Load, Save or Delete, none of which leaves an edit
            ' open.
            cmdSave.Visible = False
            cmdCancel.Visible = False

        Catch ex As Exception
            ShowError(ex, "cboMasterList_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles SelectedIndexChanged by running the full reload. A selection
    ''' change can raise TextChanged as well, so the reload can run twice for one choice.
    ''' </summary>
    Private Sub cboMasterList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMasterList.SelectedIndexChanged
        cboMasterList_TextChanged(cboMasterList, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Ends edit mode. It disables the input fields of the current list group, re-enables the
    ''' selector, the item list and the menus, and hides Save and Cancel. It then reloads the
    ''' selected entry's stored values through lstMasterItems_Click, which discards anything typed.
    ''' cmdSave_Click calls it after writing, and cmdNew_Click calls it when the list is full.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        If cboMasterList.SelectedIndex = 0 Then
            txtVName.Enabled = False
            txtVYear.Enabled = False
            txtVMake.Enabled = False
            txtVModel.Enabled = False
            txtVOdo.Enabled = False
            txtVVin.Enabled = False
            txtVPlate.Enabled = False
            txtVTires.Enabled = False
            txtVNotes.Enabled = False
            txtVIns.Enabled = False
            cboFuel.Enabled = False
            cboOil.Enabled = False

        ElseIf cboMasterList.SelectedIndex = 1 Or cboMasterList.SelectedIndex = 2 Or cboMasterList.SelectedIndex = 4 _
            Or cboMasterList.SelectedIndex = 5 Or cboMasterList.SelectedIndex = 8 Then
            txtMaster1.Enabled = False

        ElseIf cboMasterList.SelectedIndex = 3 Or cboMasterList.SelectedIndex = 6 Or cboMasterList.SelectedIndex = 7 Then
            txtName.Enabled = False
            txtPhone.Enabled = False
            txtAddress.Enabled = False
            txtNotes.Enabled = False

        ElseIf cboMasterList.SelectedIndex = 9 Then
            txtSName.Enabled = False
            chkRepeatDist.Enabled = False
            txtSTime.Enabled = False
            chkRepeatTime.Enabled = False
            txtSDist.Enabled = False
            cboRepeatUnits.Enabled = False
            cboFromLast.Enabled = False
            txtSNotes.Enabled = False
            txtSName.Focus()
        End If

        ' These are the controls that cmdEdit_Click disabled, so re-enabling them restores normal
        ' navigation.
        cboMasterList.Enabled = True
        lstMasterItems.Enabled = True
        menuNew.Enabled = True
        menuEdit.Enabled = True
        menuDelete.Enabled = True
        mnuClearList.Enabled = True

        cmdSave.Visible = False
        cmdCancel.Visible = False
        menuSep1.Visible = False

        ' Reverts unsaved edits by reading the row again. After a cancelled New, this brings back
        ' the entry that was selected before New was chosen.
        lstMasterItems_Click(lstMasterItems, New System.EventArgs())


    End Sub

    ''' <summary>
    ''' cmdSave is visible only in edit mode, so its visibility signals unsaved changes. Answering
    ''' Yes to the prompt keeps the form open so the item can be saved, and No closes it without
    ''' saving.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        If cmdSave.Visible Then
            result = MsgBox("Do you want to go back and save this item?", MsgBoxStyle.YesNo, "Changes Pending")
            If result = MsgBoxResult.No Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the item whose values lstMasterItems_Click last loaded into txtKey, txtRECID and
    ''' txtVehID, then rebuilds the list. The Delete key also reaches it through
    ''' lstMasterItems_KeyDown. For a vehicle it first clears that vehicle's rows from five related
    ''' tables, using its ID as a key prefix.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles menuDelete.Click
        Try
            Dim mycmd As New OleDbCommand
            Dim i, idx As Integer
            mycmd.Connection = con

            ' An empty list has nothing to delete, and this check comes before the confirmation so
            ' no prompt appears.
            If lstMasterItems.Items.Count = 0 Then Exit Sub

            result = MsgBox("Do you really want to delete this list item?", MsgBoxStyle.YesNo, "Confirm Delete")
            If result = MsgBoxResult.No Then Exit Sub

            ' frmReady is cleared so that removing the list entry below doesn't reload fields from
            ' a row being deleted. Every exit from here on sets it back to True: the vehicle No
            ' answer, the normal end and the Catch.
            frmReady = False

            If cboMasterList.SelectedIndex = 0 Then 'vehicle
                ' Vehicles need a second confirmation because the steps below also remove the
                ' vehicle's rows from the fuel, trip and service tables.
                result = MsgBox("Deleting a vehicle will remove all vehicle data." & CR & CR & "Are you sure?", MsgBoxStyle.YesNo, "Vehicle Delete")
                If result = MsgBoxResult.No Then
                    frmReady = True
                    Exit Sub
                End If
                ' This one parameter serves the six fuel, trip and service statements below,
                ' because only CommandText changes between them. OLE DB binds "?" by position, so
                ' the name "@Key" is never used. The trailing -% makes LIKE match every row whose
                ' Key starts with the vehicle's VehID and "-"; reminders and intervals follow it
                ' with "~".
                mycmd.Parameters.AddWithValue("@Key", txtVehID.Text & "-%")
                '-----------------------------------------------------------------------
                'remove vehicle data from AutoFileFuel
                If InstallType = "Win" Then
                    ' On a Win install every matching row is deleted, so the UPDATE that follows
                    ' finds nothing left. On other installs only rows still at REC_STATUS 8 are
                    ' deleted, and the remaining matches get 2. With txtVehID "12", the pattern
                    ' "12-%" matches a key like "12-0001" but not "120-0001", because a "-" must
                    ' follow "12".
                    mycmd.CommandText = "DELETE FROM AutoFileFuel WHERE [Key] like ?"
                Else
                    mycmd.CommandText = "DELETE FROM AutoFileFuel WHERE [REC_STATUS]=8 AND [Key] like ?"
                End If
                ' The row counts placed in i are not checked, so a vehicle with no rows in a table
                ' is not treated as an error.
                i = mycmd.ExecuteNonQuery
                'update records' status with 2 to be deleted from web
                mycmd.CommandText = "UPDATE AutoFileFuel SET [REC_STATUS]=2 WHERE [Key] like ?"
                i = mycmd.ExecuteNonQuery
                '-----------------------------------------------------------------------
                'remove vehicle data from AutoFileTrip
                If InstallType = "Win" Then
                    mycmd.CommandText = "DELETE FROM AutoFileTrip WHERE [Key] like ?"
                Else
                    mycmd.CommandText = "DELETE FROM AutoFileTrip WHERE [REC_STATUS]=8 AND [Key] like ?"
                End If
                i = mycmd.ExecuteNonQuery
                'update records' status with 2 to be deleted from web
                mycmd.CommandText = "UPDATE AutoFileTrip SET [REC_STATUS]=2 WHERE [Key] like ?"
                i = mycmd.ExecuteNonQuery
                '-----------------------------------------------------------------------
                'remove vehicle data from AutoFileSDat
                If InstallType = "Win" Then
                    mycmd.CommandText = "DELETE FROM AutoFileSDat WHERE [Key] like ?"
                Else
                    mycmd.CommandText = "DELETE FROM AutoFileSDat WHERE [REC_STATUS]=8 AND [Key] like ?"
                End If
                i = mycmd.ExecuteNonQuery
                'update records' status with 2 to be deleted from web
                mycmd.CommandText = "UPDATE AutoFileSDat SET [REC_STATUS]=2 WHERE [Key] like ?"
                i = mycmd.ExecuteNonQuery
                '-----------------------------------------------------------------------
                'remove vehicle data from AutoFileSRem
                mycmd.Parameters.Clear()
                ' The single positional parameter is rebuilt with "~" as the separator, so
                ' txtVehID "12" now gives "12~%". It is not changed back afterwards, which means
                ' the AutoFileSVeh statements below also use the "~" pattern.
                mycmd.Parameters.AddWithValue("@Key", txtVehID.Text & "~%")
                If InstallType = "Win" Then
                    mycmd.CommandText = "DELETE FROM AutoFileSRem WHERE [Key] like ?"
                Else
                    mycmd.CommandText = "DELETE FROM AutoFileSRem WHERE [REC_STATUS]=8 AND [Key] like ?"
                End If
                i = mycmd.ExecuteNonQuery
                'update records' status with 2 to be deleted from web
                mycmd.CommandText = "UPDATE AutoFileSRem SET [REC_STATUS]=2 WHERE [Key] like ?"
                i = mycmd.ExecuteNonQuery
                '-----------------------------------------------------------------------
                'remove vehicle data from AutoFileSVeh
                If InstallType = "Win" Then
                    ' Same Win and non-Win split as the fuel, trip and SDat tables above.
                    mycmd.CommandText = "DELETE FROM AutoFileSVeh WHERE [Key] like ?"
                Else
                    mycmd.CommandText = "DELETE FROM AutoFileSVeh WHERE [REC_STATUS]=8 AND [Key] like ?"
                End If
                i = mycmd.ExecuteNonQuery
                'update records' status with 2 to be deleted from web
                mycmd.CommandText = "UPDATE AutoFileSVeh SET [REC_STATUS]=2 WHERE [Key] like ?"
                i = mycmd.ExecuteNonQuery
                '-----------------------------------------------------------------------
                delete_record(txtKey.Text, "AutoFileVeh")

            ElseIf cboMasterList.SelectedIndex = 1 Then 'oil grade
                ' Oil grades and service types delete by record number when txtRECID holds a
                ' positive value and fall back to the key otherwise. Val turns an empty or
                ' non-numeric txtRECID into 0, which selects the key path.
                If Val(txtRECID.Text) > 0 Then
                    delete_record_bynum(txtRECID.Text, "AutoFileOil")
                Else
                    delete_record(txtKey.Text, "AutoFileOil")
                End If

            ElseIf cboMasterList.SelectedIndex = 2 Then 'fuel type
                ' The other lists always delete by the key that lstMasterItems_Click placed in
                ' txtKey.
                delete_record(txtKey.Text, "AutoFileFTyp")

            ElseIf cboMasterList.SelectedIndex = 3 Then 'vendor
                delete_record(txtKey.Text, "AutoFileVend")

            ElseIf cboMasterList.SelectedIndex = 4 Then 'payment type
                delete_record(txtKey.Text, "AutoFilePmt")

            ElseIf cboMasterList.SelectedIndex = 5 Then 'category
                delete_record(txtKey.Text, "AutoFileCat")

            ElseIf cboMasterList.SelectedIndex = 6 Then 'for
                delete_record(txtKey.Text, "AutoFileFor")

            ElseIf cboMasterList.SelectedIndex = 7 Then 'destination
                delete_record(txtKey.Text, "AutoFileDest")

            ElseIf cboMasterList.SelectedIndex = 8 Then 'why
                delete_record(txtKey.Text, "AutoFileWhy")

            ElseIf cboMasterList.SelectedIndex = 9 Then 'service types
                If Val(txtRECID.Text) > 0 Then
                    delete_record_bynum(txtRECID.Text, "AutoFileSTyp")
                Else
                    delete_record(txtKey.Text, "AutoFileSTyp")
                End If


            End If

            ' Removes the highlighted entry without a query and moves the selection up one place,
            ' and the loop ends at the first removal. With entries A, B and C and B highlighted, B
            ' is removed and A at index 0 becomes selected. If index 0 is removed, nothing is
            ' selected here.
            For idx = 0 To lstMasterItems.Items.Count - 1
                If idx > lstMasterItems.Items.Count - 1 Then Exit For
                If lstMasterItems.GetSelected(idx) Then
                    lstMasterItems.Items.RemoveAt(idx)
                    If idx > 0 Then
                        lstMasterItems.SelectedIndex = idx - 1
                        lstMasterItems.SetSelected(idx - 1, True)
                    End If
                    Exit For
                End If
            Next

            frmReady = True
            ' The list is rebuilt from the table afterwards anyway. The first remaining entry is
            ' selected and, with frmReady restored, loaded into the fields.
            cboMasterList_Click(cboMasterList, New System.EventArgs())

        Catch ex As Exception
            frmReady = True
            ShowError(ex, "cmdDelete_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode. It enables the fields of the current list group and focuses the first one,
    ''' then shows Save and Cancel and disables the selector, the item list and the menus. The
    ''' loaded row therefore can't change until cmdSave_Click or cmdCancel_Click ends the edit.
    ''' cmdNew_Click reuses it before blanking the fields.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles menuEdit.Click
        Try
            If cboMasterList.SelectedIndex = 0 Then
                txtVName.Enabled = True
                txtVYear.Enabled = True
                txtVMake.Enabled = True
                txtVModel.Enabled = True
                txtVOdo.Enabled = True
                txtVVin.Enabled = True
                txtVPlate.Enabled = True
                txtVTires.Enabled = True
                txtVNotes.Enabled = True
                txtVIns.Enabled = True
                cboFuel.Enabled = True
                cboOil.Enabled = True
                txtVName.focus()

            ElseIf cboMasterList.SelectedIndex = 1 Or cboMasterList.SelectedIndex = 2 Or cboMasterList.SelectedIndex = 4 _
            Or cboMasterList.SelectedIndex = 5 Or cboMasterList.SelectedIndex = 8 Then
                txtMaster1.Enabled = True
                txtMaster1.Focus()

            ElseIf cboMasterList.SelectedIndex = 3 Or cboMasterList.SelectedIndex = 6 Or cboMasterList.SelectedIndex = 7 Then
                txtName.Enabled = True
                txtPhone.Enabled = True
                txtAddress.Enabled = True
                txtNotes.Enabled = True
                txtName.Focus()

            ElseIf cboMasterList.SelectedIndex = 9 Then
                txtSName.Enabled = True
                chkRepeatDist.Enabled = True
                txtSTime.Enabled = True
                chkRepeatTime.Enabled = True
                txtSDist.Enabled = True
                cboRepeatUnits.Enabled = True
                cboFromLast.Enabled = True
                txtSNotes.Enabled = True
                txtSName.Focus()

            End If

            ' menuSep1 is shown with the Save and Cancel commands and hidden again by
            ' cmdCancel_Click.
            cmdSave.Visible = True
            cmdCancel.Visible = True
            menuSep1.Visible = True
            cboMasterList.Enabled = False
            lstMasterItems.Enabled = False
            menuNew.Enabled = False
            menuEdit.Enabled = False
            menuDelete.Enabled = False
            mnuClearList.Enabled = False
        Catch ex As Exception
            ShowError(ex, "cmdEdit_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new item by setting txtSTATUS to "8" and blanking txtKey, which cmdSave_Click reads
    ''' as an add. Edit mode is entered before clear_fields, so the blanked fields are already
    ''' enabled. If the list is already at its limit, the edit is cancelled and the previously
    ''' selected entry is reloaded. The limit is maxVehicle for vehicles, maxMaster2 for the
    ''' one-field lists, and maxMaster1 for the vendor-style lists and service types.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles menuNew.Click
        Try
            txtSTATUS.Text = "8"
            txtKey.Text = ""
            cmdEdit_Click(menuEdit, New System.EventArgs())
            clear_fields()
            If cboMasterList.SelectedIndex = 0 Then
                ' The comparison uses >=, so the limit counts entries already listed. If
                ' maxVehicle were 5, New would be refused once five vehicles are shown.
                If lstMasterItems.Items.Count >= maxVehicle Then
                    result = MsgBox("The maximum number of Vehicles is " & VB6.Format(maxVehicle, "#") & ".", , "Maximum Items")
                    '-----------------------------------------------------------------------
                    cmdCancel_Click(cmdCancel, New System.EventArgs())
                    Exit Sub
                End If
            ElseIf cboMasterList.SelectedIndex = 1 Or cboMasterList.SelectedIndex = 2 Or cboMasterList.SelectedIndex = 4 _
            Or cboMasterList.SelectedIndex = 5 Or cboMasterList.SelectedIndex = 8 Then
                If lstMasterItems.Items.Count >= maxMaster2 Then
                    result = MsgBox("The maximum number of items is " & VB6.Format(maxMaster2, "#") & ".", , "Maximum Items")
                    '-----------------------------------------------------------------------
                    cmdCancel_Click(cmdCancel, New System.EventArgs())
                    Exit Sub
                End If
            ElseIf cboMasterList.SelectedIndex = 3 Or cboMasterList.SelectedIndex = 6 Or cboMasterList.SelectedIndex = 7 _
            Or cboMasterList.SelectedIndex = 9 Then
                If lstMasterItems.Items.Count >= maxMaster1 Then
                    result = MsgBox("The maximum number of items is " & VB6.Format(maxMaster1, "#") & ".", , "Maximum Items")
                    '-----------------------------------------------------------------------
                    cmdCancel_Click(cmdCancel, New System.EventArgs())
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ShowError(ex, "cmdNew_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Checks that the name field of the current group isn't blank, then writes the row through the
    ''' matching save helper, choosing "add" or "update" and a REC_STATUS value for it. When the
    ''' text that forms the key has changed, the old row is deleted and a new one is added.
    ''' Afterwards the list is rebuilt and edit mode is closed.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Try

            ' Holds the vehicle values in the order save_vehicle takes them. Indexes 0 to 12 are
            ' filled below.
            Dim vehArr(13) As String
            Dim status As Short = 0
            ' An empty txtSTATUS counts as 0. Text that CShort can't convert raises an error,
            ' which the Catch reports, and nothing is saved.
            If txtSTATUS.Text <> "" Then status = CShort(txtSTATUS.Text)
            ' state is the REC_STATUS handed to the save helpers. It stays 0 unless a branch sets
            ' 8 on an add or 4 on certain updates.
            Dim state As Short = 0

            If cboMasterList.SelectedIndex = 0 Then 'vehicle
                If txtVName.Text = "" Then
                    result = MsgBox("The name field cannot be blank." & CR & CR & "Please enter a vehicle name.")
                    txtVName.Focus()
                    Exit Sub
                End If
                vehArr(0) = txtVName.Text
                vehArr(1) = txtVehID.Text
                vehArr(2) = txtVYear.Text
                vehArr(3) = txtVMake.Text
                vehArr(4) = txtVModel.Text
                vehArr(5) = txtVOdo.Text
                vehArr(6) = txtVVin.Text
                vehArr(7) = txtVPlate.Text
                vehArr(8) = cboFuel.Text
                vehArr(9) = cboOil.Text
                vehArr(10) = txtVTires.Text
                vehArr(11) = txtVNotes.Text
                vehArr(12) = txtVIns.Text

                ' An empty odometer is saved as "0", so the conversion below and the stored value
                ' always have a number.
                If vehArr(5) = "" Then vehArr(5) = "0"

                ' The table holds the odometer in the unit used when units_distance isn't "km". A
                ' km entry is divided by m2km here and multiplied back when lstMasterItems_Click
                ' displays it. Val reads the leading number, so "1200km" is treated as 1200.
                If units_distance = "km" Then
                    vehArr(5) = Val(vehArr(5)) / m2km
                End If

                ' A vehicle without an ID gets one here. Its rows in the fuel, trip and service
                ' tables are found by this ID prefix when the vehicle is deleted.
                If vehArr(1) = "" Then vehArr(1) = assign_ID()

                ' The duplicate check runs only when the name differs from txtKey, the name the
                ' row was loaded under. An unchanged name therefore doesn't collide with its own
                ' row, and a new vehicle with an empty txtKey is always checked.
                If txtKey.Text <> vehArr(0) Then
                    Dim mycmd As New OleDbCommand
                    mycmd.Connection = con
                    ' Single quotes are doubled so a name like Joe's Truck stays inside the SQL
                    ' literal. The query doesn't filter on REC_STATUS, so a name on a row already
                    ' at 2 also counts as taken.
                    mycmd.CommandText = "SELECT * FROM AutoFileVeh WHERE [Name]='" & Replace(vehArr(0), "'", "''") & "'"
                    Dim myread As OleDbDataReader = mycmd.ExecuteReader()
                    If myread.HasRows Then
                        ' A match that differs from the old name only in letter case is let
                        ' through, so "truck" can be resaved as "Truck" even though the lookup
                        ' finds the row being edited.
                        If vehArr(0) <> txtKey.Text And vehArr(0).ToLower = txtKey.Text.ToLower Then
                            'this is really for when OSX sends uppercase vehicle name, and it needs to update to the proper case
                        Else
                            result = MsgBox("This vehicle name already exists." & CR & CR & "Please enter unique name.")
                            txtVName.Focus()
                            myread.Close()
                            Exit Sub
                        End If
                    End If
                    myread.Close()
                End If

                ' Vehicles are keyed by name, so a rename deletes the row stored under the old
                ' name and then adds a fresh one. A new vehicle with an empty txtKey is only
                ' added. Non-Win installs add with state 8, and Win installs add with 0.
                If txtKey.Text <> vehArr(0) Then
                    If txtKey.Text <> "" Then
                        delete_record(txtKey.Text, "AutoFileVeh")
                    End If
                    If InstallType <> "Win" Then state = 8
                    save_vehicle("add", 0, state, vehArr(0), vehArr(1), vehArr(2), vehArr(3), vehArr(4), vehArr(5), vehArr(6), vehArr(7), vehArr(8), vehArr(9), vehArr(10), vehArr(11), vehArr(12))
                Else
                    ' On non-Win installs an updated vehicle keeps 8 if it was stored with 8 and
                    ' gets 4 otherwise. A status of 0 or 4 therefore becomes 4. On Win installs
                    ' state stays 0.
                    If InstallType <> "Win" Then
                        If status <> 8 Then
                            state = 4
                        Else
                            state = 8
                        End If
                    End If

                    save_vehicle("update", 0, state, vehArr(0), vehArr(1), vehArr(2), vehArr(3), vehArr(4), vehArr(5), vehArr(6), vehArr(7), vehArr(8), vehArr(9), vehArr(10), vehArr(11), vehArr(12))
                End If

            ElseIf cboMasterList.SelectedIndex = 1 Then 'oil grade
                If txtMaster1.Text = "" Then
                    result = MsgBox("The oil grade field cannot be blank." & CR & CR & "Please enter oil grade.")
                    txtMaster1.Focus()
                    Exit Sub
                End If

                ' The key comes from CreateKey applied to the entered text. When the loaded key no
                ' longer matches CreateKey of that text, the old row is deleted and txtKey is
                ' blanked, so the next test takes the add path. A renamed entry is thus saved as a
                ' delete plus an add, never as an update.
                If txtKey.Text <> CreateKey(txtMaster1.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFileOil")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    ' Adds in these lists always pass state 8, whatever InstallType is.
                    state = 8
                    save_master_short("AutoFileOil", "add", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                Else
                    ' Only a row stored with REC_STATUS 0 is passed as 4. Any other stored status,
                    ' such as 8 or 4, is passed as 0.
                    If status = 0 Then state = 4
                    save_master_short("AutoFileOil", "update", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                End If


            ElseIf cboMasterList.SelectedIndex = 2 Then 'fuel type
                If txtMaster1.Text = "" Then
                    result = MsgBox("The fuel grade field cannot be blank." & CR & CR & "Please enter a fuel grade.")
                    txtMaster1.Focus()
                    Exit Sub
                End If

                If txtKey.Text <> CreateKey(txtMaster1.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFileFTyp")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    state = 8
                    save_master_short("AutoFileFTyp", "add", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                Else
                    If status = 0 Then state = 4
                    save_master_short("AutoFileFTyp", "update", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                End If

            ElseIf cboMasterList.SelectedIndex = 3 Then 'vendor
                If txtName.Text = "" Then
                    result = MsgBox("The name field cannot be blank." & CR & CR & "Please enter a name.")
                    txtName.Focus()
                    Exit Sub
                End If

                ' The three lists on frmVendor pass the name, phone, address and notes to
                ' save_master_long. They follow the same key-change and status rules as the
                ' one-field lists, with txtName standing in for txtMaster1.
                If txtKey.Text <> CreateKey(txtName.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFileVend")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    state = 8
                    save_master_long("AutoFileVend", "add", 0, state, CreateKey(txtName.Text), txtName.Text, txtPhone.Text, txtAddress.Text, txtNotes.Text)
                Else
                    If status = 0 Then state = 4
                    save_master_long("AutoFileVend", "update", 0, state, CreateKey(txtName.Text), txtName.Text, txtPhone.Text, txtAddress.Text, txtNotes.Text)
                End If

            ElseIf cboMasterList.SelectedIndex = 4 Then 'payment type
                If txtMaster1.Text = "" Then
                    result = MsgBox("The payment type cannot be blank." & CR & CR & "Please enter a payment type.")
                    txtMaster1.Focus()
                    Exit Sub
                End If

                If txtKey.Text <> CreateKey(txtMaster1.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFilePmt")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    state = 8
                    save_master_short("AutoFilePmt", "add", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                Else
                    If status = 0 Then state = 4
                    save_master_short("AutoFilePmt", "update", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                End If

            ElseIf cboMasterList.SelectedIndex = 5 Then 'category
                If txtMaster1.Text = "" Then
                    result = MsgBox("The category field cannot be blank." & CR & CR & "Please enter a category.")
                    txtMaster1.Focus()
                    Exit Sub
                End If

                If txtKey.Text <> CreateKey(txtMaster1.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFileCat")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    state = 8
                    save_master_short("AutoFileCat", "add", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                Else
                    If status = 0 Then state = 4
                    save_master_short("AutoFileCat", "update", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                End If

            ElseIf cboMasterList.SelectedIndex = 6 Then 'for
                If txtName.Text = "" Then
                    result = MsgBox("The name field cannot be blank." & CR & CR & "Please enter a name.")
                    txtName.Focus()
                    Exit Sub
                End If

                If txtKey.Text <> CreateKey(txtName.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFileFor")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    state = 8
                    save_master_long("AutoFileFor", "add", 0, state, CreateKey(txtName.Text), txtName.Text, txtPhone.Text, txtAddress.Text, txtNotes.Text)
                Else
                    If status = 0 Then state = 4
                    save_master_long("AutoFileFor", "update", 0, state, CreateKey(txtName.Text), txtName.Text, txtPhone.Text, txtAddress.Text, txtNotes.Text)
                End If

            ElseIf cboMasterList.SelectedIndex = 7 Then 'destination
                If txtName.Text = "" Then
                    result = MsgBox("The name field cannot be blank." & CR & CR & "Please enter a name.")
                    txtName.Focus()
                    Exit Sub
                End If

                If txtKey.Text <> CreateKey(txtName.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFileDest")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    state = 8
                    save_master_long("AutoFileDest", "add", 0, state, CreateKey(txtName.Text), txtName.Text, txtPhone.Text, txtAddress.Text, txtNotes.Text)
                Else
                    If status = 0 Then state = 4
                    save_master_long("AutoFileDest", "update", 0, state, CreateKey(txtName.Text), txtName.Text, txtPhone.Text, txtAddress.Text, txtNotes.Text)
                End If

            ElseIf cboMasterList.SelectedIndex = 8 Then 'why
                If txtMaster1.Text = "" Then
                    result = MsgBox("The why field cannot be blank." & CR & CR & "Please enter a why value.")
                    txtMaster1.Focus()
                    Exit Sub
                End If

                If txtKey.Text <> CreateKey(txtMaster1.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFileWhy")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    state = 8
                    save_master_short("AutoFileWhy", "add", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                Else
                    If status = 0 Then state = 4
                    save_master_short("AutoFileWhy", "update", 0, state, CreateKey(txtMaster1.Text), txtMaster1.Text)
                End If

            ElseIf cboMasterList.SelectedIndex = 9 Then 'service type
                If txtSName.Text = "" Then
                    result = MsgBox("The Service name field cannot be blank." & CR & CR & "Please enter a name.")
                    txtSName.Focus()
                    Exit Sub
                End If

                ' Service types follow the same key and status rules and save through
                ' save_service_type. The two check boxes are passed through Format, and
                ' lstMasterItems_Click treats a stored "1" as checked when it reads them back.
                If txtKey.Text <> CreateKey(txtSName.Text) And txtKey.Text <> "" Then
                    delete_record(txtKey.Text, "AutoFileSTyp")
                    txtKey.Text = ""
                End If

                If txtKey.Text = "" Then
                    state = 8
                    save_service_type("add", 0, state, CreateKey(txtSName.Text), txtSName.Text, Format(chkRepeatDist.CheckState), txtSDist.Text, Format(chkRepeatTime.CheckState), txtSTime.Text, cboRepeatUnits.Text, cboFromLast.Text, txtSNotes.Text)
                Else
                    If status = 0 Then state = 4
                    save_service_type("update", 0, state, CreateKey(txtSName.Text), txtSName.Text, Format(chkRepeatDist.CheckState), txtSDist.Text, Format(chkRepeatTime.CheckState), txtSTime.Text, cboRepeatUnits.Text, cboFromLast.Text, txtSNotes.Text)
                End If

            End If

            ' The reload comes first, so the saved row is in the list and the first entry is
            ' selected. cmdCancel_Click then unlocks navigation and loads that entry into the
            ' disabled fields, which may not be the item just saved.
            cboMasterList_TextChanged(cboMasterList, New System.EventArgs())
            cmdCancel_Click(cmdCancel, New System.EventArgs())

        Catch ex As Exception
            ShowError(ex, "cmdSave_Click")
        End Try
    End Sub

    ''' <summary>
    ''' ShowDialog keeps this form waiting until frmCustomServices closes.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        'allows user to add/remove services to the services list
        frmCustomServices.ShowDialog()

    End Sub

    ''' <summary>
    ''' Fills the fuel and oil drop-downs of the vehicle panel from their tables, skipping rows at
    ''' REC_STATUS 2. It then selects the vehicle list, whose selection handler builds
    ''' lstMasterItems. The label beside the repeat-distance field shows the current distance unit.
    ''' </summary>
    Private Sub frmEditMaster_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim mycmd As New OleDbCommand
        Dim myread As OleDbDataReader
        mycmd.Connection = con

        cboOil.Items.Clear()
        mycmd.CommandText = "SELECT * FROM AutoFileOil WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"
        myread = mycmd.ExecuteReader()
        If myread.HasRows Then
            Do While myread.Read()
                ' Column 3 is the same display text that the oil grade and fuel type lists show.
                ' The drop-downs are filled only here, when the form loads.
                cboOil.Items.Add(myread(3))
            Loop
        End If
        myread.Close()
        '-----------------------------------------------------------------------
        cboFuel.Items.Clear()
        mycmd.CommandText = "SELECT * FROM AutoFileFTyp WHERE REC_STATUS <> 2 ORDER BY [Key] ASC"
        myread = mycmd.ExecuteReader()
        If myread.HasRows Then
            Do While myread.Read()
                cboFuel.Items.Add(myread(3))
            Loop
        End If
        myread.Close()

        ' Setting index 0 raises SelectedIndexChanged, which rebuilds lstMasterItems through
        ' cboMasterList_Click and selects the first vehicle.
        cboMasterList.SelectedIndex = 0

        lblRepeatDist.Text = units_distance

    End Sub

    ''' <summary>
    ''' Loads the selected entry's row into the fields of the current list group. It finds the row
    ''' by its display text, matched against Name for vehicles, MasterItem for most lists and
    ''' Service for service types, among rows not at 2. It also fills txtRECID, txtSTATUS and
    ''' txtKey, which Save and Delete depend on. It does nothing while frmReady is False or the list
    ''' is empty.
    ''' </summary>
    Private Sub lstMasterItems_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMasterItems.SelectedIndexChanged

        If Not frmReady Then Exit Sub

        Try

            If lstMasterItems.Items.Count < 1 Then Exit Sub

            ' Quotes are doubled for the SQL literal. If two rows share the same text, only the
            ' first one read is loaded.
            Dim item As String = Replace(lstMasterItems.Items(lstMasterItems.SelectedIndex).ToString, "'", "''")
            Dim mycmd As New OleDbCommand
            Dim myread As OleDbDataReader
            mycmd.Connection = con

            If cboMasterList.SelectedIndex = 0 Then 'vehicle
                mycmd.CommandText = "SELECT * FROM AutoFileVeh WHERE REC_STATUS <> 2 AND Name='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    ' In every table read here, columns 0, 1 and 2 are the record number, the
                    ' REC_STATUS and the key. For vehicles the key column is the name itself, so
                    ' txtKey and txtVName start out equal.
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtVName.Text = myread(2).ToString
                    If myread(3) IsNot System.DBNull.Value Then txtVehID.Text = myread(3).ToString
                    If myread(4) IsNot System.DBNull.Value Then txtVYear.Text = myread(4).ToString
                    If myread(5) IsNot System.DBNull.Value Then txtVMake.Text = myread(5).ToString
                    If myread(6) IsNot System.DBNull.Value Then txtVModel.Text = myread(6).ToString
                    If myread(8) IsNot System.DBNull.Value Then txtVVin.Text = myread(8).ToString
                    If myread(9) IsNot System.DBNull.Value Then txtVPlate.Text = myread(9).ToString
                    If myread(10) IsNot System.DBNull.Value Then cboFuel.Text = myread(10).ToString
                    If myread(11) IsNot System.DBNull.Value Then cboOil.Text = myread(11).ToString
                    If myread(12) IsNot System.DBNull.Value Then txtVTires.Text = myread(12).ToString
                    If myread(13) IsNot System.DBNull.Value Then txtVNotes.Text = myread(13).ToString
                    If myread(14) IsNot System.DBNull.Value Then txtVIns.Text = myread(14).ToString

                    ' This is the reverse of the division in cmdSave_Click. The "0" format rounds
                    ' the displayed odometer to a whole number.
                    If units_distance = "km" Then
                        txtVOdo.Text = Format$(CDbl(myread(7)) * m2km, "0")
                    Else
                        txtVOdo.Text = Format$(myread(7), "0")
                    End If

                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 1 Then 'oil grade
                mycmd.CommandText = "SELECT * FROM AutoFileOil WHERE REC_STATUS <> 2 AND MasterItem='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    ' The one-field lists fill only txtMaster1. The record number, status and key
                    ' above are common to every branch.
                    txtMaster1.Text = myread(3).ToString
                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 2 Then 'fuel type
                mycmd.CommandText = "SELECT * FROM AutoFileFTyp WHERE REC_STATUS <> 2 AND MasterItem='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtMaster1.Text = myread(3).ToString
                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 3 Then 'vendor
                mycmd.CommandText = "SELECT * FROM AutoFileVend WHERE REC_STATUS <> 2 AND MasterItem='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtName.Text = myread(3).ToString
                    ' Phone, address and notes are optional columns, copied only when they hold a
                    ' value.
                    If myread(4) IsNot System.DBNull.Value Then txtPhone.Text = myread(4).ToString
                    If myread(5) IsNot System.DBNull.Value Then txtAddress.Text = myread(5).ToString
                    If myread(6) IsNot System.DBNull.Value Then txtNotes.Text = myread(6).ToString
                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 4 Then 'payment type
                mycmd.CommandText = "SELECT * FROM AutoFilePmt WHERE REC_STATUS <> 2 AND MasterItem='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtMaster1.Text = myread(3).ToString
                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 5 Then 'category
                mycmd.CommandText = "SELECT * FROM AutoFileCat WHERE REC_STATUS <> 2 AND MasterItem='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtMaster1.Text = myread(3).ToString
                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 6 Then 'for
                mycmd.CommandText = "SELECT * FROM AutoFileFor WHERE REC_STATUS <> 2 AND MasterItem='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtName.Text = myread(3).ToString
                    If myread(4) IsNot System.DBNull.Value Then txtPhone.Text = myread(4).ToString
                    If myread(5) IsNot System.DBNull.Value Then txtAddress.Text = myread(5).ToString
                    If myread(6) IsNot System.DBNull.Value Then txtNotes.Text = myread(6).ToString
                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 7 Then 'destination
                mycmd.CommandText = "SELECT * FROM AutoFileDest WHERE REC_STATUS <> 2 AND MasterItem='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtName.Text = myread(3).ToString
                    If myread(4) IsNot System.DBNull.Value Then txtPhone.Text = myread(4).ToString
                    If myread(5) IsNot System.DBNull.Value Then txtAddress.Text = myread(5).ToString
                    If myread(6) IsNot System.DBNull.Value Then txtNotes.Text = myread(6).ToString
                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 8 Then 'why
                mycmd.CommandText = "SELECT * FROM AutoFileWhy WHERE REC_STATUS <> 2 AND MasterItem='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtMaster1.Text = myread(3).ToString
                End If
                myread.Close()

            ElseIf cboMasterList.SelectedIndex = 9 Then  'service types
                mycmd.CommandText = "SELECT * FROM AutoFileSTyp WHERE REC_STATUS <> 2 AND Service='" & item & "'"
                myread = mycmd.ExecuteReader()
                If myread.HasRows Then
                    myread.Read()
                    txtRECID.Text = myread(0)
                    txtSTATUS.Text = myread(1)
                    txtKey.Text = myread(2).ToString
                    txtSName.Text = myread(3).ToString
                    ' Each check box is unchecked first and checked only when its column holds
                    ' "1". A null or any other value therefore reads as unchecked.
                    chkRepeatDist.Checkstate = System.Windows.Forms.CheckState.Unchecked
                    If myread(4) IsNot System.DBNull.Value Then
                        If Myread(4).ToString = "1" Then
                            chkRepeatDist.Checkstate = System.Windows.Forms.CheckState.Checked
                        End If
                    End If
                    If myread(5) IsNot System.DBNull.Value Then txtSDist.Text = myread(5).ToString
                    chkRepeatTime.Checkstate = System.Windows.Forms.CheckState.Unchecked
                    If myread(6) IsNot System.DBNull.Value Then
                        If Myread(6).ToString = "1" Then
                            chkRepeatTime.Checkstate = System.Windows.Forms.CheckState.Checked
                        End If
                    End If
                    ' Only columns that hold a value are copied into the time, units, from-last
                    ' and notes fields.
                    If myread(7) IsNot System.DBNull.Value Then txtSTime.Text = myread(7).ToString
                    If myread(8) IsNot System.DBNull.Value Then cboRepeatUnits.Text = myread(8).ToString
                    If myread(9) IsNot System.DBNull.Value Then cboFromLast.Text = myread(9).ToString
                    If myread(10) IsNot System.DBNull.Value Then txtSNotes.Text = myread(10).ToString

                End If
                myread.Close()

            End If

        Catch ex As Exception
            ShowError(ex, "lstMasterItems_SelIdxChanged")
        End Try

    End Sub

    ''' <summary>
    ''' The Delete key runs the same confirm-and-delete path as the Delete menu item.
    ''' </summary>
    Private Sub lstMasterItems_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstMasterItems.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Delete Then
            cmdDelete_Click(eventSender, eventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Blanks the fields of the current list group only. It is called by cmdNew_Click, by the list
    ''' reload when a table is empty, and after Clear List. For vehicles it also draws a fresh ID
    ''' from assign_ID, so a new vehicle already has its txtVehID when saved.
    ''' </summary>
    Public Sub clear_fields()
        If cboMasterList.SelectedIndex = 0 Then
            txtVName.Text = ""
            txtVehID.Text = assign_ID()
            txtVYear.Text = ""
            txtVMake.Text = ""
            txtVModel.Text = ""
            txtVOdo.Text = ""
            txtVVin.Text = ""
            txtVPlate.Text = ""
            txtVTires.Text = ""
            txtVNotes.Text = ""
            txtVIns.Text = ""
            cboFuel.Text = ""
            cboOil.Text = ""

        ElseIf cboMasterList.SelectedIndex = 1 Or cboMasterList.SelectedIndex = 2 Or cboMasterList.SelectedIndex = 4 _
           Or cboMasterList.SelectedIndex = 5 Or cboMasterList.SelectedIndex = 8 Then
            txtMaster1.Text = ""

        ElseIf cboMasterList.SelectedIndex = 3 Or cboMasterList.SelectedIndex = 6 Or cboMasterList.SelectedIndex = 7 Then
            txtName.Text = ""
            txtPhone.Text = ""
            txtAddress.Text = ""
            txtNotes.Text = ""

        ElseIf cboMasterList.SelectedIndex = 9 Then
            txtSName.Text = ""
            ' New service types start with repeat by distance checked and repeat by time
            ' unchecked. cboRepeatUnits is set to its entry at index 2 and cboFromLast to its
            ' first entry.
            chkRepeatDist.Checkstate = System.Windows.Forms.CheckState.Checked
            txtSDist.Text = ""
            chkRepeatTime.Checkstate = System.Windows.Forms.CheckState.Unchecked
            txtSTime.Text = ""
            cboRepeatUnits.SelectedIndex = 2
            cboFromLast.selectedindex = 0
            txtSNotes.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Removes every entry of the current list except vehicles. Vehicle removal goes only through
    ''' cmdDelete_Click, which also clears each vehicle's rows in the related tables.
    ''' </summary>
    Private Sub mnuClearList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClearList.Click

        Try
            ' An empty list needs no confirmation. Because this check comes first, the vehicle
            ' message appears only when vehicles exist.
            If lstMasterItems.Items.Count = 0 Then Exit Sub

            If cboMasterList.SelectedIndex = 0 Then
                MsgBox("Vehicles must be removed one at a time, this list cannot be cleared all at once.", , "Unable to Clear Vehicle List")
                Exit Sub
            End If

            If MsgBox("Do you want to CLEAR this Master List?" & CR & CR & "This will delete ALL entries.", MsgBoxStyle.YesNo, "Clear Master List") <> MsgBoxResult.Yes Then Exit Sub

            ' Selection events are suppressed while the list is emptied. table_name only ever takes one
            ' of the fixed table names below.
            frmReady = False

            Dim mycmd As New OleDbCommand
            Dim table_name As String = ""
            Dim i As Integer
            mycmd.Connection = con

            If cboMasterList.SelectedIndex = 1 Then 'oil grade
                table_name = "AutoFileOil"
            ElseIf cboMasterList.SelectedIndex = 2 Then 'fuel type
                table_name = "AutoFileFTyp"
            ElseIf cboMasterList.SelectedIndex = 3 Then 'vendor
                table_name = "AutoFileVend"
            ElseIf cboMasterList.SelectedIndex = 4 Then 'payment type
                table_name = "AutoFilePmt"
            ElseIf cboMasterList.SelectedIndex = 5 Then 'category
                table_name = "AutoFileCat"
            ElseIf cboMasterList.SelectedIndex = 6 Then 'for
                table_name = "AutoFileFor"
            ElseIf cboMasterList.SelectedIndex = 7 Then 'destination
                table_name = "AutoFileDest"
            ElseIf cboMasterList.SelectedIndex = 8 Then 'why
                table_name = "AutoFileWhy"
            ElseIf cboMasterList.SelectedIndex = 9 Then 'service types
                table_name = "AutoFileSTyp"
            End If

            ' Non-Win installs delete rows still at 8 and set every other row to 2, while Win
            ' installs empty the whole table. A table holding rows at 8, 0 and 4 ends, on a
            ' non-Win install, with the 0 and 4 rows at 2 and the 8 row gone.
            If InstallType <> "Win" Then
                mycmd.CommandText = "DELETE FROM " & table_name & "  WHERE [REC_STATUS]=8"
                i = mycmd.ExecuteNonQuery
                'update records' status with 2 to be deleted from web
                mycmd.CommandText = "UPDATE " & table_name & "  SET [REC_STATUS]=2 WHERE [REC_STATUS]<>2"
                i = mycmd.ExecuteNonQuery
            Else
                mycmd.CommandText = "DELETE FROM " & table_name
                i = mycmd.ExecuteNonQuery
            End If

            ' The list is emptied directly rather than reloaded, since after either path no row
            ' outside REC_STATUS 2 remains. clear_fields then blanks the panel once frmReady is
            ' restored.
            lstMasterItems.Items.Clear()
            frmReady = True
            clear_fields()

        Catch ex As Exception
            ' frmReady is restored on failure too, so later selections still load their rows.
            frmReady = True
            ShowError(ex, "mnuClearList_Click")
        End Try

    End Sub

End Class
