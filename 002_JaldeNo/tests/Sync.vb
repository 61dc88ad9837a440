Imports System.IO
Imports System.Threading
Imports Microsoft.Win32
Imports Mono.Data.Sqlite
Imports JaldeNo

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs JaldeNo's routines on one UI thread with a message loop, as Windows Forms
''' needs (MainForm's default instance, which Module1 writes to, belongs to that thread), and
''' answers message boxes from a timer on that thread: OnMessage runs first, then the first button
''' is clicked. Each test starts from Prepare: the PC's AutoFilePlus.mdb in HOME\AutoFile\, the
''' handheld folder JALDENO_DEVICE with its \Program Files\AutoFile\AutoFilePlus.sdf, and the
''' registry values JaldeNo reads, as AutoFilePlus and its Windows Mobile setup leave them.
''' </summary>
Friend Module Sync
    Public ReadOnly Messages As New List(Of String)
    Public OnMessage As Action
    Public ReadOnly Home As String = Environment.GetEnvironmentVariable("HOME")
    Public ReadOnly Device As String = Environment.GetEnvironmentVariable("JALDENO_DEVICE")
    Public ReadOnly PcDb As String = Path.Combine(Home, "AutoFile", "AutoFilePlus.mdb")
    Public ReadOnly DeviceDb As String = Path.Combine(Device, "Program Files", "AutoFile", "AutoFilePlus.sdf")
    Private host As Control
    Private WithEvents answerer As Windows.Forms.Timer
    Private busy As Boolean

    Private Sub StartThread()
        ' test.runsettings gives the test process its own HOME (Mono's registry); it starts empty.
        If Not Home.EndsWith("jaldeno-tests") Then Throw New InvalidOperationException("run through test.runsettings")
        If Directory.Exists(Home) Then Directory.Delete(Home, True)
        Directory.CreateDirectory(Home)
        Dim ready As New ManualResetEventSlim()
        Dim t As New Thread(Sub()
                                host = New Control()
                                host.CreateControl()
                                answerer = New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.Wait()
    End Sub

    ''' <summary>
    ''' Fresh databases: the PC's and the handheld's are copies of AutoFilePlus_full.mdb or
    ''' AutoFilePlus_empty.mdb, which AutoFilePlus's build puts in the output (deviceSource Nothing:
    ''' no handheld connected). HKCU
    ''' Software\QuareNo\AutoFile gets data_path (as AutoFilePlus writes it), install_type WM and
    ''' sync_mode.
    ''' </summary>
    Friend Sub Prepare(ByVal mode As String, ByVal pcSource As String, ByVal deviceSource As String)
        If host Is Nothing Then StartThread()
        Messages.Clear()
        OnMessage = Nothing
        For Each d As String In {Path.GetDirectoryName(PcDb), Device}
            If Directory.Exists(d) Then Directory.Delete(d, True)
        Next
        Directory.CreateDirectory(Path.GetDirectoryName(PcDb))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pcSource), PcDb)
        If deviceSource IsNot Nothing Then
            Directory.CreateDirectory(Path.GetDirectoryName(DeviceDb))
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, deviceSource), DeviceDb)
        End If
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\AutoFile")
        key.SetValue("data_path", Home & "\AutoFile\")
        key.SetValue("install_type", "WM")
        key.SetValue("sync_mode", mode)
    End Sub

    ''' <summary>
    ''' Runs Autofile_Sync on the UI thread as MainForm_Shown does, from the registry's data_path,
    ''' and returns what it added to MainForm's log.
    ''' </summary>
    Friend Function AutoFile() As String
        Dim log As String = Nothing
        Run(Sub()
                Dim f As MainForm = Global.My.MyProject.Forms.MainForm
                f.txtLog.Text = ""
                pc_data_path = CStr(Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile").GetValue("data_path", ""))
                pc_db = "AutoFilePlus.mdb"
                Autofile_Sync()
                log = f.txtLog.Text
            End Sub)
        Return log
    End Function

    ''' <summary>Runs action on the UI thread and rethrows what it throws.</summary>
    Public Sub Run(ByVal action As Action)
        Dim err As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            err = ex
                        End Try
                    End Sub)
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>Runs sql on a database file (PcDb or DeviceDb); returns its rows, values joined by "|".</summary>
    Friend Function Query(ByVal db As String, ByVal sql As String) As List(Of String)
        Query = New List(Of String)
        Using con As New SqliteConnection("Data Source=" & db), cmd As New SqliteCommand(sql, con)
            con.Open()
            Using r As SqliteDataReader = cmd.ExecuteReader()
                While r.Read()
                    Dim values(r.FieldCount - 1) As Object
                    r.GetValues(values)
                    Query.Add(String.Join("|", values))
                End While
            End Using
        End Using
    End Function

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        If busy Then Return
        busy = True
        Try
            For Each f As Form In New ArrayList(Application.OpenForms)
                If f.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    If OnMessage IsNot Nothing Then OnMessage()
                    f.Controls.OfType(Of Button)().First().PerformClick()
                End If
            Next
        Finally
            busy = False
        End Try
    End Sub
End Module
