' Handlers for the main form's record buttons. They load fuel or memo records from the OLE DB
' connection into the shared viewer grid, and they delete, edit or cancel against whichever list
' is showing. lblGridTitle's text is the shared mode selector: delete, edit and cancel branch on
' its exact strings, so the titles set by the list loaders must match them. Each list keeps its
' record key in a hidden grid column, and delete reads it from there. So a list must be loaded
' before delete or edit can act on the right table and key.
Imports System.Data.OleDb
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

#Region "View => Fuel Events"
    Private Sub cmdFuel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFuel.Click
        Try
            Dim cmd As OleDbCommand
            Dim rsv As OleDbDataReader

            ' With no vehicles there is no key to filter fuel rows by, so the master lists are
            ' opened instead of loading an empty view.
            If cboVehicles.Items.Count < 1 Then
                result = MsgBox("There are no vehicles available." & CR & CR & "Please create a vehicle profile.")
                cmdMasterLists_Click(cmdMasterLists, New System.EventArgs())
                Exit Sub
            End If

            lblGridTitle.Text = "Fuel Records:"

            cmdAdd.Visible = True
            cmdDel.Visible = True
            cmdServiceList.Visible = False

            frmViewer.BringToFront()
            frmViewer.Visible = True

            ' Columns 0 to 6 are shown; the hidden column 7 holds the flag tested by the economy
            ' pass below, and column 8 holds the record key read by cmdDel_Click.
            gridViewer.Cols.Count = 1
            gridViewer.Cols.Count = 9
            ' Only the header row is kept, so rows from a previous list are dropped before the
            ' reader appends new ones.
            gridViewer.Rows.Count = 1
            gridViewer.SetData(0, 0, "Date")
            gridViewer.SetData(0, 1, "Odometer (" & units_distance_short & ")")
            gridViewer.SetData(0, 2, "Distance (" & units_distance_short & ")")
            gridViewer.SetData(0, 3, "Qty (" & units_volume_short & ")")
            gridViewer.SetData(0, 4, "Economy")
            gridViewer.SetData(0, 5, "Cost (" & currency_symbol & ")")
            gridViewer.SetData(0, 6, "Cost/Qty")

            ' The visible widths add up to 97% of the grid width.
            gridViewer.Cols(0).Width = gridViewer.Width * 0.15
            gridViewer.Cols(1).Width = gridViewer.Width * 0.15
            gridViewer.Cols(2).Width = gridViewer.Width * 0.15
            gridViewer.Cols(3).Width = gridViewer.Width * 0.12
            gridViewer.Cols(4).Width = gridViewer.Width * 0.15
            gridViewer.Cols(5).Width = gridViewer.Width * 0.12
            gridViewer.Cols(6).Width = gridViewer.Width * 0.13

            gridViewer.Cols(0).Visible = True
            gridViewer.Cols(1).Visible = True
            gridViewer.Cols(2).Visible = True
            gridViewer.Cols(3).Visible = True
            gridViewer.Cols(4).Visible = True
            gridViewer.Cols(5).Visible = True
            gridViewer.Cols(6).Visible = True
            gridViewer.Cols(7).Visible = False
            gridViewer.Cols(8).Visible = False

            cmd = New OleDbCommand
            cmd.Connection = con
            cmd.CommandText = "SELECT * FROM AutoFileFuel WHERE REC_STATUS <> 2 AND Key like ? ORDER BY Key ASC"
            ' OLE DB binds the ? placeholder by position, so the parameter name is not used. The
            ' trailing -% makes this a prefix match on the vehicle key and its "-". lstKeys must stay
            ' index-aligned with cboVehicles; with no selection the index is -1, and the lookup
            ' throws into the handler below.
            cmd.Parameters.AddWithValue("@Key", lstKeys.Items.Item(cboVehicles.SelectedIndex).ToString & "-%")
            ' Reader columns map to grid columns as follows: 3 is the date, 4 the odometer, 5 the
            ' distance, 7 the quantity and 8 the cost. Reader column 9 is cost per quantity, 6 the
            ' flag and 2 the key. Economy starts as "-" and is filled in by the pass below.
            rsv = cmd.ExecuteReader
            If rsv.HasRows Then
                Do While rsv.Read
                    gridViewer.AddItem( _
                        fmtDate(rsv.Item(3).ToString) & _
                        TB & Format(format_distance(CType(rsv.Item(4), Single)), "000000") & _
                        TB & Format(format_distance(CType(rsv.Item(5), Single)), "0") & _
                        TB & Format(format_volume(CType(rsv.Item(7), Single)), "0.0") & _
                        TB & "-" & _
                        TB & Format(rsv.Item(8), "0.00") & _
                        TB & Format(rsv.Item(9), "0.000") & _
                        TB & rsv.Item(6).ToString & _
                        TB & rsv.Item(2).ToString)
                Loop
            End If
            rsv.Close()

            ' calculate trips where the fuel has not been filled-up
            Dim ii, groupTop, jj As Integer
            Dim qty, distance As Double

            ' Rows are walked bottom-up in key order. A row flagged "1" closes a group, and the
            ' non-"1" rows below it are pooled with it. For example, take flags 1,0,0,1 in rows 1
            ' to 4. Row 4 is last and flagged, so it uses its own distance and quantity. At row 3
            ' the walk climbs to row 1, summing d1+d2+d3 and q1+q2+q3, and writes that one economy
            ' into rows 3, 2 and 1.
            For ii = gridViewer.Rows.Count - 1 To 1 Step -1
                If gridViewer.Item(ii, 7).ToString = "1" Then
                    ' A flagged row whose next row is unflagged takes the economy already written
                    ' into that next row. Otherwise it uses only its own values.
                    If ii < gridViewer.Rows.Count - 1 AndAlso gridViewer.Item(ii + 1, 7).ToString <> "1" Then
                        gridViewer.Item(ii, 4) = gridViewer.Item(ii + 1, 4)
                    Else
                        distance = Val(gridViewer.Item(ii, 2))
                        qty = Val(gridViewer.Item(ii, 3))
                        gridViewer.Item(ii, 4) = calc_econ(qty, distance)
                    End If
                Else
                    distance = Val(gridViewer.Item(ii, 2))
                    qty = Val(gridViewer.Item(ii, 3))
                    groupTop = ii
                    ' The upward walk stops on a flagged row and includes it in the totals. It
                    ' also stops at row 1, so a run with no flagged row above still pools up to
                    ' the first data row.
                    Do Until gridViewer.Item(groupTop, 7).ToString = "1" Or groupTop = 1
                        groupTop = groupTop - 1
                        distance = distance + Val(gridViewer.Item(groupTop, 2))
                        qty = qty + Val(gridViewer.Item(groupTop, 3))
                    Loop

                    For jj = ii To groupTop Step -1
                        gridViewer.Item(jj, 4) = calc_econ(qty, distance)
                    Next
                    ' Setting ii to groupTop makes the For's Step -1 resume at the row above the group,
                    ' so no row is counted in two groups.
                    ii = groupTop
                End If
            Next

            ' The count excludes the header row.
            StatusBar1.Items(0).Text = "Matching Records: " & Str(gridViewer.Rows.Count - 1) & " records"
        Catch ex As Exception
            ShowError(ex, "cmdFuel_Click")
        Finally
            ' The grid is made visible even when loading failed partway, so any rows added before
            ' the error still show.
            gridViewer.Visible = True
        End Try
    End Sub
