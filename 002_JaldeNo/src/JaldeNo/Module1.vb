' Synchronizes one application's data between an Access (Jet) database on the PC and a SQL CE
' database on a Windows Mobile device reached over ActiveSync. Each per-application entry point
' sets AppNameStr and db_file, then calls init_sync. init_sync opens the log file, reads the sync
' settings from the registry, finds the device database, builds both connection strings and calls
' setup_connections. Only when init_sync returns True does the entry point call table_sync for
' each table and then close_sync. All of these routines share module-level state: the connections
' and commands, the log file number, the application name and RecCountMatch, so init_sync must run
' first in every pass.
Option Strict On
Imports OpenNETCF.Desktop.Communication
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.IO

Imports Primeworks.Data.SqlCe

Namespace JaldeNo
Partial Module Module1

    ''' <summary>
    ''' Used only inside init_sync, which disconnects, disposes and replaces it after each use so
    ''' the next application's sync starts with an unused instance.
    ''' </summary>
    Public WithEvents myrapi As New RAPI

    ' PC globals
    Public connectionstring_pc As String
    ''' <summary>
    ''' PC-side connection and commands shared by every sync pass; each entry point closes con_pc in
    ''' its Finally block and close_sync closes it as well.
    ''' </summary>
    Public con_pc As New OleDbConnection
    Public cmd_pc As New OleDbCommand
    Public cmd_pc2 As New OleDbCommand
    Private pcreader As OleDbDataReader = Nothing

    ' Device globals
    Public connectionstring_device As String
    ''' <summary>
    ''' Device-side connection; it is disposed and replaced with a new object after a failed
    ''' init_sync and in close_sync, because the same field is reused by the next pass.
    ''' </summary>
    Public con_device As New Primeworks.Data.SqlCe.SqlCeConnection
    Public cmd_device As New Primeworks.Data.SqlCe.SqlCeCommand
    Private devicereader As Primeworks.Data.SqlCe.SqlCeDataReader = Nothing

    Private ErrorStr As String
    Private InsertSql As String
    Private ConnectMethod As String
    Private TableName As String
    Private ColNames As String()
    Private DefValue As String
    Private tablecounter As Integer

    ''' <summary>
    ''' Read from the registry in init_sync: "disabled" skips the automatic sync,
    ''' "device_overwrites" and "pc_overwrites" pick their log text, and any other value is logged
    ''' as Normal.
    ''' </summary>
    Public sync_mode As String
    ''' <summary>
    ''' File names are appended directly (pc_data_path &amp; "synclog.txt"), so the path must end
    ''' with a separator.
    ''' </summary>
    Public pc_data_path As String
    Public device_data_path As String
    Public log_file As String
    ''' <summary>
    ''' VB file number of the open log, taken from FreeFile in init_sync and written to by every
    ''' routine in the pass.
    ''' </summary>
    Public filenum As Integer
    Private LogStr As String
    Private AppNameStr As String
    Public pc_db As String
    Private db_file As String
    ''' <summary>
    ''' init_sync sets this to True at the start of each pass; close_sync prints the count-mismatch
    ''' hint when it has become False by then.
    ''' </summary>
    Private RecCountMatch As Boolean

    ''' <summary>
    ''' PDACookbook pass: its device database is "PDACookbookPlus.sdf", and it syncs 15 tables in
    ''' the fixed order below.
    ''' </summary>
    Public Sub PDACookbook_Sync()
        Try
            AppNameStr = "PDACookbook"
            db_file = AppNameStr & "Plus.sdf"
            If Not init_sync() Then
                ' On failure the device objects are disposed and recreated here, because
                ' close_sync, which normally does this, is never reached.
                con_pc.Close()

                con_device.Close()
                con_device.Dispose()
                cmd_device.Dispose()
                con_device = New Primeworks.Data.SqlCe.SqlCeConnection
                cmd_device = New Primeworks.Data.SqlCe.SqlCeCommand

                Exit Sub
            End If
            ' The maximum equals the number of table_sync calls that follow (15).
            MainForm.progBar.Maximum = 15
            table_sync("PDACookbookAisle")
            table_sync("PDACookbookCat")
            table_sync("PDACookbookIngr")
            table_sync("PDACookbookMeal")
            table_sync("PDACookbookMenu")
            table_sync("PDACookbookNtrn")
            table_sync("PDACookbookPrefs")
            table_sync("PDACookbookQty")
            table_sync("PDACookbookRating")
            table_sync("PDACookbookRecipes")
            table_sync("PDACookbookReg")
            table_sync("PDACookbookShop")
            table_sync("PDACookbookSource")
            table_sync("PDACookbookStore")
            table_sync("PDACookbookUnits")
            close_sync()
        Catch ex As Primeworks.Data.SqlCe.SqlCeException
            PrintLine(filenum, "Synchronizer Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Synchronizer SqlCeException Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainForm.BringToFront()
        Catch ex As Exception
            PrintLine(filenum, "Synchronizer Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Synchronizer Exception Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainForm.BringToFront()
        Finally
            ' The log file opened by init_sync and both connections are closed here on every path,
            ' including after an exception.
            FileClose(filenum)
            con_pc.Close()
            con_device.Close()
            MainForm.Refresh()
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' InfoSafe pass, built the same way as the PDACookbook pass: device database
    ''' "InfoSafePlus.sdf" and 5 tables.
    ''' </summary>
    Public Sub InfoSafe_Sync()
        Try
            AppNameStr = "InfoSafe"
            db_file = AppNameStr & "Plus.sdf"
            If Not init_sync() Then
                con_pc.Close()

                con_device.Close()
                con_device.Dispose()
                cmd_device.Dispose()
                con_device = New Primeworks.Data.SqlCe.SqlCeConnection
                cmd_device = New Primeworks.Data.SqlCe.SqlCeCommand

                Exit Sub
            End If
            ' The maximum equals the five tables synced below.
            MainForm.progBar.Maximum = 5
            table_sync("InfoSafeCat")
            table_sync("InfoSafeField")
            table_sync("InfoSafeMain")
            table_sync("InfoSafePrefs")
            table_sync("InfoSafeReg")
            close_sync()
        Catch ex As Primeworks.Data.SqlCe.SqlCeException
            PrintLine(filenum, "Synchronizer Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Synchronizer SqlCeException Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainForm.BringToFront()
        Catch ex As Exception
            PrintLine(filenum, "Synchronizer Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Synchronizer Exception Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainForm.BringToFront()
        Finally
            FileClose(filenum)
            con_pc.Close()
            con_device.Close()
            MainForm.Refresh()
            Application.DoEvents()
        End Try
    End Sub


    ''' <summary>
    ''' AutoFile pass, built the same way: device database "AutoFilePlus.sdf" and 18 tables.
    ''' </summary>
    Public Sub Autofile_Sync()
        Try
            AppNameStr = "AutoFile"
            db_file = AppNameStr & "Plus.sdf"
            If Not init_sync() Then
                con_pc.Close()

                con_device.Close()
                con_device.Dispose()
                cmd_device.Dispose()
                con_device = New Primeworks.Data.SqlCe.SqlCeConnection
                cmd_device = New Primeworks.Data.SqlCe.SqlCeCommand

                Exit Sub
            End If
            ' The maximum equals the 18 tables synced below.
            MainForm.progBar.Maximum = 18
            table_sync("AutoFileCat")
            table_sync("AutoFileDest")
            table_sync("AutoFileFor")
            table_sync("AutoFileFTyp")
            table_sync("AutoFileFuel")
            table_sync("AutoFileMemo")
            table_sync("AutoFileOil")
            table_sync("AutoFilePmt")
            table_sync("AutoFilePrefs")
            table_sync("AutoFileReg")
            table_sync("AutoFileSDat")
            table_sync("AutoFileSRem")
            table_sync("AutoFileSTyp")
            table_sync("AutoFileSVeh")
            table_sync("AutoFileTrip")
            table_sync("AutoFileVeh")
            table_sync("AutoFileVend")
            table_sync("AutoFileWhy")
            close_sync()
        Catch ex As Primeworks.Data.SqlCe.SqlCeException
            PrintLine(filenum, "Synchronizer Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Synchronizer SqlCeException Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainForm.BringToFront()
        Catch ex As Exception
            PrintLine(filenum, "Synchronizer Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Synchronizer Exception Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainForm.BringToFront()
        Finally
            FileClose(filenum)
            con_pc.Close()
            con_device.Close()
            MainForm.Refresh()
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every step reaches the end: PC folder and database found, sync not
    ''' disabled, device connected, connection strings built and setup_connections succeeded. Every
    ''' early exit leaves the result False.
    ''' </summary>
    Public Function init_sync() As Boolean
        Try
            ' Set first so that every Exit Try and every caught exception returns False.
            init_sync = False
            ' Stored in the module field so that table_sync, close_sync and the caller's Finally
            ' all write to and close the same log.
            filenum = FreeFile()

            Dim ckey As CERegistryKey
            Dim mykey As RegistryKey

            MainForm.lblSync.Text = "Synchronizing " & AppNameStr & "..."
            MainForm.progBar.Value = 0

            ' With And, an empty path already makes the condition False, so the Else branch
            ' reports the folder as missing.
            If pc_data_path <> "" And My.Computer.FileSystem.DirectoryExists(pc_data_path) Then
                'Set message log file 
                log_file = pc_data_path & "synclog.txt"
                ' OpenMode.Output truncates the file. Running the three passes in a row therefore
                ' leaves only the last pass in synclog.txt.
                FileOpen(filenum, log_file, OpenMode.Output)

                PrintLine(filenum, "JaldeNo.exe Path = " & Application.ExecutablePath)
                PrintLine(filenum, "JaldeNo.exe " & MainForm.lblVersion.Text)
                PrintLine(filenum, "PC DataPath = " & pc_data_path)
                If My.Computer.FileSystem.FileExists(pc_data_path & pc_db) Then
                    PrintLine(filenum, "PC Database = " & pc_data_path & pc_db)
                Else
                    LogStr = "Could not find " & pc_data_path & pc_db & " PC database, skipping sync."
                    MainForm.txtLog.Text &= LogStr & vbCrLf & vbCrLf
                    PrintLine(filenum, LogStr)
                    FileClose(filenum)
                    ' The log is closed just above, so Exit Try only runs the Finally block and
                    ' returns False.
                    Exit Try
                End If

                sync_mode = "normal"

                ' When the key is missing, sync_mode stays "normal".
                mykey = Registry.CurrentUser.OpenSubKey("Software\QuareNo\" & AppNameStr)
                If Not mykey Is Nothing Then
                    sync_mode = CStr(mykey.GetValue("sync_mode", "normal"))
                    mykey.Close()
                End If

                Dim sync_now As String

                sync_now = "no"

                mykey = Registry.CurrentUser.OpenSubKey("Software\QuareNo\" & AppNameStr)
                If Not mykey Is Nothing Then
                    sync_now = CStr(mykey.GetValue("sync_now", "no"))
                    mykey.Close()
                End If

                ' A manual request overrides every sync_mode, even "disabled". The flag is written
                ' back as "no" so it applies to this one pass only.
                If sync_now = "yes" Then
                    LogStr = "STARTING " & AppNameStr & " data sync (Manual)..."

                    mykey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\" & AppNameStr)
                    If Not mykey Is Nothing Then
                        mykey.SetValue("sync_now", "no")
                        mykey.Close()
                    End If
                    MainForm.txtLog.Text &= LogStr & vbCrLf
                    PrintLine(filenum, vbCrLf & LogStr)
                Else
                    ' A disabled pass closes its log and returns False, so close_sync never runs
                    ' and the "disabled" setting stays in the registry.
                    If sync_mode = "disabled" Then
                        LogStr = "SKIPPING " & AppNameStr & " data sync (Disabled - Manual Only)..."
                        MainForm.txtLog.Text &= LogStr & vbCrLf & vbCrLf
                        PrintLine(filenum, LogStr)
                        FileClose(filenum)
                        Exit Try
                    ElseIf sync_mode = "device_overwrites" Then
                        LogStr = "STARTING " & AppNameStr & " data sync (Device overwrites PC)..."
                    ElseIf sync_mode = "pc_overwrites" Then
                        LogStr = "STARTING " & AppNameStr & " data sync (PC overwrites Device)..."
                    Else
                        LogStr = "STARTING " & AppNameStr & " data sync (Normal)..."
                    End If
                    MainForm.txtLog.Text &= LogStr & vbCrLf
                    PrintLine(filenum, vbCrLf & LogStr)
                End If

                Try
                    myrapi.Connect()

                    ' The loop keeps prompting until a device is present and offers no way to
                    ' cancel. Only an exception leads to the Catch, which exits the application
                    ' and returns False while leaving the log open for the caller's Finally to
                    ' close.
                    While Not (myrapi.DevicePresent)
                        MessageBox.Show("Please connect your device to your PC using ActiveSync and before clicking the OK button.", "No Device Present")
                        myrapi.Connect()
                    End While
                Catch x As Exception
                    MessageBox.Show("The following error occurred while attempting to connect to your device - " & x.Message, "Connection Error")
                    Application.Exit()
                    Exit Function
                End Try

                ' Device diagnostic files are copied to the PC when present. Copy errors are
                ' swallowed so that they never stop the sync.
                If myrapi.DeviceFileExists("\Installer.txt") Then
                    Try
                        myrapi.CopyFileFromDevice(pc_data_path & "installer-wm.txt", "\Installer.txt", True)
                        PrintLine(filenum, "Copied device installer-wm.txt to " & pc_data_path)
                    Catch
                    End Try
                End If

                ' If the key is missing, device_data_path keeps whatever value the previous pass
                ' left in this module field.
                ckey = CERegistry.CurrentUser.OpenSubKey("Software\QuareNo\" & AppNameStr)
                If Not ckey Is Nothing Then
                    device_data_path = CStr(ckey.GetValue("data_path", ""))

                    PrintLine(filenum, "Device DataPath Key = " & device_data_path)

                End If

                ' Search order: the registry path, then "\Program Files\<app>\", then
                ' "\Programme\<app>\". For InfoSafe the second probe is "\Program
                ' Files\InfoSafe\InfoSafePlus.sdf". If none exists the path becomes "" and the
                ' pass continues with the database at the device root.
                If myrapi.DeviceFileExists(device_data_path & db_file) Then
                    'Primary folder found storing database file
                Else
                    device_data_path = "\Program Files\" & AppNameStr & "\"
                    If myrapi.DeviceFileExists(device_data_path & db_file) Then
                    Else
                        device_data_path = "\Programme\" & AppNameStr & "\"
                        If myrapi.DeviceFileExists(device_data_path & db_file) Then
                        Else
                            MainForm.txtLog.Text &= db_file & " not found on device." & vbCrLf
                            device_data_path = ""
                        End If
                    End If
                End If

                ' Uses the path chosen above, so with "" it looks for "\errorlog-wm.txt" at the
                ' root.
                If myrapi.DeviceFileExists(device_data_path & "errorlog-wm.txt") Then
                    Try
                        myrapi.CopyFileFromDevice(pc_data_path & "errorlog-wm.txt", device_data_path & "errorlog-wm.txt", True)
                        PrintLine(filenum, "Copied device errorlog-wm.txt to " & pc_data_path)
                    Catch
                    End Try
                End If

                ' The RAPI session is only needed for file checks and copies. Database access goes
                ' through connectionstring_device.
                myrapi.Disconnect()
                myrapi.Dispose()
                myrapi = New RAPI
            Else
                ' No log file was opened on this path, so nothing is written to it.
                MainForm.txtLog.Text &= "Could not find " & AppNameStr & " PC data folder, skipping sync." & vbCrLf & vbCrLf
                Exit Try
            End If

            ' Example: pc_data_path "C:\Data\" with pc_db "x.mdb" gives Data Source=C:\Data\x.mdb.
            connectionstring_pc = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pc_data_path & pc_db & ";"

            PrintLine(filenum, "Device Database = " & device_data_path & db_file)

            ' Device-side path as seen on the device, for example "\Program
            ' Files\AutoFile\AutoFilePlus.sdf".
            connectionstring_device = "Data source=" & device_data_path & db_file

            PrintLine(filenum, "Last Sync Date = " & Format(Now, "MMM d, yyyy"))

            ' Any False result from setup_connections aborts the pass before any table is synced.
            If Not setup_connections() Then
                LogStr = "ERROR: Aborting " & AppNameStr & " data sync..."
                MainForm.txtLog.Text &= LogStr & vbCrLf & vbCrLf
                PrintLine(filenum, LogStr)
                Exit Try
            End If
            RecCountMatch = True
            init_sync = True
        Catch ex As Primeworks.Data.SqlCe.SqlCeException
            PrintLine(filenum, "Synchronizer Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Synchronizer SqlCeException Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainForm.BringToFront()
        Catch ex As Exception
            ' filenum is still free (no file open under it) when opening the log file is what failed.
            If FreeFile() <> filenum Then PrintLine(filenum, "Synchronizer Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Synchronizer Exception Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MainForm.BringToFront()
        Finally
            MainForm.Refresh()
            Application.DoEvents()
        End Try

    End Function

    ''' <summary>
    ''' Ends a successful pass: it reports a count mismatch, logs FINISHED, resets sync_mode and
    ''' releases the device objects so that the next pass starts fresh.
    ''' </summary>
    Public Sub close_sync()
        Dim mykey As RegistryKey

        If Not RecCountMatch Then
            LogStr = "Post-sync record counts do not match, you can set syncing to overwrite in " & AppNameStr & "'s Edit / Preferences menu."
            MainForm.txtLog.Text &= LogStr & vbCrLf
        End If

        LogStr = "FINISHED " & AppNameStr & " data sync..."
        MainForm.txtLog.Text &= LogStr & vbCrLf & vbCrLf
        PrintLine(filenum, LogStr)
        ' Moving the caret to the end and scrolling keeps the newest log lines in view.
        MainForm.txtLog.SelectionStart = MainForm.txtLog.Text.Length
        MainForm.txtLog.ScrollToCaret()
        MainForm.Refresh()

        ' Resetting to "normal" means an overwrite mode chosen in the application applies to one
        ' completed sync only.
        mykey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\" & AppNameStr)
        mykey.SetValue("sync_mode", "normal")
        mykey.Close()

        con_pc.Close()
        con_device.Close()
        con_device.Dispose()
        cmd_device.Dispose()
        ' New objects replace the disposed ones because the module fields are reused by the next
        ' entry point.
        con_device = New Primeworks.Data.SqlCe.SqlCeConnection
        cmd_device = New Primeworks.Data.SqlCe.SqlCeCommand
    End Sub

End Module
End Namespace
