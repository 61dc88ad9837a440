Imports System.IO
Imports JaldeNo

''' <summary>
''' Each test starts from Sync.Prepare, which empties both database folders and rewrites the
''' registry values, so no test depends on another's leftovers.
''' </summary>
Public Class ConnectTests
    <Fact>
    Public Sub InitSyncFindsTheHandheldDatabaseCopiesItsLogsAndOpensBothConnections()
        ' Both sides get the full sample, so the handheld holds AutoFilePlus.sdf under \Program
        ' Files\AutoFile\.
        Sync.Prepare("normal", "AutoFilePlus_full.mdb", "AutoFilePlus_full.mdb")
        File.WriteAllText(Path.Combine(Sync.Device, "Installer.txt"), "installed")
        File.WriteAllText(Path.Combine(Sync.Device, "Program Files", "AutoFile", "errorlog-wm.txt"), "no errors")
        ' Returns only the text the sync appended to MainForm's log, not the log file.
        Dim log As String = Sync.AutoFile()
        Assert.Equal("\Program Files\AutoFile\", device_data_path)
        ' The handheld's Installer.txt must land in HOME\AutoFile as installer-wm.txt, while
        ' errorlog-wm.txt keeps its name.
        Assert.Equal("installed", File.ReadAllText(Path.Combine(Sync.Home, "AutoFile", "installer-wm.txt")))
        Assert.Equal("no errors", File.ReadAllText(Path.Combine(Sync.Home, "AutoFile", "errorlog-wm.txt")))
        Assert.Contains("Device Database = \Program Files\AutoFile\AutoFilePlus.sdf", File.ReadAllText(Path.Combine(Sync.Home, "AutoFile", "synclog.txt")))
        ' With both connections open, the tables were read and the sync finished.
        Assert.Equal("STARTING AutoFile data sync (Normal)..." & vbCrLf & "FINISHED AutoFile data sync..." & vbCrLf & vbCrLf, log)
        Assert.Empty(Sync.Messages)
    End Sub

    <Fact>
    Public Sub WithNoHandheldItWaitsForOneAndReportsItsMissingDatabase()
        ' With deviceSource Nothing, Prepare deletes the handheld folder and does not recreate it,
        ' so no handheld is present when the sync starts.
        Sync.Prepare("normal", "AutoFilePlus_full.mdb", Nothing)
        ' The user connects a handheld without AutoFile on it, then clicks OK.
        Sync.OnMessage = Sub() Directory.CreateDirectory(Sync.Device)
        Dim log As String = Sync.AutoFile()
        Assert.Equal({"Please connect your device to your PC using ActiveSync and before clicking the OK button."}, Sync.Messages)
        Assert.Equal("", device_data_path)
        Assert.Contains("AutoFilePlus.sdf not found on device.", log)
        Assert.Contains("ERROR: Aborting AutoFile data sync...", log)
    End Sub

    <Fact>
    Public Sub AFailedTableLeavesTheConnectionsClosedForTheNextSync()
        ' An older handheld database without the last table.
        Sync.Prepare("normal", "AutoFilePlus_full.mdb", "AutoFilePlus_full.mdb")
        ' Query works on the handheld file directly through SQLite, so the dropped table makes the
        ' sync fail partway through.
        Sync.Query(Sync.DeviceDb, "DROP TABLE AutoFileWhy")
        Sync.AutoFile()
        Assert.Contains("no such table: AutoFileWhy", Assert.Single(Sync.Messages))
        ' A Nothing Db on con_pc is the state this test treats as closed.
        Assert.Null(con_pc.Db)
    End Sub

    <Fact>
    Public Sub ALockedLogFileIsReportedAndTheSyncSkipped()
        Sync.Prepare("normal", "AutoFilePlus_full.mdb", "AutoFilePlus_full.mdb")
        ' Another program holds synclog.txt open.
        Using File.Open(Path.Combine(Sync.Home, "AutoFile", "synclog.txt"), FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            ' An empty result means nothing reached MainForm's log.
            Assert.Equal("", Sync.AutoFile())
        End Using
        Assert.Contains("Sharing violation", Assert.Single(Sync.Messages))
    End Sub
End Class
