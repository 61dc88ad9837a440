Imports System.Threading
Imports AutoFilePlus

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs the program on one UI thread with a message loop, as Windows Forms needs, and
''' answers its modal dialogs from a timer on that thread: message boxes with the queued Answers
''' (else their first button), other forms through Handlers (by form type name).
''' The program is started once, as a new user would start it: HOME is a fresh folder, so Mono's
''' registry and My Documents are empty and the first run sets up the data folder.
''' </summary>
Friend Module Ui
    Public ReadOnly Answers As New Queue(Of String)
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Handlers As New Dictionary(Of String, Action(Of Form))
    Public ReadOnly Home As String = Environment.GetEnvironmentVariable("HOME")
    ''' <summary>How many of Messages the start showed.</summary>
    Public StartMessages As Integer
    Private host As Control
    Private WithEvents answerer As Windows.Forms.Timer
    Private busy As Boolean
    Private started As Boolean

    ' Started from Run, not from the module's constructor: the UI thread reads this module.
    Private Sub StartThread()
        ' test.runsettings gives the test process its own HOME; it starts empty.
        If Not Home.EndsWith("autofileplus-tests") Then Throw New InvalidOperationException("run through test.runsettings")
        If IO.Directory.Exists(Home) Then IO.Directory.Delete(Home, True)
        IO.Directory.CreateDirectory(Home)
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

    ''' <summary>Runs action on the UI thread and rethrows what it throws.</summary>
    Public Sub Run(ByVal action As Action)
        If host Is Nothing Then StartThread()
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

    ''' <summary>Lets the UI thread handle its messages (timers, painting) for ms milliseconds.</summary>
    Public Sub Pump(ByVal ms As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Starts the program once, from MainForm as My.Application does, and waits past the splash
    ''' screen (its timer shows the trial notice, which is continued).
    ''' </summary>
    ''' The program's default form instances (My.Forms) belong to the UI thread.
    Friend Function Main() As MainForm
        Dim f As MainForm = Nothing
        Run(Sub()
                f = Global.AutoFilePlus.My.MyProject.Forms.MainForm
                If Not started Then
                    started = True
                    Handlers("frmNag") = Sub(n) CType(n, frmNag).cmdContinue.PerformClick()
                    f.Show()
                    Pump(3500)
                    StartMessages = Messages.Count
                End If
            End Sub)
        Return f
    End Function

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        If busy Then Return
        busy = True
        Try
            For Each f As Form In New ArrayList(Application.OpenForms)
                If f.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                    Dim buttons As List(Of Button) = f.Controls.OfType(Of Button)().ToList()
                    Dim pick As Button = buttons(0)
                    If Answers.Count > 0 Then
                        Dim wanted As String = Answers.Dequeue()
                        pick = buttons.First(Function(b) b.Text.Replace("&", "") = wanted)
                    End If
                    pick.PerformClick()
                ElseIf f.Modal AndAlso f.Visible AndAlso Handlers.ContainsKey(f.GetType().Name) Then
                    Handlers(f.GetType().Name)(f)
                End If
            Next
        Finally
            busy = False
        End Try
    End Sub
End Module