#End Region

#Region "Edit => Master Lists"
    ''' <summary>
    ''' Only forwards to the Edit =&gt; Master Lists menu handler; cmdFuel_Click also calls this
    ''' when there are no vehicles.
    ''' </summary>
    Private Sub cmdMasterLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMasterLists.Click
        mnuEditMaster_Click(sender, e)
    End Sub
#End Region

#Region "View => Memos"
    Private Sub cmdMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMemo.Click
        Try
            Dim cmd As OleDbCommand
            Dim rsv As OleDbDataReader
            Dim memoPreview As String

            lblGridTitle.Text = "Memo Records:"

            cmdAdd.Visible = True
            cmdDel.Visible = True
            cmdServiceList.Visible = False

            frmViewer.BringToFront()
            frmViewer.Visible = True

            ' Column 2 is hidden and holds the same value as the title column; cmdDel_Click uses
            ' it as the memo's delete key.
            gridViewer.Cols.Count = 3
            gridViewer.Rows.Count = 1
            gridViewer.SetData(0, 0, "Title")
            gridViewer.SetData(0, 1, "Memo")

            gridViewer.Cols(0).Width = gridViewer.Width * 0.25
            gridViewer.Cols(1).Width = gridViewer.Width * 0.75

            gridViewer.Cols(0).Visible = True
            gridViewer.Cols(1).Visible = True
            gridViewer.Cols(2).Visible = False ' keep memo id hidden

            cmd = New OleDbCommand
            cmd.Connection = con
            cmd.CommandText = "SELECT * FROM AutoFileMemo WHERE REC_STATUS <> 2"
            rsv = cmd.ExecuteReader
            If rsv.HasRows Then
                Do While rsv.Read
                    memoPreview = rsv.Item(3).ToString
                    ' Carriage returns and line feeds become spaces so the preview fits on one
                    ' grid line. It is then cut to 75 characters; an empty memo compares equal to
                    ' Nothing and skips the cut.
                    memoPreview = Replace(memoPreview, Chr(13), " ")
                    memoPreview = Replace(memoPreview, Chr(10), " ")
                    If memoPreview <> Nothing Then
                        If memoPreview.Length > 75 Then memoPreview = memoPreview.Substring(0, 75)
                    End If
                    gridViewer.AddItem(rsv.Item(2).ToString & TB & memoPreview & TB & rsv.Item(2).ToString)
                Loop
            End If
            rsv.Close()

            StatusBar1.Items(0).Text = "Matching Records: " & Str(gridViewer.Rows.Count - 1) & " records"
        Catch ex As Exception
            ShowError(ex, "cmdMemo_Click")
        Finally
            gridViewer.Visible = True
        End Try
    End Sub
