' Stands in for winmobile_desktop.exe, the desktop installer of AutoFile's Windows Mobile software
' that AutoFilePlus's setup_install_type runs. It installs the handheld side into the device
' folder named by JALDENO_DEVICE (see stubs/Handheld/RAPI.vb): \Program Files\AutoFile\ with an
' empty AutoFilePlus.sdf, made from 001_AutoFilePlus/src/Database/schema.sql (embedded at build),
' and the install log \Installer.txt. A database already there is kept.
Imports System.IO
Imports Mono.Data.Sqlite

Module Program

    Function Main() As Integer
        Dim device As String = Environment.GetEnvironmentVariable("JALDENO_DEVICE")
        If device = "" OrElse Not Directory.Exists(device) Then
            MsgBox("No handheld is connected. Connect it and run the installation again.", MsgBoxStyle.OkOnly, "AutoFile Handheld Setup")
            Return 1
        End If

        Dim folder As String = Path.Combine(device, "Program Files", "AutoFile")
        Dim db As String = Path.Combine(folder, "AutoFilePlus.sdf")
        Directory.CreateDirectory(folder)
        If Not File.Exists(db) Then
            Using con As New SqliteConnection("Data Source=" & db), schema As New StreamReader(Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("schema.sql"))
                con.Open()
                Using cmd As New SqliteCommand(schema.ReadToEnd(), con)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End If
        File.WriteAllText(Path.Combine(device, "Installer.txt"), "AutoFile installed to \Program Files\AutoFile\ on " & Now.ToString("yyyy-MM-dd HH:mm") & vbCrLf)
        Return 0
    End Function

End Module
