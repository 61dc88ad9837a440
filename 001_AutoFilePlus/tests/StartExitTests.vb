Imports System.Diagnostics
Imports Mono.Data.Sqlite
Imports AutoFilePlus

''' <summary>
''' What AutoFilePlus does only when it starts or ends, which the shared in-process program cannot
''' repeat: AutoFilePlus.exe runs as a child process with its own HOME, as a returning user whose
''' data folder already holds the sample database, and xdotool answers its windows.
''' </summary>
Public Class StartExitTests
    Implements IDisposable

    Private ReadOnly exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AutoFilePlus.exe")
    Private home As String
    Private child As Process
    Private before As String()

    <Fact>
    Public Sub StartupPasswordEndsTheProgramAfterTwoWrongOnesAndLetsTheRightOneIn()
        Prepare("password", "INSERT INTO AutoFilePrefs VALUES (0,0,'password',@p0)", "s3cret")
        Launch()
        Press(Find("Configuration$"), "Return")
        ' The trial notice comes up over the first prompt.
        Click("^&Continue$")
        For i As Integer = 1 To 2
            Password("wrong")
            Press(Find("^Password Incorrect$"), "Return")
        Next
        Assert.True(child.WaitForExit(15000))
        Launch()
        Click("^&Continue$")
        Password("s3cret")
        Find("PC Companion")
    End Sub

    <Fact>
    Public Sub ServicesDueListsTheRemindersDueByDistanceOrDate()
        ' The sample vehicle is at 22500 miles: reminders up to 300 miles or 14 days ahead are due.
        Prepare("due", "INSERT INTO AutoFileSRem VALUES (0,0,'20250104093015p~022800brake check','Brake Check','',22800)," &
                " (0,0,'20250104093015p~000000inspection','Inspection',@p0,0), (0,0,'20250104093015p~000000alignment','Alignment',@p1,0)",
                Date.Today.AddDays(14).ToString("yyyyMMdd"), Date.Today.AddDays(15).ToString("yyyyMMdd"))
        Launch()
        Press(Find("Configuration$"), "Return")
        Find("^AutoFile - Services Due$")
        ' Mono names the list's window after its text.
        Dim list As String = Xdo("getwindowname " & Find("Brake Check"))
        Assert.Contains("Family Sedan" & vbTab & "Brake Check", list)
        Assert.Contains("Family Sedan" & vbTab & "Inspection", list)
        Assert.DoesNotContain("Alignment", list)
        Assert.DoesNotContain("Oil Change", list)
    End Sub

    <Fact>
    Public Sub FileExitWithARecordOpenAsksThenKeepsTheWindowPositionAndLastVehicle()
        Prepare("exit", "")
        Launch()
        Press(Find("Configuration$"), "Return")
        Click("^&Continue$")
        Dim w As String = Find("PC Companion")
        ' The toolbar's Add opens a new fuel record.
        Click("^ToolStrip1$", 34, 10)
        Xdo("windowmove --sync " & w & " 120 90")
        ' Yes goes back to the record: the program stays, and asks again while the record is open.
        Press(w, "alt+f x")
        Press(Find("^Changes Not Saved$"), "y")
        Threading.Thread.Sleep(1000)
        Assert.False(child.HasExited)
        ' With no window manager, Mono's menu takes Alt+F again only after a click on it.
        Click("PC Companion", 28, 10)
        Press(w, "x")
        Press(Find("^Changes Not Saved$"), "n")
        Assert.True(child.WaitForExit(15000))
        Dim ini As String = IO.Path.Combine(home, "AutoFile", "autofileplus.ini")
        Assert.Equal("120", ReadINI("Form", "Left", "", ini))
        Assert.Equal("90", ReadINI("Form", "Top", "", ini))
        Assert.Equal("Family Sedan", Db("SELECT PrefStr FROM AutoFilePrefs WHERE [Key]='last_vehicle'"))
        ' The next start puts the window back there.
        Launch()
        Click("^&Continue$")
        Assert.Contains("X=120" & vbLf & "Y=90" & vbLf, Xdo("getwindowgeometry --shell " & Find("PC Companion")))
    End Sub

    <Fact>
    Public Sub FirstRunWithTheOldVersionsDataImportsItAndShowsItsVehicle()
        ' A copy of the program with the older version's files beside it, and a data folder without
        ' a database; the import dialog opens on the file it last named (kept in the INI file),
        ' the copy of AutoFileVeh.cdb that the first run puts in the data folder.
        Prepare("import", "")
        IO.File.Delete(IO.Path.Combine(home, "AutoFile", "AutoFilePlus.mdb"))
        Dim app As String = IO.Path.Combine(home, "app")
        IO.Directory.CreateDirectory(app)
        For Each f As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(exe))
            IO.File.Copy(f, IO.Path.Combine(app, IO.Path.GetFileName(f)))
        Next
        WriteOldVersionData(app)
        IO.File.WriteAllText(IO.Path.Combine(home, "AutoFile", "autofileplus.ini"), "[Main]" & vbLf & "ImportFile=" & IO.Path.Combine(home, "AutoFile", "AutoFileVeh.cdb") & vbLf)
        Launch(IO.Path.Combine(app, "AutoFilePlus.exe"))
        Press(Find("Configuration$"), "Return")
        Press(Find("^AutoFile - Import Data$"), "y")
        Click("^&Continue$")
        Click("^&Import$")
        Press(Find("^Import$"), "Return")
        ' The main window takes File > Exit at once: no message stands in front of it.
        Press(Find("PC Companion"), "alt+f x")
        Assert.True(child.WaitForExit(15000))
        Assert.Equal("Test Old Car", Db("SELECT PrefStr FROM AutoFilePrefs WHERE [Key]='last_vehicle'"))
        Assert.Equal("Old fuel", Db("SELECT Notes FROM AutoFileFuel"))
    End Sub

    ' A data folder of the sample database, changed by sql, under this test's own HOME.
    Private Sub Prepare(ByVal name As String, ByVal sql As String, ByVal ParamArray values() As Object)
        home = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "startexit-" & name)
        If IO.Directory.Exists(home) Then IO.Directory.Delete(home, True)
        IO.Directory.CreateDirectory(IO.Path.Combine(home, "AutoFile"))
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(exe), "AutoFilePlus_full.mdb"), IO.Path.Combine(home, "AutoFile", "AutoFilePlus.mdb"))
        If sql <> "" Then Db(sql, values)
    End Sub

    Private Function Db(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using c As New SqliteConnection("Data Source=" & IO.Path.Combine(home, "AutoFile", "AutoFilePlus.mdb"))
            c.Open()
            Using cmd As New SqliteCommand(sql, c)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' Starts AutoFilePlus.exe (or program) under this test's HOME; Find waits for its windows.
    Private Sub Launch(Optional ByVal program As String = Nothing)
        before = Xdo("search --name .").Split(CChar(vbLf))
        Dim si As New ProcessStartInfo("mono", """" & If(program, exe) & """") With {.UseShellExecute = False}
        si.EnvironmentVariables("HOME") = home
        si.EnvironmentVariables("MONO_IOMAP") = "all"
        child = Process.Start(si)
    End Sub

    ' The child's shown windows whose names match the pattern; windows there before it started
    ' (the shared in-process program's) are passed over.
    Private Function Shown(ByVal pattern As String) As IEnumerable(Of String)
        Return Xdo("search --onlyvisible --name """ & pattern & """").Split(CChar(vbLf)).Where(Function(w) w <> "" AndAlso Not before.Contains(w))
    End Function

    Private Function Find(ByVal pattern As String) As String
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do
            Dim w As String = Shown(pattern).FirstOrDefault()
            If w IsNot Nothing Then Return w
            Assert.False(child.HasExited, "AutoFilePlus ended before showing " & pattern)
            Assert.True(sw.ElapsedMilliseconds < 30000, "AutoFilePlus showed no " & pattern)
            Threading.Thread.Sleep(200)
        Loop
    End Function

    ' Buttons are clicked: when a key with Alt closes a window, the release of Alt can reach another
    ' program's window, and the child then takes later keys as Alt+key.
    Private Sub Click(ByVal pattern As String, Optional ByVal x As Integer = 5, Optional ByVal y As Integer = 5)
        Xdo("mousemove --window " & Find(pattern) & " " & x & " " & y & " click 1")
    End Sub

    Private Sub Press(ByVal w As String, ByVal keys As String)
        Xdo("windowraise " & w & " windowfocus --sync " & w & " key --delay 300 " & keys)
    End Sub

    ' The box takes keys only once clicked: its focus is not given back after the trial notice.
    Private Sub Password(ByVal text As String)
        Dim w As String = Find("Enter Password$")
        Xdo("windowraise " & w & " mousemove --window " & w & " 180 20 click 1 type " & text)
        Press(w, "Return")
    End Sub

    Private Function Xdo(ByVal args As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        If Not p.WaitForExit(15000) Then p.Kill()
        Return p.StandardOutput.ReadToEnd().Trim()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If child IsNot Nothing AndAlso Not child.HasExited Then child.Kill() : child.WaitForExit()
    End Sub
End Class
