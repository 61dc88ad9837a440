Option Strict Off
Option Explicit On

Namespace JaldeNo
Partial Module Module1

    ' REC_STATUS as AutoFilePlus and the handheld write it.
    Private Const REC_UNCH As Integer = 0
    Private Const REC_DEL As Integer = 2
    Private Const REC_NEW As Integer = 8

    ''' <summary>
    ''' Merges one table of the PC database with the handheld's as sync_mode says. Rows are matched
    ''' by the table's third column (the key). "normal" (and any other mode): the handheld's changed
    ''' rows go to the PC, then the PC's changed rows whose key the handheld did not change go to the
    ''' handheld. The overwrite modes replace one side's table with the other's rows not deleted.
    ''' Both sides then drop rows at 2 and set the rest to 0. Errors go to the caller's handler.
    ''' </summary>
    Public Sub table_sync(ByVal table As String)
        Dim pcRows, devRows As List(Of Object())
        Dim toPC() As Integer = {0, 0, 0}
        Dim toDevice() As Integer = {0, 0, 0}
        Dim overwrite As Boolean = (sync_mode = "pc_overwrites" Or sync_mode = "device_overwrites")

        TableName = table
        MainForm.lblAction.Text = TableName
        MainForm.Refresh()
        Application.DoEvents()

        ' The overwrite modes copy every row not deleted; normal mode only the changed ones.
        pcreader = prep(cmd_pc, "SELECT * FROM " & TableName & " WHERE REC_STATUS<>?", If(overwrite, REC_DEL, REC_UNCH)).ExecuteReader()
        pcRows = read_rows(pcreader)
        devicereader = prep(cmd_device, "SELECT * FROM " & TableName & " WHERE REC_STATUS<>?", If(overwrite, REC_DEL, REC_UNCH)).ExecuteReader()
        devRows = read_rows(devicereader)

        If sync_mode = "pc_overwrites" Then
            toDevice = apply_rows(cmd_device, pcRows, True)
        ElseIf sync_mode = "device_overwrites" Then
            toPC = apply_rows(cmd_pc, devRows, True)
        Else
            ' A key changed on both sides keeps the handheld's row. FindStringExact ignores case,
            ' as the databases compare keys.
            MainForm.lstName.Items.Clear()
            For Each row As Object() In devRows
                MainForm.lstName.Items.Add(row(2).ToString())
            Next
            pcRows.RemoveAll(Function(row) MainForm.lstName.FindStringExact(row(2).ToString()) >= 0)
            toPC = apply_rows(cmd_pc, devRows, False)
            toDevice = apply_rows(cmd_device, pcRows, False)
        End If

        For Each cmd As Object In New Object() {cmd_pc, cmd_device}
            prep(cmd, "DELETE FROM " & TableName & " WHERE REC_STATUS=?", REC_DEL).ExecuteNonQuery()
            prep(cmd, "UPDATE " & TableName & " SET REC_STATUS=? WHERE REC_STATUS<>?", REC_UNCH, REC_UNCH).ExecuteNonQuery()
        Next

        Dim pcCount As Integer = count_pc_records(TableName)
        Dim deviceCount As Integer = count_device_records(TableName)
        If pcCount <> deviceCount Then RecCountMatch = False
        PrintLine(filenum, TableName & ": PC " & toPC(0) & " added, " & toPC(1) & " changed, " & toPC(2) & " deleted; Device " & toDevice(0) & " added, " & toDevice(1) & " changed, " & toDevice(2) & " deleted; records PC " & pcCount & ", Device " & deviceCount)
        MainForm.progBar.PerformStep()
        MainForm.Refresh()
        Application.DoEvents()
    End Sub

    ' Sets cmd (an OleDbCommand or SqlCeCommand) to sql with values bound to its ? markers in order.
    Private Function prep(ByVal cmd As Object, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        cmd.CommandText = sql
        cmd.Parameters.Clear()
        For Each value As Object In values
            cmd.Parameters.AddWithValue("?", value)
        Next
        Return cmd
    End Function

    ' Reads all rows of reader, keeps its column names in ColNames, and closes it.
    Private Function read_rows(ByVal reader As Object) As List(Of Object())
        Dim rows As New List(Of Object())
        Dim names(reader.FieldCount - 1) As String
        For i As Integer = 0 To names.Length - 1
            names(i) = reader.GetName(i)
        Next
        ColNames = names
        While reader.Read()
            Dim row(names.Length - 1) As Object
            For i As Integer = 0 To row.Length - 1
                row(i) = reader.GetValue(i)
            Next
            rows.Add(row)
        End While
        reader.Close()
        Return rows
    End Function

    ' Writes rows to the side of cmd: every row of the table (replaceAll) or of each row's key is
    ' deleted first, then the rows not at 2 are inserted as they are. Returns added, changed and
    ' deleted counts.
    Private Function apply_rows(ByVal cmd As Object, ByVal rows As List(Of Object()), ByVal replaceAll As Boolean) As Integer()
        Dim counts() As Integer = {0, 0, 0}
        Dim names() As String = ColNames

        If replaceAll Then counts(2) = prep(cmd, "DELETE FROM " & TableName).ExecuteNonQuery()
        For Each row As Object() In rows
            If Not replaceAll Then prep(cmd, "DELETE FROM " & TableName & " WHERE [" & names(2) & "]=?", row(2)).ExecuteNonQuery()
        Next
        InsertSql = "INSERT INTO " & TableName & " ([" & String.Join("],[", names) & "]) VALUES (?" & Replace(Space(names.Length - 1), " ", ",?") & ")"
        For Each row As Object() In rows
            If CInt(row(1)) = REC_DEL Then
                counts(2) += 1
            Else
                prep(cmd, InsertSql, row).ExecuteNonQuery()
                counts(If(replaceAll Or CInt(row(1)) = REC_NEW, 0, 1)) += 1
            End If
        Next
        Return counts
    End Function

End Module
End Namespace
