Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports DailyMotionSearch.My

''' <summary>
''' Runs the program as its Main does, on one long-lived STA thread that every WinForms call of the
''' test run goes through, against the API stand-in (stubs/ApiStub, pages of at most 5 videos).
''' A timer on that thread reads and closes each message box; a script in place of xdg-open
''' records what the program opens.
''' </summary>
Public Class ProgramRun
    Implements IDisposable

    Private ReadOnly jobs As New BlockingCollection(Of Action)
    Private ReadOnly shown As New ManualResetEventSlim
    Private ReadOnly exited As New ManualResetEventSlim(True)
    Private ReadOnly listed As New ManualResetEventSlim
    Private ReadOnly closedBoxes As New HashSet(Of Form)
    Private ReadOnly messages As New BlockingCollection(Of String)
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "dms-tests-" & Process.GetCurrentProcess.Id)
    Private ReadOnly stub As Process
    Public ReadOnly ApiUrl As String
    Private ReadOnly worker As ComponentModel.BackgroundWorker = GetType(Form1).Assembly.GetType("DailyMotionSearch.API").GetProperty("bgw", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
    Public Form As Form1

    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", folder)
        ' Without a sound device, Mono's SystemSounds keep a pool thread spinning for good.
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", "/usr/share/alsa/alsa.conf:" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "asound.conf"))
        File.WriteAllText(Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Path.Combine(folder, "opened") & """" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(folder, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        stub = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ApiStub.exe") & """ --max-limit 5") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ApiUrl = stub.StandardOutput.ReadLine()
        Dim ui As New Thread(Sub()
                                 For Each job As Action In jobs.GetConsumingEnumerable()
                                     job()
                                 Next
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Start()
    End Sub

    ''' <summary>Starts the program and returns once its main window has loaded and shown.</summary>
    Public Sub Start()
        shown.Reset()
        exited.Reset()
        jobs.Add(Sub()
                     Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                     AddHandler timer.Tick, AddressOf CloseMessageBoxes
                     timer.Start()
                     MySettings.Default("ApiUrl") = ApiUrl
                     ' The default instance that OnCreateMainForm hands to the program.
                     Form = MyProject.Forms.Form1
                     AddHandler Form.Shown, Sub() shown.Set()
                     AddHandler Form.ListView1.ItemSelectionChanged, Sub(s, e) If e.IsSelected Then listed.Set()
                     MyApplication.Main(New String() {})
                     timer.Dispose()
                     exited.Set()
                 End Sub)
        If Not shown.Wait(60000) Then Throw New TimeoutException("Form1 was not shown")
    End Sub

    ''' <summary>Closes the main window and waits until the program has ended.</summary>
    Public Sub [Exit]()
        OnUi(Sub() Form.Close())
        If Not exited.Wait(60000) Then Throw New TimeoutException("the program did not end")
    End Sub

    Public Function OnUi(Of T)(ByVal f As Func(Of T)) As T
        Return DirectCast(Form.Invoke(f), T)
    End Function

    Public Sub OnUi(ByVal a As Action)
        Form.Invoke(a)
    End Sub

    ''' <summary>Raises a control's event as the control itself would, e.g. "OnKeyUp".</summary>
    Public Sub Raise(ByVal control As Object, ByVal method As String, ByVal e As EventArgs)
        OnUi(Sub() control.GetType.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType}, Nothing).Invoke(control, {e}))
    End Sub

    ''' <summary>
    ''' Does what starts a request on the UI thread and waits until the results are listed (then
    ''' returns Nothing) or a message box shows (then returns its text).
    ''' </summary>
    Public Function Request(ByVal start As Action) As String
        listed.Reset()
        ForgetMessages()
        OnUi(start)
        Dim text As String = Nothing
        For i As Integer = 1 To 600
            If listed.Wait(50) Then Return Nothing
            If messages.TryTake(text, 50) Then
                ' A box that the request's worker thread showed closes on that thread; the next step
                ' waits until the worker is done with it, or their window calls can cross.
                While OnUi(Function() worker.IsBusy)
                    Thread.Sleep(20)
                End While
                Return text
            End If
        Next
        Throw New TimeoutException("neither results nor a message")
    End Function

    ''' <summary>Types the text into the Search box and clicks Go!, as a user would.</summary>
    Public Function Search(ByVal text As String) As String
        Return Request(Sub()
                           Form.TextBox1.Focus()
                           Form.TextBox1.Text = text
                           Form.Button1.PerformClick()
                       End Sub)
    End Function

    ''' <summary>The listed rows, each as its column texts.</summary>
    Public Function Rows() As List(Of String())
        Return OnUi(Function() Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray).ToList)
    End Function

    Public Function Titles() As List(Of String)
        Return Rows.Select(Function(r) r(0)).ToList
    End Function

    ''' <summary>The text of the next message box, waiting for it to show.</summary>
    Public Function NextMessage() As String
        Dim text As String = Nothing
        If Not messages.TryTake(text, 30000) Then Throw New TimeoutException("no message box was shown")
        Return text
    End Function

    Public Sub ForgetMessages()
        Dim text As String = Nothing
        While messages.TryTake(text)
        End While
    End Sub

    ''' <summary>What the program handed to xdg-open since the last call.</summary>
    Public Function Opened() As String()
        Dim file As String = Path.Combine(folder, "opened")
        For i As Integer = 1 To 100
            If IO.File.Exists(file) Then Exit For
            Thread.Sleep(50)
        Next
        If Not IO.File.Exists(file) Then Return {}
        Thread.Sleep(100)
        Dim lines As String() = IO.File.ReadAllLines(file)
        IO.File.Delete(file)
        Return lines
    End Function

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        Dim boxes As List(Of Form)
        Try
            boxes = Application.OpenForms.Cast(Of Form).ToList()
        Catch ex As InvalidOperationException
            Return ' A worker thread was adding its box; the next tick sees it.
        End Try
        For Each box As Form In boxes
            If box.GetType.Name <> "MessageBoxForm" OrElse Not closedBoxes.Add(box) Then Continue For
            messages.Add(CStr(box.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
            box.BeginInvoke(New Action(AddressOf box.Close))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not exited.IsSet Then [Exit]()
        jobs.CompleteAdding()
        stub.Kill()
        Directory.Delete(folder, True)
    End Sub
End Class

''' <summary>The jobs' tests, a few jobs a file, all against one run of the program.</summary>
Partial Public Class JobTests
    Implements IClassFixture(Of ProgramRun)
    Private ReadOnly run As ProgramRun

    Public Sub New(ByVal run As ProgramRun)
        Me.run = run
    End Sub
End Class