#End Region

#Region "Edit => Delete"
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        Try
            Dim recordKey As String
            Dim i, cnt, row As Integer

            ' Row 0 is the header, so fewer than two rows means nothing to delete.
            If gridViewer.Rows.Count < 2 Then Exit Sub

            With gridViewer
                ' Row and RowSel are the two ends of the selection in either order. row takes the
                ' larger one and cnt+1 rows are handled, for example Row=2 and RowSel=5 give rows
                ' 5, 4, 3 and 2.
                cnt = Math.Abs(.RowSel - .Row)

                If .RowSel > .Row Then
                    row = .RowSel
                Else
                    row = .Row
                End If
            End With

            For i = 0 To cnt Step 1
                ' The key column differs per list: 8 for fuel, 6 for trips, 5 for service, 3 for
                ' reminders and 2 for memos. These indices must follow any change to the loaders'
                ' column layouts.
                If lblGridTitle.Text = "Fuel Records:" Then
                    recordKey = gridViewer.Item(row - i, 8)
                    CommonMod.delete_record(recordKey, "AutoFileFuel")
                ElseIf lblGridTitle.Text = "Trip Records:" Then
                    recordKey = gridViewer.Item(row - i, 6)
                    CommonMod.delete_record(recordKey, "AutoFileTrip")
                ElseIf lblGridTitle.Text = "Service / Expense Records:" Then
                    recordKey = gridViewer.Item(row - i, 5)
                    CommonMod.delete_record(recordKey, "AutoFileSDat")
                ElseIf lblGridTitle.Text = "Service Reminders:" Then
                    recordKey = gridViewer.Item(row - i, 3)
                    CommonMod.delete_record(recordKey, "AutoFileSRem")
                ElseIf lblGridTitle.Text = "Memo Records:" Then
                    recordKey = gridViewer.Item(row - i, 2)
                    CommonMod.delete_record(recordKey, "AutoFileMemo")
                End If
            Next

            ' With a single data row the grid is cut back to its header. Otherwise rows are
            ' removed from the bottom up, so earlier removals do not shift the indices still to be
            ' removed.
            If gridViewer.Rows.Count = 2 Then
                gridViewer.Rows.Count = 1
            Else
                For i = 0 To cnt Step 1
                    gridViewer.RemoveItem(row - i)
                Next
            End If

            ' Runs the grid's click handling for whatever row is current after the removal.
            gridViewer_Click(gridViewer, New System.EventArgs())
        Catch ex As Exception
            ShowError(ex, "cmdDel_Click")
        End Try
    End Sub
