Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program as its Main does, on one long-lived STA thread that every WinForms call of the
''' test run goes through. A timer on that thread reads and closes each message box.
''' </summary>
Public Class ProgramRun
    Implements IDisposable

    Private ReadOnly jobs As New BlockingCollection(Of Action)
    Private ReadOnly shown As New ManualResetEventSlim
    Private ReadOnly exited As New ManualResetEventSlim(True)
    Private ReadOnly closedBoxes As New HashSet(Of Form)
    Private ReadOnly messages As New BlockingCollection(Of String)
    Public Form As Form1

    Public Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", IO.Path.Combine(IO.Path.GetTempPath(), "dms-tests-" & Process.GetCurrentProcess.Id))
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
                     ' The default instance that OnCreateMainForm hands to the program.
                     Form = Global.DailyMotionSearch.My.MyProject.Forms.Form1
                     AddHandler Form.Shown, Sub() shown.Set()
                     Global.DailyMotionSearch.My.MyApplication.Main(New String() {})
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
        OnUi(Sub() control.GetType.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType}, Nothing).Invoke(control, {e}))
    End Sub

    ''' <summary>The text of the next message box, waiting for it to show.</summary>
    Public Function NextMessage() As String
        Dim text As String = Nothing
        If Not messages.TryTake(text, 60000) Then Throw New TimeoutException("no message box was shown")
        Return text
    End Function

    Public Sub ForgetMessages()
        Dim text As String = Nothing
        While messages.TryTake(text)
        End While
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType.Name <> "MessageBoxForm" OrElse Not closedBoxes.Add(box) Then Continue For
            messages.Add(CStr(box.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
            box.BeginInvoke(New Action(AddressOf box.Close))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not exited.IsSet Then [Exit]()
        jobs.CompleteAdding()
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramRun)
End Class
