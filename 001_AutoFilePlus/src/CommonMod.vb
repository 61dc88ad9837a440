' Shared helpers for the desktop program: startup configuration, the single Jet database
' connection, soft and hard deletes, preferences, backup and restore, handheld setup, registration
' and trial checks, and error reporting. config_registry must first set dataPath (always ending in
' a backslash) and InstallType; setup_conn then builds INIfile and opens con, and every query
' helper here runs on that one connection. Rows carry a status in column 1: 2 marks a row as
' deleted and is skipped by the reads here, save_pref gives new rows 8 and changed rows 4, and a
' "Win" install deletes rows outright instead. At startup the registration path is read_reg_db,
' then check_reg_code, then check_exp_date. Helpers with a Try block report failures through
' ShowError, which logs via LogError and shows a box without rethrowing; helpers without one let
' exceptions reach the caller.
Option Strict Off
Option Explicit On

Imports C1.C1Zip
Imports Microsoft.Win32
Imports System.IO
Imports System.Threading
Imports System.Text
Imports System.Text.RegularExpressions

Module CommonMod

    ' The profile calls used by ReadINI and WriteINI (window layout, the backup folder and the trial
    ' date live in the INI file in the data folder) and the process waits of ShellAndWait are in
    ' stubs/Win32.
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Public Declare Function FindExecutable Lib "shell32.dll" Alias "FindExecutableA" (ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As String) As Integer

    ' Public Access Declares.
    Public Const ODBC_ADD_DSN As Long = 1 ' Add data source.
    Public Const ODBC_REMOVE_DSN As Long = 3 '   Remove data source.

    ' Private Access Declares.

    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Long, ByVal fRequest As Long, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Long

    ''' <summary>
    ''' Holds "Win", "WM", "BB" or "Palm" once config_registry has read it, and "" before that;
    ''' "Win" makes deletes physical and gives registration rows status 0.
    ''' </summary>
    Public InstallType As String = ""
    ''' <summary>
    ''' Set to 1 by check_exp_date when the stored trial date has passed, and reset to 0 by its
    ''' in-trial case.
    ''' </summary>
    Public expired As Short

    Public Const company As String = "QuareNo"
    Public Const purchsite As String = "www.vendor.example"

    ''' <summary>
    ''' Decoded trial end date as "MM/dd/yyyy", the form check_exp_date writes and then parses.
    ''' </summary>
    Public fExpDate As String
    ''' <summary>
    ''' Path of the INI file in the data folder, set by setup_conn; it is the Filename passed to
    ''' ReadINI and WriteINI throughout this module.
    ''' </summary>
    Public INIfile As String
    ''' <summary>
    ''' Always ends with a backslash, because file names are appended directly, as in dataPath &amp;
    ''' "AutoFilePlus.mdb".
    ''' </summary>
    Public dataPath As String
    Public registered As Boolean
    ''' <summary>
    ''' Shared scratch for MsgBox and WriteINI return values; the delete helpers declare their own
    ''' local result instead.
    ''' </summary>
    Public result As Integer
    ''' <summary>
    ''' The one connection every query helper here uses; setup_conn opens it and restore_common
    ''' closes and disposes it just before the program exits.
    ''' </summary>
    Public con As New System.Data.OleDb.OleDbConnection
    Public cmd As New System.Data.OleDb.OleDbCommand
    Public connectionstring As String

    Public Const dbLimit As Short = 15999 ' allow 2 slots for deletions (16k total)
    ''' <summary>
    ''' Tab and CR/LF used to build message text; rtf_field also searches for CR to turn line breaks
    ''' into RTF lines.
    ''' </summary>
    Public TB As String = Chr(9)
    Public CR As String = vbCrLf
    Public Const website As String = "www.vendor.example"
    Public Const support_email As String = "support@vendor.example"

    Public blank_db As Boolean = False
    Public cboHold As Boolean

    Public userIDstr As String = ""
    ''' <summary>
    ''' Filled by read_reg_db when a caller passes these fields ByRef, then handed to
    ''' check_reg_code.
    ''' </summary>
    Public fRegCode As String = "00000"
    Public AppPath As String
    Public activeDB As String
    Public backupPath As String
    Public import_old_data As Boolean = False
    ''' <summary>
    ''' Set by restore_common right before Application.Exit.
    ''' </summary>
    Public justRestored As Boolean
    Public makeDupe As Boolean
    Public frmReady As Boolean
    Public codeKey_orig As Integer

    ' Shell an exe file and wait for finish to proceed
    Public Sub ShellAndWait(ByVal JobToDo As String, Optional ByRef ExecMode As Object = AppWinStyle.MinimizedNoFocus, Optional ByRef TimeOut As Object = -1)

        ' Runs JobToDo and blocks until it exits or TimeOut milliseconds pass; -1 means no limit.
        ' Callers pass AppWinStyle.NormalFocus.
        Const SYNCHRONIZE As Integer = &H100000
        ' Shell runs with Wait False and its own timeout -1, so it returns at once with the
        ' process ID; the wait happens separately through a handle, which lets the caller's
        ' TimeOut apply.
        Dim ProcessID As Integer ' The value that shell function returns.
        Dim ProcessHandle As Integer ' Handle to the process.
        Dim Ret As Integer ' The return value.

        ' Shell the process with the ProcessID (default is minimized)
        ProcessID = Shell(JobToDo, ExecMode, False, -1)

        ' Retrieve the process handle with the SYNCHRONIZE access that the wait needs.
        ProcessHandle = OpenProcess(SYNCHRONIZE, False, ProcessID)

        ' Wait for the exe to quit (default TimeOut is NONE)
        Ret = WaitForSingleObject(ProcessHandle, TimeOut)

        ' The handle is closed whether the process exited or the timeout elapsed; Ret is not
        ' inspected, so a timeout returns the same way as normal completion.
        Call CloseHandle(ProcessHandle)

    End Sub

    ''' <summary>
    ''' Must run after config_registry has set dataPath. Builds INIfile, reads backupPath with a
    ''' Backup subfolder of the data folder as default, and opens the shared connection, binding the
    ''' module's cmd to it. A failure is only shown through ShowError, so con can stay closed and
    ''' later queries then fail in their own handlers.
    ''' </summary>
    Public Sub setup_conn()

        Try
            INIfile = dataPath + "autofileplus.ini"
            backupPath = ReadINI("Main", "BackupPath", dataPath + "Backup\", INIfile)

            ' Jet 4.0 provider on the database in the data folder: dataPath "C:\Data\" gives Data
            ' Source=C:\Data\AutoFilePlus.mdb;.
            connectionstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dataPath + "AutoFilePlus.mdb" & ";"

            con.ConnectionString = connectionstring
            con.Open()
            cmd.Connection = con

        Catch ex As Exception
            ShowError(ex, "setup_conn")
        End Try

    End Sub

    ''' <summary>
    ''' Case-insensitive and anchored at both ends: a local part, one @, a domain with at least one
    ''' dot, and a final label of 2 to 4 letters. A domain with no dot fails, and so does a final
    ''' label of 5 or more letters.
    ''' </summary>
    Public Function IsValidEmailAddress(ByVal s As String) As Boolean

        Dim regexEmail As Regex
        Dim retval As Boolean = False

        regexEmail = New Regex("^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", RegexOptions.IgnoreCase)

        Return regexEmail.IsMatch(s)

    End Function

    Public Function IsValidUrl(ByVal url As String) As Boolean

        Dim regexUrl As Regex
        Dim retval As Boolean

        retval = False
        regexUrl = New Regex("(http|https|ftp)\://[a-zA-Z0-9\-\.]+\.[a-zA-Z]{2,3}(:[a-zA-Z0-9]*)?/?([a-zA-Z0-9\-\._\?\,\'/\\\+&%\$#\=~])*", RegexOptions.IgnoreCase)

        ' check for spaces in the string, if present the url is invalid
        If url.LastIndexOf(" ") < 1 Then
            retval = regexUrl.IsMatch(url)

            If Not retval Then
                'try adding "http://" as regexURL won't match without the protocol
                retval = regexUrl.IsMatch("http://" & url)
            End If

        End If

        Return retval

    End Function

    ''' <summary>
    ''' Finds the row by its name column, chosen per table: [Name] for AutoFileVeh, [Title] for
    ''' AutoFileMemo, [Key] for every other table. A row whose status is 8, or any row on a "Win"
    ''' install, is deleted; otherwise REC_STATUS is set to 2. When no row matches, nothing is
    ''' changed.
    ''' </summary>
    Public Sub delete_record(ByVal tempkey As String, ByVal MainTable As String)

        Dim cmdTmp3 As New System.Data.OleDb.OleDbCommand
        Dim rdr3 As System.Data.OleDb.OleDbDataReader
        Dim result As Integer
        Dim k As String
        Dim keyname As String

        Try
            ' Doubling single quotes keeps the SQL literal intact: it's becomes it''s inside the
            ' quotes.
            k = Replace(tempkey, "'", "''") 'in records with quotes mark as a prime
            keyname = "[Key]"
            If MainTable = "AutoFileVeh" Then keyname = "[Name]"
            If MainTable = "AutoFileMemo" Then keyname = "[Title]"
            cmdTmp3.Connection = con ' And also the above
            cmdTmp3.CommandText = "SELECT * FROM " & MainTable & " WHERE " & keyname & "='" & k & "'"

            rdr3 = cmdTmp3.ExecuteReader()
            If rdr3.HasRows Then
                rdr3.Read()
                ' Only the first matching row's status decides between DELETE and UPDATE, but the
                ' statement then applies to every row with that name.
                If rdr3.GetInt16(1) = 8 Or InstallType = "Win" Then
                    cmdTmp3.CommandText = "DELETE FROM " & MainTable & " WHERE " & keyname & "='" & k & "'"
                Else
                    cmdTmp3.CommandText = "UPDATE " & MainTable & " SET [REC_STATUS]='2' WHERE " & keyname & "='" & k & "'"
                End If
                ' The reader is closed before ExecuteNonQuery because the shared connection cannot
                ' run another command while a reader on it is still open.
                rdr3.Close()
                result = cmdTmp3.ExecuteNonQuery()
            Else
                rdr3.Close()
            End If
        Catch ex As Exception
            ShowError(ex, "delete_record")
        End Try

    End Sub

    ''' <summary>
    ''' Same soft or hard delete as delete_record, but the given index table is always matched on
    ''' [Key].
    ''' </summary>
    Public Sub delete_index(ByVal tempkey As String, ByVal IdxTable As String)

        Dim cmdTmp3 As New System.Data.OleDb.OleDbCommand
        Dim rdr3 As System.Data.OleDb.OleDbDataReader
        Dim result As Integer

        Try

            tempkey = Replace(tempkey, "'", "''") 'in records with quotes mark as a prime
            cmdTmp3.Connection = con ' And also the above
            cmdTmp3.CommandText = "SELECT * FROM " & IdxTable & " WHERE [Key]='" & tempkey & "'"

            rdr3 = cmdTmp3.ExecuteReader()
            If rdr3.HasRows Then
                rdr3.Read()
                If rdr3.GetInt16(1) = 8 Or InstallType = "Win" Then
                    cmdTmp3.CommandText = "DELETE FROM " & IdxTable & " WHERE [Key]='" & tempkey & "'"
                Else
                    cmdTmp3.CommandText = "UPDATE " & IdxTable & " SET [REC_STATUS]='2' WHERE [Key]='" & tempkey & "'"
                End If
                rdr3.Close()
                result = cmdTmp3.ExecuteNonQuery()
            Else
                rdr3.Close()
            End If

        Catch ex As Exception
            ShowError(ex, "delete_index")
        End Try

    End Sub


    ''' <summary>
    ''' Same soft or hard delete as delete_record, matched on the numeric [REC_ID], so the value
    ''' goes into the SQL without quotes.
    ''' </summary>
    Public Sub delete_record_bynum(ByVal rec_id As String, ByVal MainTable As String)

        Dim cmdTmp3 As New System.Data.OleDb.OleDbCommand
        Dim rdr3 As System.Data.OleDb.OleDbDataReader
        Dim result As Integer
        Dim keyname As String

        Try
            keyname = "[REC_ID]"
            ' CLng throws on non-numeric text, which ShowError reports; fractional text is
            ' rounded, so "12.7" targets record 13.
            rec_id = CStr(CLng(rec_id)) ' only a number may go into the query
            cmdTmp3.Connection = con
            cmdTmp3.CommandText = "SELECT * FROM " & MainTable & " WHERE " & keyname & "=" & rec_id

            rdr3 = cmdTmp3.ExecuteReader()
            If rdr3.HasRows Then
                rdr3.Read()
                If rdr3.GetInt16(1) = 8 Or InstallType = "Win" Then
                    cmdTmp3.CommandText = "DELETE FROM " & MainTable & " WHERE " & keyname & "=" & rec_id
                Else
                    cmdTmp3.CommandText = "UPDATE " & MainTable & " SET [REC_STATUS]='2' WHERE " & keyname & "=" & rec_id
                End If
                rdr3.Close()
                result = cmdTmp3.ExecuteNonQuery()
            Else
                rdr3.Close()
            End If
        Catch ex As Exception
            ShowError(ex, "delete_record_bynum")
        End Try

    End Sub


    ''' <summary>
    ''' Saves pending grid edits first, then confirms the backup folder or lets the user choose
    ''' another, which is stored under Main/BackupPath in the INI file. It zips every .mdb at the
    ''' top of the data folder, plus the graphics folder with its subfolders when that exists.
    ''' Cancel at either prompt ends without writing a file.
    ''' </summary>
    Public Sub backup_common()

        Dim zipfile As String
        Dim f As C1ZipFile
        Dim dlgResult As System.Windows.Forms.DialogResult
        Dim foundFile As String

        Try
            'first save all data from grids
            MainForm.mnuSaveAll_Click(MainForm.mnuSaveAll, New System.EventArgs)

            result = MsgBox("Do you want to backup to this location:" & CR & CR & backupPath & CR & CR & "Select No to be able to specify a different backup folder.", MsgBoxStyle.YesNoCancel, "Backup Location")
            If result = MsgBoxResult.Cancel Then Exit Sub

            If result = MsgBoxResult.No Then
                MainForm.FolderBrowserDialog.SelectedPath = backupPath
                dlgResult = MainForm.FolderBrowserDialog.ShowDialog()
                If dlgResult = DialogResult.Cancel Then
                    result = MsgBox("No backup file selected, backup cancelled.", MsgBoxStyle.OkOnly, "Backup Incomplete")
                    Exit Sub
                End If
                backupPath = MainForm.FolderBrowserDialog.SelectedPath + "\"
                result = WriteINI("Main", "BackupPath", backupPath, INIfile)
            End If

            f = New C1ZipFile
            ' Stamped to the minute: month 3, day 2 at 09:05 gives AutoFile-<year>0302-0905.zip, a
            ' name that restore_common's AutoFile*.zip filter matches.
            zipfile = "AutoFile-" & CStr(Year(Now)) & Format(Month(Now), "00") & Format(DateAndTime.Day(Now), "00") & "-" & Format(Hour(Now), "00") & Format(Minute(Now), "00") & ".zip"
            ' first make sure backup folder and zipfile can be created
            Try
                If Not My.Computer.FileSystem.DirectoryExists(backupPath) Then
                    My.Computer.FileSystem.CreateDirectory(backupPath)
                End If
                f.Create(backupPath & zipfile)
                For Each foundFile In Directory.GetFiles(dataPath, "*.mdb")
                    f.Entries.Add(foundFile)
                Next
                If My.Computer.FileSystem.DirectoryExists(dataPath + "graphics") Then
                    f.Entries.AddFolder(dataPath + "\graphics", "*.*", True)
                End If
                f.Close()
            Catch
                MessageBox.Show("Can't create backup file, please try again." & CR & CR & "Directory: " & backupPath & CR & CR & "Filename: " & zipfile, "Backup Failed")
                Exit Sub
            End Try

            result = MsgBox("Database backup complete." & CR & CR & "The backup has been saved to:" & CR & backupPath & CR & CR & "The filename is: " & CR & zipfile, MsgBoxStyle.OkOnly, "Backup Complete")

        Catch ex As Exception
            ShowError(ex, "backup_common")
        End Try

    End Sub

    ''' <summary>
    ''' Unpacks a chosen backup into a temp subfolder of the data folder, moves the databases over
    ''' the live ones and new files into graphics, deletes temp, then ends the program, since the
    ''' shared connection is disposed along the way.
    ''' </summary>
    Public Sub restore_common()

        Dim zipfile As String
        Dim dlgResult As System.Windows.Forms.DialogResult
        Dim foundFile As String
        Dim f As C1ZipFile

        Try
            'see if restore and overwrite data
            result = MsgBox("Do you wish to OVERWRITE your existing data with data from a previous backup?" & CR & CR & "All data on the PC and the handheld device will be replaced with data from the selected backup. ", MsgBoxStyle.YesNo, "Restore Previous Backup")
            If result = MsgBoxResult.No Then Exit Sub

            ' find zip file
            MainForm.OpenFileDialog1.InitialDirectory = backupPath
            MainForm.OpenFileDialog1.Filter = "Zip Files (*.zip)|AutoFile*.zip"
            MainForm.OpenFileDialog1.FileName = ""
            dlgResult = MainForm.OpenFileDialog1.ShowDialog()
            If dlgResult = DialogResult.Cancel Then
                result = MsgBox("No backup file selected, restore aborted.", MsgBoxStyle.OkOnly, "Restore Aborted")
                Exit Sub
            End If

            ' extract zip file
            zipfile = MainForm.OpenFileDialog1.FileName
            f = New C1ZipFile
            f.Open(zipfile)

            ' graphics and temp are created first so the extraction and the moves below have
            ' existing targets.
            If Not My.Computer.FileSystem.DirectoryExists(dataPath + "graphics") Then
                My.Computer.FileSystem.CreateDirectory(dataPath + "graphics")
            End If
            If Not My.Computer.FileSystem.DirectoryExists(dataPath + "temp") Then
                My.Computer.FileSystem.CreateDirectory(dataPath + "temp")
            End If
            f.Entries.ExtractFolder(dataPath + "temp\")
            f.Close()

            ' close connection
            cmd.Connection.Close()
            ' The connection keeps the database file open, so it is closed and disposed before the
            ' moves below overwrite the .mdb files.
            cmd.Connection.Dispose()
            cmd.Dispose()
            con.Close()
            con.Dispose()

            ' move database files from temp folder into main folder
            For Each foundFile In Directory.GetFiles(dataPath + "temp\", "*.mdb")
                ' Overwrite True replaces the live database: <data>\temp\AutoFilePlus.mdb moves to
                ' <data>\AutoFilePlus.mdb.
                My.Computer.FileSystem.MoveFile(foundFile, foundFile.Replace("\temp\", "\"), True)
            Next

            ' move graphics files from temp folder into main folder
            For Each foundFile In Directory.GetFiles(dataPath + "temp\", "*.*")
                ' By now the .mdb files have left temp, so this pass covers every other top-level
                ' file there; one whose name already exists in graphics is not moved and goes away
                ' with the temp folder.
                If Not My.Computer.FileSystem.FileExists(foundFile.Replace("\temp\", "\graphics\")) Then
                    My.Computer.FileSystem.MoveFile(foundFile, foundFile.Replace("\temp\", "\graphics\"), True)
                End If
            Next foundFile

            ' remove temp folder
            My.Computer.FileSystem.DeleteDirectory(dataPath + "temp", FileIO.DeleteDirectoryOption.DeleteAllContents)

            ' restart
            justRestored = True

            ' Only "WM" also writes sync_mode = pc_overwrites to the per-user key after its
            ' message; "Win" installs get no closing message.
            If InstallType = "WM" Then
                result = MsgBox("Database restore complete. The PC software will now be closed." & CR & CR & "You must synchronize your handheld in order to update the handheld data files." & CR & CR & "PLEASE ACTIVESYNC NOW.", MsgBoxStyle.OkOnly, "Restore Complete")
                Dim regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\AutoFile")
                regKey.SetValue("sync_mode", "pc_overwrites")
            ElseIf InstallType = "BB" Then
                result = MsgBox("Database restore complete. The PC software will now be closed." & CR & CR & "You must perform a synchronization operation in order to update the handheld data files." & CR & CR & "PLEASE SYNC NOW.", MsgBoxStyle.OkOnly, "Restore Complete")
            ElseIf InstallType = "Palm" Then
                result = MsgBox("Database restore complete. The PC software will now be closed." & CR & CR & "You must perform a hotsync operation in order to update the handheld data files." & CR & CR & "PLEASE HOTSYNC NOW.", MsgBoxStyle.OkOnly, "Restore Complete")
            End If

            ' Exit runs for every install type once the restore has gone through.
            Application.Exit()

        Catch ex As Exception
            ShowError(ex, "restore_common")
        End Try

    End Sub

    ''' <summary>
    ''' Spins on DoEvents until the splash form's Tag is no longer empty, then closes the splash
    ''' and, when not registered, shows the trial dialog modally. The call blocks until code driven
    ''' by the message loop sets that Tag.
    ''' </summary>
    Public Sub close_splash()

        Dim tmp As String
        Do

            Application.DoEvents()

            tmp = CStr(frmSplash.Tag)
            If tmp <> "" Then
                frmSplash.Close()
                If registered Then
                    Exit Do
                Else
                    show_trial_info()
                    Exit Do
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Reads the first row not marked 2: column 3 becomes the ID and column 2 the code, matching
    ''' save_reg_code's column order REC_ID, REC_STATUS, [Key] = code, [UserName] = ID. A null
    ''' column yields "", and an empty table leaves both arguments unchanged. registered is reset so
    ''' check_reg_code decides afresh; with no Try block, database errors reach the caller. The
    ''' local cmd hides the module's cmd.
    ''' </summary>
    Public Sub read_reg_db(ByRef userIDstr As String, ByRef fRegCode As String, ByVal RegTable As String)

        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim rdr As System.Data.OleDb.OleDbDataReader

        registered = False

        cmd = New System.Data.OleDb.OleDbCommand
        cmd.Connection = con
        cmd.CommandText = "SELECT * FROM " & RegTable & " WHERE REC_STATUS <> 2"
        rdr = cmd.ExecuteReader()
        If rdr.HasRows Then
            rdr.Read()
            If rdr.GetValue(3) IsNot System.DBNull.Value Then
                userIDstr = rdr(3)
            Else
                userIDstr = ""
            End If
            If rdr.GetValue(2) IsNot System.DBNull.Value Then
                fRegCode = rdr(2)
            Else
                fRegCode = ""
            End If
        End If
        rdr.Close()

    End Sub

    ''' <summary>
    ''' For each character at zero-based position count with code t1, adds count*t1 + count*codeKey
    ''' + t1 - count. For "AB": position 0 adds 65, position 1 adds 66 + codeKey + 66 - 1, so the
    ''' total is 196 + codeKey. An empty ID gives 0, and any change to codeKey changes every code.
    ''' </summary>
    Public Function calc_code(ByRef ID As String) As Integer

        Dim t1 As Integer
        Dim count As Integer
        Dim y As Integer
        Dim x As Integer

        x = 0
        y = Len(ID)
        For count = 0 To y - 1
            t1 = Asc(Mid(ID, count + 1, 1))
            x = x + count * t1 + count * codeKey + t1 - count
        Next
        calc_code = x

    End Function

    ''' <summary>
    ''' Sets dataPath and InstallType at startup, before setup_conn. dataPath comes from the
    ''' per-user registry key and is dropped when the database is not there, which leads to the
    ''' first-run path. InstallType is then compared with the machine-wide values, and
    ''' setup_install_type runs when the per-user type is empty, when the user accepts a changed
    ''' type, or when only the machine-wide date changed for a handheld type.
    ''' </summary>
    Public Sub config_registry()

        Dim regKey As RegistryKey
        Dim current_date As String
        Dim prev_date As String
        Dim changedTypes As Boolean
        Dim fn As String

        Try

            changedTypes = False
            prev_date = ""  'previous install date to check if different
            current_date = ""  'date last installed

            'first get the program path
            AppPath = My.Application.Info.DirectoryPath & "\"

            ' get path for data file from registry
            dataPath = ""
            regKey = Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile")
            If Not (regKey Is Nothing) Then
                ' GetValue returns an Object; with Option Strict Off it is converted to String on
                ' assignment.
                dataPath = regKey.GetValue("data_path", "")
            End If

            ' next check if database is at the correct path, if not then get user folder path and set it
            ' NOTE: this part only necessary if user moves database file to custom location.
            If dataPath <> "" Then
                If Not My.Computer.FileSystem.FileExists(dataPath & "AutoFilePlus.mdb") Then
                    dataPath = ""
                End If
            End If

            ' last check to see if the dataPath value is still empty, meaning first time install being run
            If dataPath = "" Then
                MsgBox("It appears this is the first time this program has been run." & vbCrLf & vbCrLf & "Please wait while program settings are configured...", MsgBoxStyle.OkOnly, "AutoFile Plus - Configuration")
                ' The first run puts the data in a folder under My Documents and records it in the
                ' registry, so later runs take the branch above.
                dataPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\AutoFile\"
                regKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\AutoFile")
                regKey.SetValue("data_path", dataPath)

                If Not My.Computer.FileSystem.FileExists(dataPath & "AutoFilePlus.mdb") Then

                    ' create data folder and initial files
                    If Not My.Computer.FileSystem.DirectoryExists(dataPath) Then
                        My.Computer.FileSystem.CreateDirectory(dataPath)
                    End If

                    ' copy databases to proper folder, if no existing autofilemain.cdb then copy any found autofile zip files
                    If My.Computer.FileSystem.FileExists(AppPath & "AutoFileMain.cdb") Then
                        For Each foundFile As String In My.Computer.FileSystem.GetFiles(AppPath, FileIO.SearchOption.SearchTopLevelOnly, "*.cdb")
                            fn = Path.GetFileName(foundFile)
                            If Not My.Computer.FileSystem.FileExists(dataPath & fn) Then
                                My.Computer.FileSystem.CopyFile(foundFile, dataPath & fn)
                            End If
                        Next

                        If MsgBox("IMPORTANT:" & vbCrLf & vbCrLf & "Data was found from an older version of AutoFile." & vbCrLf & vbCrLf & "Use the File / Import menu item to import once the installer is finished." & vbCrLf & vbCrLf & "Do you plan to import and use your old data?", MsgBoxStyle.YesNo, "AutoFile - Import Data") = MsgBoxResult.Yes Then
                            import_old_data = True
                        End If

                    End If

                    ' Overwrite is False, which is safe here because this point is reached only
                    ' when the database is absent; choosing import gets the empty database,
                    ' otherwise the sample one is copied.
                    If import_old_data Then
                        ' copy empty database file to proper folder
                        My.Computer.FileSystem.CopyFile(AppPath & "AutoFilePlus_empty.mdb", dataPath & "AutoFilePlus.mdb", False)
                    Else
                        ' copy sample database file to proper folder
                        My.Computer.FileSystem.CopyFile(AppPath & "AutoFilePlus_full.mdb", dataPath & "AutoFilePlus.mdb", False)
                    End If
                End If
            End If

            ' now see if this install is a different type based on variables noted in registry 
            regKey = Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile")
            If Not (regKey Is Nothing) Then
                InstallType = regKey.GetValue("install_type", "")
                current_date = regKey.GetValue("install_date", "")
            End If

            ' if empty install_type, then setup NOW
            If InstallType = "" Then
                ' No per-user type means setup has never run for this user.
                changedTypes = True
            Else
                ' do not setup now, check to see if install_type has been changed or changed_date does not match, and consequently setup 
                regKey = Registry.LocalMachine.OpenSubKey("Software\QuareNo\AutoFile")
                If Not (regKey Is Nothing) Then
                    prev_date = regKey.GetValue("install_date", "")
                    ' A conversion is offered only when both the type and the date differ from the
                    ' machine-wide values; when the date alone differs, the Else branch decides.
                    If InstallType <> CStr(regKey.GetValue("install_type", "")) And current_date <> prev_date Then
                        ' if different install types and different dates then
                        ' ask if want to convert to a new type of handheld sync - yes or no
                        Dim mode1, mode2 As String
                        mode1 = "Windows PC Only"
                        mode2 = "Windows PC Only"
                        If InstallType = "Palm" Then
                            mode1 = "Windows PC and Palm OS handheld"
                        ElseIf InstallType = "WM" Then
                            mode1 = "Windows PC and Windows Mobile handheld"
                        ElseIf InstallType = "BB" Then
                            mode1 = "Windows PC and Blackberry handheld"
                        End If
                        If CStr(regKey.GetValue("install_type", "")) = "Palm" Then
                            mode2 = "Windows PC and Palm OS handheld"
                        ElseIf CStr(regKey.GetValue("install_type", "")) = "WM" Then
                            mode2 = "Windows PC and Windows Mobile handheld"
                        ElseIf CStr(regKey.GetValue("install_type", "")) = "BB" Then
                            mode2 = "Windows PC and Blackberry handheld"
                        End If
                        If MsgBox("IMPORTANT:" & vbCrLf & vbCrLf & "A more recent install or update for AutoFile Plus has been done." & vbCrLf & vbCrLf & "Do you want to convert from a " & vbCrLf & vbCrLf & mode1 & vbCrLf & vbCrLf & "install, to a " & vbCrLf & vbCrLf & mode2 & vbCrLf & vbCrLf & "install?", MsgBoxStyle.YesNo, "AutoFile Updated") = MsgBoxResult.Yes Then
                            'yes convert install_type to custom setting and setup
                            changedTypes = True
                        Else
                            ' no, don't convert and set previous install_date
                            regKey = Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile", True)
                            ' Copying the machine-wide date into the per-user key makes the dates
                            ' equal, so this question is not asked again on the next start; the
                            ' key is opened writable because SetValue on a read-only key throws.
                            If Not (regKey Is Nothing) Then
                                regKey.SetValue("install_date", prev_date)
                            End If
                        End If
                    Else
                        regKey = Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile")
                        If Not (regKey Is Nothing) Then
                            ' Here the types match or the dates do; setup reruns only when the
                            ' machine-wide date has moved on and the type is a handheld one, so
                            ' "Win" never reruns from this branch.
                            If prev_date <> CStr(regKey.GetValue("install_date", "")) And (InstallType = "Palm" Or InstallType = "WM" Or InstallType = "BB") Then
                                'first detected that the device setup needs to be redone, that's why we had to
                                'change the custom_type_date var
                                changedTypes = True
                            End If
                        End If
                    End If

                End If
            End If

            If changedTypes Then

                regKey = Registry.LocalMachine.OpenSubKey("Software\QuareNo\AutoFile")

                If Not (regKey Is Nothing) Then
                    ' The machine-wide type wins and a missing value becomes "Win"; when the
                    ' machine-wide key is absent, InstallType and prev_date keep their current
                    ' values, which may be "".
                    InstallType = regKey.GetValue("install_type", "Win")
                    prev_date = regKey.GetValue("install_date", "")
                End If

                setup_install_type(InstallType)

                ' Storing both values per user makes the next start match and skip setup.
                regKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\AutoFile")
                regKey.SetValue("install_type", InstallType)
                regKey.SetValue("install_date", prev_date)

            End If

        Catch ex As Exception
            ShowError(ex, "config_registry")
        End Try

    End Sub


    ''' <summary>
    ''' Registers a per-user ODBC data source for the Access driver: the name goes under ODBC Data
    ''' Sources, and a key of the same name holds the database path (DBQ), the driver DLL in the
    ''' system folder and Jet engine settings. DeleteDSN removes both parts.
    ''' </summary>
    Public Sub MakeDSN(ByVal sDSN As String, ByVal sDBFile As String)

        Try
            ' Add the driver entries required for access
            Dim regKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\ODBC Data Sources")
            regKey.SetValue(sDSN, "Microsoft Access Driver (*.mdb)")

            ' Add key for DSN
            regKey.Close()
            regKey = Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\" & sDSN)
            regKey.SetValue("DBQ", sDBFile)
            regKey.SetValue("Description", "QuareNo AutoFile Plus for Palm OS")
            regKey.SetValue("Driver", System.Environment.SystemDirectory + "\odbcjt32.dll")
            regKey.SetValue("FIL", "MS Access;")
            regKey.SetValue("DriverId", 25)
            regKey.SetValue("SafeTransactions", 0)
            regKey.SetValue("UID", "")
            regKey.Close()
            regKey = Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\" & sDSN & "\Engines\Jet")
            regKey.SetValue("ImplicitCommitSync", "")
            regKey.SetValue("MaxBufferSize", 2048)
            regKey.SetValue("PageTimeout", 5)
            regKey.SetValue("Threads", 3)
            regKey.SetValue("UserCommitSync", "Yes")
            regKey.Close()

        Catch ex As Exception
            ShowError(ex, "MakeDSN")
        End Try

    End Sub

    Public Sub DeleteDSN(ByVal sDSN As String)

        'delete the DSN, a value of the data sources key (see MakeDSN)
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ODBC\ODBC.INI\ODBC Data Sources", True)
        If Not (regKey Is Nothing) Then
            regKey.DeleteValue(sDSN, False)
        End If
        'delete driver source
        regKey = Registry.CurrentUser.OpenSubKey("Software\ODBC\ODBC.INI\" & sDSN)
        ' DeleteSubKeyTree is called only when the key exists, since it throws for a missing key;
        ' DeleteValue with False already tolerates a missing value.
        If Not (regKey Is Nothing) Then
            Registry.CurrentUser.DeleteSubKeyTree("Software\ODBC\ODBC.INI\" & sDSN)
        End If

    End Sub


    ''' <summary>
    ''' Runs one-time device setup for the given type: "Palm" registers the data source and runs two
    ''' helper programs copied into the data folder, "WM" runs a copied installer, "BB" shows manual
    ''' steps, and any other value only removes the data source. Each helper runs through
    ''' ShellAndWait with no timeout, so the call blocks until it exits.
    ''' </summary>
    Public Sub setup_install_type(ByVal install_type As String)

        Dim app_name As String
        Dim commandLine As String
        Dim dbPath As String
        Dim Msg As String

        Try

            app_name = "AutoFilePlus"
            dbPath = dataPath & "AutoFilePlus.mdb"

            If install_type = "Palm" Then
                'first config the DSN for the Palm PC conduit
                MakeDSN(app_name, dbPath)
                My.Computer.FileSystem.CopyFile(AppPath & "CondReg.exe", dataPath & "CondReg.exe", True)
                My.Computer.FileSystem.CopyFile(AppPath & "CASLcn20.dll", dataPath & "CASLcn20.dll", True)
                MsgBox("The Palm OS hotsync conduit is about to be setup." & vbCrLf & vbCrLf & "Please select the hotsync user you would like AutoFile Plus to sync with." & vbCrLf & vbCrLf & "If prompted, click Continue to the warning message.", MsgBoxStyle.OkOnly, "AutoFile - Select Hotsync User")
                If My.Computer.FileSystem.FileExists(dataPath & "CondReg.exe") Then
                    ' Each path is quoted for the command line; the data folder is passed without
                    ' its trailing backslash, so "C:\Data\" becomes "C:\Data".
                    commandLine = """" & dataPath & "CondReg.exe"" """ & dataPath.TrimEnd("\"c) & """ -AppName ""AutoFile"" -CreatorID WAFL -Directory ""AutoFile"""
                    ShellAndWait(commandLine, AppWinStyle.NormalFocus, -1)
                Else
                    MsgBox("The conduit setup utility was not found." & vbCrLf & vbCrLf & "Please install again or contact support.", MsgBoxStyle.OkOnly, "AutoFile - Missing File")
                End If

                My.Computer.FileSystem.CopyFile(AppPath & "CASLCopy.exe", dataPath & "CASLCopy.exe", True)
                My.Computer.FileSystem.CopyFile(AppPath & "HSAPI.dll", dataPath & "HSAPI.dll", True)
                My.Computer.FileSystem.CopyFile(AppPath & "Instaide.dll", dataPath & "Instaide.dll", True)
                My.Computer.FileSystem.CopyFile(AppPath & "AutoFile_Installer.prc", dataPath & "AutoFile_Installer.prc", True)
                If My.Computer.FileSystem.FileExists(dataPath & "CASLCopy.exe") Then
                    ' *.prc matches every .prc file in the data folder, including the one copied
                    ' just above.
                    commandLine = """" & dataPath & "CASLCopy.exe"" -Progress -ApplicationPath """ & dataPath & "*.prc"" -RestartHotSync -HotSyncDir ""AutoFile"""
                    ShellAndWait(commandLine, AppWinStyle.NormalFocus, -1) 'wait forever
                Else
                    MsgBox("The Palm installer utility was not found." & vbCrLf & vbCrLf & "Please install again or contact support.", MsgBoxStyle.OkOnly, "AutoFile - Missing File")
                End If
                ' Only the two programs and two DLLs are deleted afterwards; CASLcn20.dll and the
                ' .prc file stay in the data folder.
                My.Computer.FileSystem.DeleteFile(dataPath & "CondReg.exe")
                My.Computer.FileSystem.DeleteFile(dataPath & "CASLCopy.exe")
                My.Computer.FileSystem.DeleteFile(dataPath & "HSAPI.dll")
                My.Computer.FileSystem.DeleteFile(dataPath & "Instaide.dll")
                MsgBox("Please connect and hotsync your Palm OS handheld now." & vbCrLf & vbCrLf & "AFTER the hotsync completes, click OK.", MsgBoxStyle.OkOnly, "AutoFile - Hotsync Now")
            ElseIf install_type = "WM" Then
                MsgBox("The Windows Mobile handheld software is about to be installed." & vbCrLf & vbCrLf & "Please connect your handheld, let it synchronize, then click OK." & vbCrLf & vbCrLf & "After the installation completes, you will need to disconnect and" & vbCrLf & "reconnect the handheld in order to transfer the data over.", MsgBoxStyle.OkOnly, "AutoFile - Connect Handheld")
                If My.Computer.FileSystem.FileExists(AppPath & "winmobile_desktop.exe") Then
                    ' The installer is copied into the data folder, run from there, and deleted
                    ' once it exits.
                    commandLine = dataPath & "winmobile_desktop.exe"
                    My.Computer.FileSystem.CopyFile(AppPath & "winmobile_desktop.exe", commandLine, True)
                    ShellAndWait(commandLine, AppWinStyle.NormalFocus, -1)
                    My.Computer.FileSystem.DeleteFile(commandLine)
                Else
                    MsgBox("The Windows Mobile installer was not found." & vbCrLf & vbCrLf & "Please install again or contact support.", MsgBoxStyle.OkOnly, "AutoFile - Missing File")
                End If
            ElseIf install_type = "BB" Then
                Msg = "To install the device software, connect your BlackBerry to your desktop, then:" & vbCrLf & vbCrLf
                Msg = Msg + "1. Launch the BlackBerry Desktop Manager" & vbCrLf & "2. BACKUP your device using the Backup / Restore feature" & vbCrLf
                Msg = Msg + "3. Double-click the Application Loader icon" & vbCrLf
                Msg = Msg + "4. Click Next in the Application Loader Wizard" & vbCrLf & "5. Click the Add button and browse to select / open this file:" & vbCrLf
                Msg = Msg + "    " & AppPath & "AutoFile".ToLower & ".alx" & vbCrLf & "6. Click Next and AutoFile will be installed on the device"
                Msg = Msg + vbCrLf & vbCrLf & "To setup synchronization for the Blackberry:" & vbCrLf & vbCrLf
                Msg = Msg + "1. Start the Blackberry Desktop Manager" & vbCrLf & "2. Double-click the Synchronization icon" & vbCrLf
                Msg = Msg + "3. Make sure the 'Execute Add-in actions' box is checked" & vbCrLf & "4. Click the Configuration tab" & vbCrLf
                Msg = Msg + "5. Click the Configure Add-ins button" & vbCrLf & "6. Make sure the QuareNo AutoFile item is checked"
                MsgBox(Msg, MsgBoxStyle.OkOnly, "AutoFile - Blackberry Installation Instructions")
            End If

            ' Only "Palm" keeps the data source that MakeDSN wrote; every other type removes it.
            If install_type <> "Palm" Then DeleteDSN(app_name)

        Catch ex As Exception
            ShowError(ex, "setup_install_type")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the program registered under "QuareNo Sync". A missing or empty value fails FileExists
    ''' and shows the not-found message. sync_now is written before launch.
    ''' </summary>
    Public Sub sync_wm_now()

        Dim regKey As RegistryKey
        Dim syncExePath As String

        syncExePath = ""
        regKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows CE Services\AutoStartOnConnect")
        If Not (regKey Is Nothing) Then
            syncExePath = regKey.GetValue("QuareNo Sync", "")
        End If

        If My.Computer.FileSystem.FileExists(syncExePath) Then
            MsgBox("The Windows Mobile synchronizer is about to run." & vbCrLf & vbCrLf & "Please connect your handheld, then click OK.", MsgBoxStyle.OkOnly, "Connect Handheld")
            regKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\AutoFile")
            If Not (regKey Is Nothing) Then
                regKey.SetValue("sync_now", "yes")
            End If
            ShellAndWait(syncExePath, AppWinStyle.NormalFocus, -1)
        Else
            MsgBox("The Windows Mobile synchronizer was not found." & vbCrLf & vbCrLf & "Please install again or contact support.", MsgBoxStyle.OkOnly, "AutoFile - Missing File")
        End If

    End Sub

    ''' <summary>
    ''' Exits at once with End when the named mutex already exists. The mutex is released right
    ''' after creation, and kept (Static) for the life of the program.
    ''' </summary>
    Public Sub check_single_instance()

        Dim createdNew As Boolean
        Static mut As System.Threading.Mutex

        mut = New System.Threading.Mutex(True, "QuareNo-AutoFile", createdNew)
        If createdNew Then
            mut.ReleaseMutex()
        Else
            MessageBox.Show("A previous instance of AutoFile Plus is already running.")
            End
        End If

    End Sub

    ''' <summary>
    ''' Returns column 3, the [PrefStr] value in save_pref's column order, of the first non-deleted
    ''' row whose [Key] matches, or "" when none does. With no Try block, a null value or database
    ''' error reaches the caller.
    ''' </summary>
    Public Function get_pref(ByVal table As String, ByVal key As String) As String

        Dim cmdTmp As New System.Data.OleDb.OleDbCommand
        Dim rdr As System.Data.OleDb.OleDbDataReader

        key = Replace(key, "'", "''")
        cmdTmp.Connection = con
        cmdTmp.CommandText = "SELECT * FROM " & table & " WHERE [REC_STATUS]<>2 AND [Key]='" & key & "'"
        rdr = cmdTmp.ExecuteReader()
        If rdr.HasRows Then
            rdr.Read()
            get_pref = rdr.GetString(3)
        Else
            get_pref = ""
        End If
        rdr.Close()
        cmdTmp.Dispose()

    End Function

    ''' <summary>
    ''' Writes one preference only when newval differs from oldval. A new row gets status 8; an
    ''' existing row keeps 8, and any other status becomes 4, so a row at 0 turns into 4. newval is
    ''' ByRef and comes back to the caller with its quotes doubled.
    ''' </summary>
    Public Sub save_pref(ByVal table As String, ByVal key As String, ByRef oldval As String, ByRef newval As String)

        Dim cmdTmp As System.Data.OleDb.OleDbCommand
        Dim rdr As System.Data.OleDb.OleDbDataReader
        Dim cmdTmp2 As System.Data.OleDb.OleDbCommand
        Dim addFlag As Integer
        Dim cmdString As String
        Dim rec_status As Short
        Dim mode As String

        Try
            ' first check if user even changed the value, if the field wasn't touched then no need to update record
            If newval <> oldval Then

                rec_status = 8

                ' first replace any single quotes with two single quotes
                newval = Replace(newval, "'", "''")
                key = Replace(key, "'", "''")
                cmdTmp = New System.Data.OleDb.OleDbCommand
                cmdTmp.Connection = con
                cmdTmp.CommandText = "SELECT * FROM " & table & " WHERE [REC_STATUS]<>2 AND [Key]='" & key & "'"

                rdr = cmdTmp.ExecuteReader()
                If rdr.HasRows Then
                    'update
                    rdr.Read()
                    mode = "update"

                    rec_status = rdr.GetInt16(1)
                    If rec_status <> 8 Then rec_status = 4

                Else
                    ' add
                    mode = "add"
                End If
                rdr.Close()

                If mode = "add" Then
                    ' Every new row is inserted with REC_ID 0.
                    cmdString = "INSERT INTO " & table & " (REC_ID,REC_STATUS,[Key],[PrefStr]) VALUES (0," & CStr(rec_status) & ",'" & key & "','" & newval & "')"
                Else
                    cmdString = "UPDATE " & table & " SET REC_STATUS='" & CStr(rec_status) & "', [PrefStr]='" & newval & "' WHERE [Key]='" & key & "'"
                End If

                cmdTmp2 = New System.Data.OleDb.OleDbCommand(cmdString, con)

                addFlag = cmdTmp2.ExecuteNonQuery()

            End If

        Catch ex As Exception
            ShowError(ex, "save_pref")
        End Try

    End Sub

    ''' <summary>
    ''' Returns a title whose CreateKey value is not yet in the table, trying #2, #3 and so on. A
    ''' "#" in the last five characters is cut off first, so "Car#3" restarts from "Car"; if "Car"
    ''' and "Car#2" both exist, the loop ends at "Car#3". tmpTitle is ByRef and also holds the
    ''' result, and Nothing is returned as Nothing.
    ''' </summary>
    Public Function CheckForDupe(ByRef tmpTitle As String, ByVal table As String) As String

        Dim cmdTmp As System.Data.OleDb.OleDbCommand
        Dim rdr As System.Data.OleDb.OleDbDataReader
        Dim foundKey As String
        Dim x As Integer
        Dim oldVal As String

        If tmpTitle IsNot Nothing Then
            'check for duplicate title
            x = InStr(tmpTitle, "#", CompareMethod.Text) ' this is in instr, gets position
            ' For length 10 the cut applies when # is at positions 6 to 10; x > 0 rules out the
            ' not-found case for very short titles.
            If x > tmpTitle.Length - 5 And x > 0 Then
                tmpTitle = tmpTitle.Substring(0, x - 1)
            End If
            oldVal = tmpTitle
            foundKey = CreateKey(tmpTitle)
            x = 2
            cmdTmp = New System.Data.OleDb.OleDbCommand
            cmdTmp.Connection = con
            cmdTmp.CommandText = "SELECT * FROM " & table & " WHERE [Key]='" & foundKey & "'"
            rdr = cmdTmp.ExecuteReader()
            Do While rdr.HasRows
                tmpTitle = oldVal & "#" & Format(x, "0")
                foundKey = CreateKey(tmpTitle)
                x = x + 1
                rdr.Close()
                cmdTmp.CommandText = "SELECT * FROM " & table & " WHERE [Key]='" & foundKey & "'"
                rdr = cmdTmp.ExecuteReader()
            Loop
            rdr.Close()
        End If

        Return tmpTitle

    End Function

    Public Sub OpenWebSite(ByRef handle As Integer, ByRef webpage As String)

        Try
            ' The desktop's URL opener takes the address; one without a scheme is a web address,
            ' as Windows' shell takes it.
            If InStr(webpage, "://") = 0 Then webpage = "http://" & webpage
            System.Diagnostics.Process.Start("xdg-open", webpage)

        Catch ex As Exception
            ShowError(ex, "OpenWebSite")
        End Try

    End Sub

    ''' <summary>
    ''' Replaces every double quote, then every single quote, with "?", one per pass. For a"b'c the
    ''' first pass replaces the " at 2, the second the ' at 4, and a third finds neither and stops,
    ''' giving a?b?c.
    ''' </summary>
    Public Function FixQuote(ByVal txt As String) As String

        Dim i As Integer
        Dim s As Integer
        Dim t As Integer

        Try
            ' i starts at 1 only to enter the loop; s starts at 0 by default.
            i = 1
            Do While i <> 0 Or s <> 0
                i = InStr(txt, """") ' this is instr, gets position
                s = InStr(txt, "'") ' this is instr, gets position
                t = Len(txt)         ' this is len, gets length
                If i <> 0 Then
                    txt = Left$(txt, i - 1) & "?" & Right$(txt, t - i)
                ElseIf s <> 0 Then
                    txt = Left$(txt, s - 1) & "?" & Right$(txt, t - s)
                End If
            Loop
            Return txt
        Catch ex As Exception
            ShowError(ex, "FixQuote")
            Return txt
        End Try

    End Function

    ''' <summary>
    ''' Returns the text between the first Tag at or after start and the next matching close tag,
    ''' built by changing "&lt;" to "&lt;/", with &amp;amp; turned back into &amp;. For
    ''' "&lt;a&gt;&lt;name&gt;X &amp;amp; Y&lt;/name&gt;&lt;/a&gt;" and "&lt;name&gt;": x1 = 4, x2 =
    ''' 19, Mid from 10 for 9 characters, result "X &amp; Y". Matching ignores case; the tag must be
    ''' present, or InStr receives position 0 and raises an error.
    ''' </summary>
    Public Function xml_strip(ByRef start As Short, ByRef Tag As String, ByRef xml_text As String) As String

        Dim x1 As Integer
        Dim x2 As Integer

        x1 = InStr(start, xml_text, Tag, CompareMethod.Text)
        x2 = InStr(x1, xml_text, Replace(Tag, "<", "</"), CompareMethod.Text)
        xml_strip = Replace(Mid$(xml_text, x1 + Len(Tag), x2 - x1 - Len(Tag)), "&amp;", "&")

    End Function

    ''' <summary>
    ''' Moves the last space-separated word to the front: "A B C" becomes "C, A B". Text of two
    ''' characters or fewer, or without a space, comes back unchanged.
    ''' </summary>
    Public Function LastFirst(ByRef name As String) As String

        On Error Resume Next
        Dim i As Integer

        If Len(name) > 2 And InStr(1, name, " ") > 0 Then
            i = InStrRev(name, " ")
            LastFirst = Right$(name, Len(name) - i) + ", " + Left$(name, i - 1)
            Exit Function
        Else
            LastFirst = name
        End If

    End Function

    ''' <summary>
    ''' Builds one RTF line with a bold label. Backslashes and braces are escaped and line breaks
    ''' become indented new lines. An empty field gives "", so its label is dropped. fld is ByRef and
    ''' is changed for the caller.
    ''' </summary>
    Public Function rtf_field(ByRef lbl As String, ByRef fld As String) As String

        If fld <> "" Then
            ' Backslashes are escaped before braces; in the other order the backslashes added for
            ' braces would themselves be doubled.
            fld = Replace(fld, "\", "\\")
            fld = Replace(fld, "}", "\}")
            fld = Replace(fld, "{", "\{")
            ' For label "Notes" and field "a{b}" the result is \b Notes:\b0\tab a\{b\}\line.
            fld = Replace(fld, CR, "\line\tab ")
            rtf_field = "\b " & lbl & ":\b0\tab " & fld & "\line"
        Else
            rtf_field = ""
        End If

    End Function

    ''' <summary>
    ''' Busy-waits sngDelay seconds on Timer, which counts seconds since midnight, and calls
    ''' DoEvents so the window keeps responding. Starting at 86399 with a 2-second delay, finish is
    ''' 86401; after midnight current reads about 0.5, below the start, so finish becomes 1 and the
    ''' loop runs until Timer reaches 1.
    ''' </summary>
    Public Sub subDelay(ByRef sngDelay As Integer)

        Dim curr_time As Double
        Dim current As Double
        Dim finish As Double

        curr_time = DateAndTime.Timer
        finish = curr_time + sngDelay
        Do
            current = DateAndTime.Timer
            If current < curr_time Then ' Crossed midnight
                finish = curr_time + sngDelay - 86400
            End If
            System.Windows.Forms.Application.DoEvents()
        Loop While current < finish

    End Sub

    ''' <summary>
    ''' Shifts each character up by 50 plus its 1-based position, the first by 51, the second by 52
    ''' and so on; date_decode subtracts the same amounts, and check_exp_date stores the trial date
    ''' this way.
    ''' </summary>
    Public Function date_encode(ByRef dt As String) As String

        Dim i As Integer
        Dim str As String

        str = ""
        For i = 1 To Len(dt)
            str = str + CStr(Chr(Asc(Mid$(dt, i, 1)) + 50 + i))
        Next
        date_encode = str

    End Function

    Public Function date_decode(ByRef dt As String) As String

        Dim i As Integer
        Dim str As String

        str = ""
        ' Empty input returns "", which check_exp_date reads as no trial date yet.
        If dt.Length > 0 Then
            For i = 1 To dt.Length
                str = str + CStr(Chr(Asc(Mid$(dt, i, 1)) - 50 - i))
            Next
        End If
        date_decode = str

    End Function

    ''' <summary>
    ''' Puts the function name, exception type, message and stack trace into one report separated by
    ''' 50-dash rules, appends it to the log through LogError, then shows it. It never rethrows, so
    ''' callers continue after their Catch.
    ''' </summary>
    Public Sub ShowError(ByRef MyError As System.Exception, ByRef MyFunction As String)

        Dim errLine As String
        Dim sb As StringBuilder

        ' Format the exception information in a StringBuilder).
        Dim line As String = New String("-", 50)
        errLine = vbCrLf & line & vbCrLf

        sb = New StringBuilder
        ' Write the description to the console.
        sb.Append("Error in: " & MyFunction)
        sb.Append(errLine)
        sb.Append("Exception Type")
        sb.Append(errLine)
        sb.Append(MyError.GetType().ToString & vbCrLf & vbCrLf)
        sb.Append("Message")
        sb.Append(errLine)
        sb.Append(MyError.Message & vbCrLf & vbCrLf)
        sb.Append("Stack Trace")
        sb.Append(errLine)
        sb.Append(MyError.StackTrace)
        sb.Append(vbCrLf & vbCrLf & "If you continue to get this error, check online for support at:" & vbCrLf & "http://www.vendor.example" & vbCrLf & vbCrLf & "If a solution cannot be found online, then e-mail tech support at:" & vbCrLf & "support@vendor.example.")
        sb.Append(vbCrLf & vbCrLf & "When you contact support, please attach and send this file:" & vbCrLf & dataPath & "errorlog.txt")
        LogError(sb.ToString)
        MessageBox.Show(sb.ToString, "Error Exception Occurred")

    End Sub

    ''' <summary>
    ''' Trace starts with its default listener, so fewer than two listeners means no file listener
    ''' yet. The first call therefore creates the log, with File.Create replacing any errorlog.txt
    ''' from an earlier run, and writes the header once; later calls only append. AutoFlush puts
    ''' each line on disk at once.
    ''' </summary>
    Public Sub LogError(ByVal message As String)

        ' Log the message using the Trace class (requires System.Diagnostics).
        If Trace.Listeners.Count < 2 Then

            ' Create a trace listener that writes errors to errorlog.txt in the data folder.
            Dim listener As New System.Diagnostics.TextWriterTraceListener(File.Create(dataPath & "errorlog.txt"))

            ' Add the listener to the Trace's Listeners collection.
            Trace.AutoFlush = True
            Trace.Listeners.Add(listener)

            ' Write headers to the new log.
            Trace.WriteLine("Application: AutoFile Plus" & vbCrLf)
            If registered Then
                Trace.WriteLine("User ID: " & regName)
                Trace.WriteLine("Registration Code: " & vbCrLf)
            Else
                Trace.WriteLine("** UNREGISTERED COPY **" & vbCrLf)
            End If
            Trace.WriteLine("Version: 5.1.1" & vbCrLf)
            Trace.WriteLine("Platform: " & InstallType & vbCrLf)
            Trace.WriteLine("Data Path: " & dataPath & vbCrLf)
            Trace.WriteLine("Program Path: " & AppPath)

        End If

        ' Write the error information to the TextWriterTraceListener.
        Trace.WriteLine(vbCrLf & vbCrLf & "Error Date: " & Format(Now, "MMM-dd-yyyy") & "  " & Format(Now, "HH:mm"))
        Trace.WriteLine("Error Information:")
        Trace.WriteLine(message)

    End Sub

    Public Sub show_trial_info()

        ' Modal, so the caller waits until the trial dialog closes.
        frmNag.ShowDialog()

    End Sub

    ''' <summary>
    ''' Replaces the stored registration with one row: [Key] gets the code and [UserName] the ID,
    ''' quotes doubled. On "Win" every old row is deleted and the new row gets status 0; on other
    ''' types rows at 8 are deleted, the rest set to 2, and the new row gets 8. No Try block, so
    ''' errors reach the caller.
    ''' </summary>
    Public Sub save_reg_code(ByVal userIDstr As String, ByVal fRegCode As String, ByVal table As String)

        Dim addFlag As Integer
        Dim status As String
        Dim cmdTmp As System.Data.OleDb.OleDbCommand
        Dim rdr As System.Data.OleDb.OleDbDataReader

        addFlag = 0
        cmdTmp = New System.Data.OleDb.OleDbCommand
        cmdTmp.Connection = con
        cmdTmp.CommandText = "SELECT * FROM " & table & " WHERE REC_STATUS <> 2"
        rdr = cmdTmp.ExecuteReader()
        If rdr.HasRows Then
            rdr.Close()
            ' delete any added record for current platform but leave records from other platforms (if any other add records)
            If InstallType <> "Win" Then
                cmdTmp.CommandText = "DELETE FROM " & table & " WHERE [REC_STATUS]=8"
                addFlag = cmdTmp.ExecuteNonQuery() ' do before deletion so records are not immediately purged
                cmdTmp.CommandText = "UPDATE " & table & " SET [REC_STATUS]=2"
                addFlag = cmdTmp.ExecuteNonQuery()
            Else
                ' delete all records
                cmdTmp.CommandText = "DELETE FROM " & table
                addFlag = cmdTmp.ExecuteNonQuery()
            End If
        Else
            rdr.Close()
        End If

        'set status
        status = "8"
        If InstallType = "Win" Then
            status = "0"
        End If
        cmdTmp.CommandText = "INSERT INTO " & table & " (REC_ID,REC_STATUS,[Key],[UserName]) VALUES (0," & status & ",'" & Replace(fRegCode, "'", "''") & "','" & Replace(userIDstr, "'", "''") & "')"
        addFlag = cmdTmp.ExecuteNonQuery()

    End Sub

    Public Sub save_password(ByVal table As String, ByVal password As String)

        ' Goes through save_pref, so the password row follows the same add and update status rules
        ' as any preference.
        save_pref(table, "password", "oldval", password)

    End Sub

    Public Function count_records(ByVal table As String) As Integer

        Dim cmdTmp As New System.Data.OleDb.OleDbCommand

        cmdTmp.Connection = con
        cmdTmp.CommandText = "Select Count(*) As TotalRecs FROM " & table
        ' Counts every row, including rows marked 2.
        count_records = CInt(cmdTmp.ExecuteScalar())
        cmdTmp.Dispose()

    End Function

    Public Sub SaveFormPosition(ByRef f As System.Windows.Forms.Form)
        Dim stWinState As String

        ' record current screen position
        stWinState = "normal"
        ' A maximized form is saved with State "max" alongside its current Left, Top, Width and
        ' Height.
        If f.WindowState = FormWindowState.Maximized Then
            stWinState = "max"
        End If
        result = WriteINI("Form", "Left", Format(f.Left), INIfile)
        result = WriteINI("Form", "Top", Format(f.Top), INIfile)
        result = WriteINI("Form", "Width", Format(f.Width), INIfile)
        result = WriteINI("Form", "Height", Format(f.Height), INIfile)
        result = WriteINI("Form", "State", stWinState, INIfile)

    End Sub

    Public Sub RestoreFormPosition(ByRef f As System.Windows.Forms.Form)

        Dim stWinState As String

        ' restore and check if the form is even opened yet, if not do nothing
        stWinState = ReadINI("Form", "State", "", INIfile)
        ' State is missing until SaveFormPosition has run once, so a first run keeps the form's
        ' default layout.
        If stWinState <> "" Then
            ' Manual, so that the form's start position does not move it again once shown.
            f.StartPosition = FormStartPosition.Manual
            f.Left = CInt(ReadINI("Form", "Left", "0", INIfile))
            ' Positions below -10 are reset to 0, so -50 becomes 0 while -5 is kept; Width and
            ' Height are not clamped and default to 800 by 600.
            If f.Left < -10 Then f.Left = 0
            f.Top = CInt(ReadINI("Form", "Top", "0", INIfile))
            If f.Top < -10 Then f.Top = 0
            f.Width = CInt(ReadINI("Form", "Width", "800", INIfile))
            f.Height = CInt(ReadINI("Form", "Height", "600", INIfile))
            If stWinState = "max" Then
                f.WindowState = FormWindowState.Maximized
            Else
                f.WindowState = FormWindowState.Normal
            End If
        End If

    End Sub

    Public Function ReadINI(ByRef AppTitle As String, ByRef KeyTitle As String, ByRef default_val As String, ByRef Filename As String) As String

        Dim n As Integer
        Dim Entry As String

        Try
            Entry = New String(vbNullChar, 255)
            ' GetPrivateProfileString copies into the 255-character buffer and returns how many
            ' characters it wrote, so longer values come back cut; on an exception the default is
            ' returned after the error is shown.
            n = GetPrivateProfileString(AppTitle, KeyTitle, default_val, Entry, Len(Entry), Filename)
            ReadINI = Entry.Substring(0, n)
        Catch ex As Exception
            ShowError(ex, "ReadINI")
            ReadINI = default_val
        End Try

    End Function

    Public Function WriteINI(ByRef AppTitle As String, ByRef KeyTitle As String, ByRef Entry As String, ByRef Filename As String) As Short

        Dim success As Short

        Try
            success = WritePrivateProfileString(AppTitle, KeyTitle, Entry, Filename)
            ' Any return other than 1 shows a message; after an exception the function returns 0,
            ' the Short default.
            If success <> 1 Then MsgBox("An error occurred while writing to the ini file.")
            WriteINI = success
        Catch ex As Exception
            ShowError(ex, "WriteINI")
        End Try

    End Function


    ''' <summary>
    ''' Sets registered when Code matches calc_code of the ID in one of the forms below, each
    ''' compared as five-digit text. IDs longer than 10 characters are shortened to their first and
    ''' last five, so "ABCDEFGHIJKL" is checked as "ABCDEHIJKL". A code that Val reads as 0, or
    ''' non-numeric text, skips every check.
    ''' </summary>
    Public Sub check_reg_code(ByRef ID As String, ByRef Code As String)

        Dim regKey As RegistryKey
        Dim g As String
        Dim new_code As String
        Dim x As String

        registered = False

        ' check long and short versions w/out the title
        If CInt(Val(Code)) > 0 Then
            g = ID
            If Len(g) > 10 Then
                g = Left(g, 5) & Right(g, 5)
            End If
            new_code = Format(calc_code(g), "00000")
            ' Both sides are padded to five digits: calc_code 123 and Code "123" both give
            ' "00123", while values above 99999 keep all their digits.
            If Format(calc_code(g), "00000") = Format(CInt(Code), "00000") Then
                registered = True
            Else
                g = Trim(ID)
                If Len(g) > 10 Then
                    g = Left(g, 5) & Right(g, 5)
                End If
                If Format(calc_code(g), "00000") = Format(CInt(Code), "00000") Then
                    registered = True
                Else
                    x = UCase(g)
                    If Format(calc_code(x), "00000") = Format(CInt(Code), "00000") Then
                        registered = True
                    Else
                        x = LCase(g)
                        If Format(calc_code(x), "00000") = Format(CInt(Code), "00000") Then
                            registered = True
                        Else
                            x = "GaldeRia"
                            If Format(calc_code(x), "00000") = Format(CInt(Code), "00000") Then
                                registered = True
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' On success the encoded trial date in Parameter1 is cleared, the register and purchase
        ' menu items are hidden, and option_e is set to "0", the counterpart of the "1" that
        ' check_exp_date writes on expiry.
        If registered Then
            regName = ID
            regCode = Code
            'hide registration options from the menu if registered
            MainForm.mnuRegister.Visible = False
            MainForm.mnuPurchase.Visible = False
            result = WriteINI("Main", "Parameter1", "", INIfile)
            ' change registry value
            regKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\AutoFile")
            If Not (regKey Is Nothing) Then
                regKey.SetValue("option_e", "0")
            End If
        End If

    End Sub

    Public Sub check_exp_date()

        ' rules:  14 days after 1st run.
        ' the code below sets a 14 day trial starting with whatever date a blank config file encounters, after that the program expires unless registered.

        Dim j As Integer
        Dim m As Integer
        Dim y As Integer
        Dim regKey As RegistryKey

        ' A registered copy has no trial date to check.
        If registered Then Exit Sub

        fExpDate = date_decode(ReadINI("Main", "Parameter1", "", INIfile))
        If fExpDate = "" Then
            ' Month lengths ignore leap years. From day 25 of month 1, j = 39 > 31, so m = 2 and j
            ' = 8, stored encoded as 02/08/<year>; from day 20 of month 12, m becomes 13 and then
            ' 1 of the next year.
            Dim monthend() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
            j = DateAndTime.Day(Now) + 14
            If j > monthend(Month(Now) - 1) Then
                m = Month(Now) + 1
                j = j - monthend(Month(Now) - 1)
            Else
                m = Month(Now)
            End If

            y = Year(Now)
            If m = 13 Then
                m = 1
                y = y + 1
            End If
            fExpDate = Format(m, "00") & "/" & Format(j, "00") & "/" & Format(y, "0000")
            result = WriteINI("Main", "Parameter1", date_encode(fExpDate), INIfile)

        Else
            ' For "02/08/" followed by the year, the first / is at 3 and the last at 6, so m = 2,
            ' and Mid from 4 for 3 characters gives "08/", which Val reads as 8.
            m = Val(Left(fExpDate, InStr(fExpDate, "/") - 1))
            j = Val(Mid(fExpDate, InStr(fExpDate, "/") + 1, InStrRev(fExpDate, "/") - InStr(fExpDate, "/")))
            expired = 1
            ' Still in the trial when the stored month is the current one and its day has not yet
            ' passed.
            If m = Month(Now) And j >= DateAndTime.Day(Now) Then
                expired = 0
            ElseIf m > 1 And m = Month(Now) + 1 And j <= DateAndTime.Day(Now) Then
                expired = 0
            ElseIf m = 1 And Month(Now) = 12 And j <= DateAndTime.Day(Now) Then
                expired = 0
            End If
            ' On expiry option_e becomes "1", the splash is hidden, the message is shown and the
            ' register dialog opens modally; the code continues after it either way.
            If expired = 1 Then
                regKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\AutoFile")
                If Not (regKey Is Nothing) Then
                    regKey.SetValue("option_e", "1")
                End If
                frmSplash.Hide()
                result = MsgBox("AutoFile Plus trial period exceeded." & CR & CR & "Please visit www.vendor.example to purchase." & CR & CR & "After purchasing, enter the registration code provided" & CR & "to unlock the full version.", MsgBoxStyle.OkOnly, "AutoFile Plus - Expired")
                frmRegister.ShowDialog()
            End If
        End If

        ' The title marks the evaluation copy whenever registration has not succeeded, including
        ' after the register dialog closes.
        If Not registered Then
            MainForm.Text = "AutoFile Plus - PC Companion (Evaluation Version)"
        End If

    End Sub

End Module
