Imports JaldeNo

Public Class TableSyncTests
    <Fact>
    Public Sub NormalSyncBringsEachSidesNewChangedAndDeletedRowsToTheOther()
        Sync.Prepare("normal", "AutoFilePlus_full.mdb", "AutoFilePlus_full.mdb")
        ' The values are in column order: first column, REC_STATUS (8 new, 4 changed, 2 deleted),
        ' the key, then the text; the memo's key column is Title.
        Sync.Query(Sync.PcDb, "INSERT INTO AutoFileCat VALUES (0,8,'errand','Errand'); UPDATE AutoFileCat SET REC_STATUS=4, MasterItem='Repairs' WHERE [Key]='maintenance'; UPDATE AutoFileCat SET REC_STATUS=2 WHERE [Key]='personal'; UPDATE AutoFileMemo SET REC_STATUS=4, Notes='PC note' WHERE Title='Insurance'")
        Sync.Query(Sync.DeviceDb, "INSERT INTO AutoFileCat VALUES (0,8,'holiday','Holiday'); UPDATE AutoFileCat SET REC_STATUS=4, MasterItem='Commuting' WHERE [Key]='commute'; UPDATE AutoFileCat SET REC_STATUS=2 WHERE [Key]='business'; UPDATE AutoFileMemo SET REC_STATUS=4, Notes='Handheld note' WHERE Title='Insurance'")
        Dim log As String = Sync.AutoFile()
        For Each db As String In {Sync.PcDb, Sync.DeviceDb}
            ' Normal mode reads rows not at 0 on each side. The handheld's holiday and commute
            ' rows replace those keys on the PC, and its business row deletes there. The PC's
            ' errand, maintenance and personal rows go the other way, since the handheld changed
            ' none of those keys. Then both sides drop rows at 2 and reset the rest to 0.
            Assert.Equal({"0|commute|Commuting", "0|errand|Errand", "0|holiday|Holiday", "0|maintenance|Repairs"}, Sync.Query(db, "SELECT REC_STATUS, [Key], MasterItem FROM AutoFileCat ORDER BY [Key]"))
            ' A key changed on both sides ends with the handheld's row.
            Assert.Equal({"0|Handheld note"}, Sync.Query(db, "SELECT REC_STATUS, Notes FROM AutoFileMemo WHERE Title='Insurance'"))
        Next
        ' Per-table counts go through PrintLine to the log file, so this log holds only the start
        ' and finish lines.
        Assert.Equal("STARTING AutoFile data sync (Normal)..." & vbCrLf & "FINISHED AutoFile data sync..." & vbCrLf & vbCrLf, log)
    End Sub

    <Theory>
    <InlineData("pc_overwrites")>
    <InlineData("device_overwrites")>
    Public Sub OverwriteModesLeaveBothSidesEqualToTheSource(ByVal mode As String)
        ' The PC holds the sample with a deleted category; the handheld only its own rows.
        Sync.Prepare(mode, "AutoFilePlus_full.mdb", "AutoFilePlus_empty.mdb")
        Sync.Query(Sync.PcDb, "UPDATE AutoFileCat SET REC_STATUS=2 WHERE [Key]='business'")
        Sync.Query(Sync.DeviceDb, "INSERT INTO AutoFileCat VALUES (0,0,'holiday','Holiday'), (0,2,'errand','Errand'); INSERT INTO AutoFileMemo VALUES (0,0,'Parking','Level 2')")
        Dim source As String = If(mode = "pc_overwrites", Sync.PcDb, Sync.DeviceDb)
        ' Tables are listed from the PC file only, and the expected rows are taken before the sync
        ' runs.
        Dim tables As List(Of String) = Sync.Query(Sync.PcDb, "SELECT name FROM sqlite_master WHERE type='table'")
        ' ORDER BY 3 sorts on the key column, which is the column table_sync matches rows on.
        Dim expected = tables.Select(Function(t) Sync.Query(source, "SELECT * FROM " & t & " WHERE REC_STATUS<>2 ORDER BY 3")).ToList()
        Dim log As String = Sync.AutoFile()
        For i As Integer = 0 To tables.Count - 1
            Assert.Equal(expected(i), Sync.Query(Sync.PcDb, "SELECT * FROM " & tables(i) & " ORDER BY 3"))
            Assert.Equal(expected(i), Sync.Query(Sync.DeviceDb, "SELECT * FROM " & tables(i) & " ORDER BY 3"))
        Next
        Assert.Contains("FINISHED AutoFile data sync...", log)
        ' Equal counts on every table keep RecCountMatch from being cleared, so no mismatch line
        ' appears.
        Assert.DoesNotContain("do not match", log)
    End Sub

    <Fact>
    Public Sub UnequalCountsAfterSyncAreReported()
        ' A new handheld: the PC's rows at 0 are not sent by a normal sync.
        Sync.Prepare("normal", "AutoFilePlus_full.mdb", "AutoFilePlus_empty.mdb")
        ' The PC's rows at 0 are never read in normal mode, so the empty handheld stays short and
        ' the counts differ.
        Dim log As String = Sync.AutoFile()
        Assert.Contains("Post-sync record counts do not match, you can set syncing to overwrite in AutoFile's Edit / Preferences menu." & vbCrLf & "FINISHED AutoFile data sync...", log)
    End Sub
End Class