#End Region

#Region "Edit => Edit"
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        ' Only the header is present, so there is no record to edit.
        If gridViewer.Rows.Count < 2 Then Exit Sub

        ' The grid's click handling runs for the current row before the entry panel for that list
        ' is shown.
        Call gridViewer_Click(gridViewer, New System.EventArgs())

        ' Each branch brings the matching entry frame forward and focuses its first editable
        ' field. The vehicle selector is disabled for every list except memos, which have none.
        If lblGridTitle.Text = "Fuel Records:" Then
            ShowFields("fuel")
            frmFuel.BringToFront()
            txtFuelNotes.Focus()
            cboFuelVeh.Enabled = False
        ElseIf lblGridTitle.Text = "Trip Records:" Then
            ShowFields("trip")
            frmTrip.BringToFront()
            txtTripEndOdo.Focus()
            cboTripVeh.Enabled = False
        ElseIf lblGridTitle.Text = "Service / Expense Records:" Then
            ShowFields("service")
            frmService.BringToFront()
            cboService.Focus()
            cboServiceVeh.Enabled = False
        ElseIf lblGridTitle.Text = "Service Reminders:" Then
            ShowFields("service_rem")
            frmServiceRem.BringToFront()
            cboServiceRem.Focus()
            cboServiceRemVeh.Enabled = False
        ElseIf lblGridTitle.Text = "Memo Records:" Then
            ShowFields("memo")
            frmMemo.BringToFront()
            txtMemoTitle.Focus()
        End If

        ' The viewer is hidden only after the entry frame is in front, then the form is switched
        ' into Edit mode.
        frmViewer.Visible = False
        ChangeMode("Edit")

    End Sub
#End Region

#Region "New & Edit => Cancel"
    Private Sub cmdNewCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCancel.Click
        Try
            ' Clears the entry fields and mode, then reloads whichever list was showing, so the
            ' viewer reflects the database again.
            ChangeMode("Clear")
            saveMode = ""

            If lblGridTitle.Text = "Fuel Records:" Then
                cmdFuel_Click(cmdFuel, New System.EventArgs())
            ElseIf lblGridTitle.Text = "Trip Records:" Then
                cmdTrip_Click(cmdTrip, New System.EventArgs())
            ElseIf lblGridTitle.Text = "Service / Expense Records:" Then
                cmdService_Click(cmdService, New System.EventArgs())
            ElseIf lblGridTitle.Text = "Service Reminders:" Then
                ' Reminders are reached through the service view, so that view is loaded first and
                ' then switched to its reminder list.
                cmdService_Click(cmdService, New System.EventArgs())
                cmdServiceList_Click(cmdServiceList, New System.EventArgs())
            ElseIf lblGridTitle.Text = "Memo Records:" Then
                cmdMemo_Click(cmdMemo, New System.EventArgs())
            End If
        Catch ex As Exception
            ShowError(ex, "cmdNewCancel_Click")
        End Try
    End Sub
#End Region

#Region "Status Bar"
#End Region

#Region "Forms"

#Region "Forms - Service"
    ''' <summary>
    ''' Reset to an empty string on cancel; the form's save logic reads it elsewhere.
    ''' </summary>
    Private saveMode As String

#End Region

#End Region

End Class
