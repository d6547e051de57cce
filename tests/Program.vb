Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports Services

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as a user starts it, on a thread of its own, against a database and the
''' stand-in services of the tests. The tests act on it through Ui, on that thread.
''' </summary>
Public Module Program

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "sfx-tests-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Outbox As String = Path.Combine(Folder, "outbox")
    Private parent As Form
    Private programThread As Thread
    Private ReadOnly startAgain As New AutoResetEvent(False)
    Private servicesStarted As Boolean

    ''' <summary>Starts the stand-ins once, and the program when it is not running.</summary>
    Public Sub Start()
        If Not servicesStarted Then
            Directory.CreateDirectory(Folder)
            Global.SystemFibonacciFX.My.MySettings.Default("SystemFXConnectionString") = "Data Source=" & Path.Combine(Folder, "SystemFX.db")
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            Dim services As New StandInServer(port, Outbox)
            services.Start()
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
            Dim odbc As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "odbc"))
            Environment.SetEnvironmentVariable("ODBCSYSINI", odbc)
            servicesStarted = True
        End If
        If parent IsNot Nothing AndAlso Not parent.IsDisposed Then Return
        ProdStatus.StatusInfo.ServerAnswer = Nothing
        If programThread Is Nothing Then
            ' The program runs on one thread for all tests: Mono's WinForms posts to the thread it first ran on.
            programThread = New Thread(Sub()
                                           Do
                                               GetType(Main).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
                                               startAgain.WaitOne()
                                           Loop
                                       End Sub)
            programThread.IsBackground = True
            programThread.SetApartmentState(ApartmentState.STA)
            programThread.Start()
        Else
            startAgain.Set()
        End If
        parent = WaitFor(Function() OpenForm(Of frmParent)())
        ' The start ends with the free-trial check, which the licence stand-in refuses.
        WaitFor(Function() ProdStatus.StatusInfo.ServerAnswer IsNot Nothing AndAlso Ui(Function() OpenForm(Of TransmissionForm)() Is Nothing))
    End Sub

    ''' <summary>Closes the program and starts it again.</summary>
    Public Sub Restart()
        Ui(Sub() parent.Close())
        WaitFor(Function() parent.IsDisposed)
        Start()
    End Sub

    ''' <summary>The open form of this type, or Nothing; it can be called from any thread.</summary>
    Public Function OpenForm(Of T As Form)() As T
        Try
            Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) Not f.IsDisposed AndAlso f.Visible)
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
    End Function

    ''' <summary>The open form with this title, or Nothing.</summary>
    Public Function OpenForm(ByVal title As String) As Form
        Try
            Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not f.IsDisposed AndAlso f.Visible AndAlso f.Text = title)
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
    End Function

    ''' <summary>Waits up to 30 seconds for a value that is not Nothing or False.</summary>
    Public Function WaitFor(Of T)(ByVal value As Func(Of T)) As T
        Dim until As Date = Date.Now.AddSeconds(30)
        Do
            Dim result As T = value()
            If result IsNot Nothing AndAlso Not result.Equals(False) Then Return result
            If Date.Now > until Then Throw New TimeoutException("The program did not get there")
            Thread.Sleep(50)
        Loop
    End Function

    ''' <summary>Runs on the program's thread, where its default forms (Main, DialogError ...) live.</summary>
    Public Function Ui(Of T)(ByVal work As Func(Of T)) As T
        Return CType(parent.Invoke(work), T)
    End Function

    Public Sub Ui(ByVal work As Action)
        parent.Invoke(work)
    End Sub

    ''' <summary>The program's Main, on the program's thread (elsewhere it would be another Main).</summary>
    Public ReadOnly Property MainForm() As Main
        Get
            If Thread.CurrentThread IsNot programThread Then Throw New InvalidOperationException("Main is used on the program's thread, through Ui")
            Return Global.SystemFibonacciFX.My.MyProject.Forms.Main
        End Get
    End Property

    ''' <summary>
    ''' Starts the work on the program's thread, where it opens a dialog with this title; the answer
    ''' then acts on the dialog from the test (through Ui, or WithDialog for a dialog it opens).
    ''' Returns when the work is over.
    ''' </summary>
    Public Sub WithDialog(ByVal work As Action, ByVal title As String, ByVal answer As Action(Of Form))
        WithDialog(work, Function() OpenForm(title), answer)
    End Sub

    Public Sub WithDialog(Of T As Form)(ByVal work As Action, ByVal answer As Action(Of T))
        WithDialog(work, Function() OpenForm(Of T)(), Sub(dialog) answer(CType(dialog, T)))
    End Sub

    Private Sub WithDialog(ByVal work As Action, ByVal find As Func(Of Form), ByVal answer As Action(Of Form))
        Dim running As IAsyncResult = parent.BeginInvoke(work)
        answer(WaitFor(Function() Ui(find)))
        If Not running.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("The work did not end")
        parent.EndInvoke(running)
    End Sub

    ''' <summary>Closes the message box with this title, on the program's thread.</summary>
    Public Sub Answer(ByVal work As Action, ByVal title As String)
        WithDialog(work, title, Sub(box) Ui(Sub() Click(box, "OK")))
    End Sub

    ''' <summary>Gives the file dialog with this title a path, and clicks its button.</summary>
    Public Sub ChooseFile(ByVal work As Action, ByVal title As String, ByVal button As String, ByVal path As String)
        WithDialog(work, title, Sub(dialog) Ui(Sub()
                                                   dialog.Controls.OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = path
                                                   Click(dialog, button)
                                               End Sub))
    End Sub

    ''' <summary>Closes the error that ReportError showed, as the user does: left open, it covers the chart.</summary>
    Public Sub CloseError()
        Ui(Sub() Click(Global.SystemFibonacciFX.My.MyProject.Forms.DialogError, "Close"))
    End Sub

    ''' <summary>Clicks the dialog's button with this text.</summary>
    Public Sub Click(ByVal dialog As Control, ByVal text As String)
        Find(Of Button)(dialog, text).PerformClick()
    End Sub

    ''' <summary>The first control of the type inside the parent, with this text unless it is Nothing.</summary>
    Public Function Find(Of T As Control)(ByVal parentControl As Control, Optional ByVal text As String = Nothing) As T
        For Each child As Control In parentControl.Controls
            If TypeOf child Is T AndAlso (text Is Nothing OrElse child.Text.Replace("&", "") = text) Then Return CType(child, T)
            Dim inner As T = Find(Of T)(child, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Presses a key in the form Main, through its key handling.</summary>
    Public Sub Key(ByVal pressed As Keys)
        Ui(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(MainForm, New Object() {New KeyEventArgs(pressed)}))
    End Sub

    ''' <summary>Raises a mouse event of the chart at a point, with the pointer moved there.</summary>
    Public Sub Mouse(ByVal name As String, ByVal location As Point)
        Ui(Sub()
               Dim surface As Control = MainForm.Surface
               Cursor.Position = surface.PointToScreen(location)
               Dim handler As MethodInfo = GetType(Control).GetMethod("OnMouse" & name, BindingFlags.Instance Or BindingFlags.NonPublic)
               handler.Invoke(surface, New Object() {New MouseEventArgs(MouseButtons.Left, 1, location.X, location.Y, 0)})
           End Sub)
    End Sub

End Module
