Imports System.IO
Imports SystemFibonacciFX.SystemFXDataSetTableAdapters

''' <summary>Jobs 18, 19 and 20: the help menu, Connect and error reports, through TransmissionForm.</summary>
Public Class LicenceTests

    ''' <summary>
    ''' Shorthand for the project's default forms, which live on the program's thread.
    ''' </summary>
    Private Function Forms() As Global.SystemFibonacciFX.My.MyProject.MyForms
        Return Global.SystemFibonacciFX.My.MyProject.Forms
    End Function

    ''' <summary>Waits for the transmission to end with this message and its Ok button.</summary>
    Private Function Answered(ByVal message As String) As TransmissionForm
        ' Polls on the program's thread for up to 30 seconds. The form counts only once its
        ' message matches and its button group is visible, which is how the end of a transmission
        ' shows.
        Return WaitFor(Function() Ui(Function()
                                         Dim form As TransmissionForm = OpenForm(Of TransmissionForm)()
                                         If form IsNot Nothing AndAlso form.lblMsg.Text = message AndAlso form.GroupButtons.Visible Then Return form
                                         Return Nothing
                                     End Function))
    End Function

    ''' <summary>The message the email stand-in keeps after those there were.</summary>
    Private Function NewMessage(ByVal before As Integer) As String
        ' Waits until the outbox holds more files than before, then reads the file whose name
        ' sorts last as the newest message.
        Dim files() As String = WaitFor(Function() If(Directory.GetFiles(Outbox).Length > before, Directory.GetFiles(Outbox), Nothing))
        Return File.ReadAllText(files.OrderBy(Function(f) f).Last())
    End Function

    ''' <summary>
    ''' Clicks the menu item on the program's thread, then fills the first TextBox of the dialog
    ''' with this title and clicks the named button. WithDialog returns only when the click's work
    ''' has ended.
    ''' </summary>
    Private Sub Ask(ByVal item As Func(Of Main, ToolStripItem), ByVal title As String, ByVal text As String, ByVal button As String)
        Program.WithDialog(Sub() item(MainForm).PerformClick(), title,
                           Sub(box) Ui(Sub()
                                           Program.Find(Of TextBox)(box).Text = text
                                           Program.Click(box, button)
                                       End Sub))
    End Sub

    <Fact>
    Public Sub ConnectAsksTheLicenceServiceAgainAndIsRefused()
        Program.Start()
        ' Setting five days left lets the test see that Connect replaced them with the refusal's
        ' 0.
        ProdStatus.StatusInfo.DaysLeft = 5
        Ui(Sub() MainForm.tsBtnConnect.PerformClick())
        WaitFor(Function() Ui(Function() OpenForm(Of TransmissionForm)() Is Nothing))
        Assert.Equal(0, ProdStatus.StatusInfo.DaysLeft)
        Dim setup As New SystemFXDataSet.SysSetupDataTable
        ' The refusal is also stored: the first SysSetup row keeps DVal "0".
        Call New SysSetupTableAdapter().Fill(setup)
        Assert.Equal("0", setup(0).DVal)
        Assert.Contains("no usage days", Ui(Function() Forms.DialogError.lblError.Text))
        Program.CloseError()
    End Sub

    <Fact>
    Public Sub FeedbackReachesTheEmailServiceUnlessItIsCancelled()
        Program.Start()
        ' With NewSetup False, closing the transmission form does not go on to ask for the user's
        ' name.
        NewSetup = False
        ' Counting the outbox first lets NewMessage pick out only the message this test sends.
        Dim before As Integer = Directory.GetFiles(Outbox).Length
        Ask(Function(m) m.FeedbackAndQuestionsToolStripMenuItem, "Feedback and Questions", "How are the fans drawn?", "OK")
        Dim transmission As TransmissionForm = Answered("Your Email has been sent")
        Dim message As String = NewMessage(before)
        Assert.Contains("Subject: Feedback and Questions", message)
        Assert.Contains("How are the fans drawn?", message)
        Ui(Sub() Program.Click(transmission, "Ok"))
        ' Ok disposes the transmission form rather than only hiding it.
        Assert.True(Ui(Function() transmission.IsDisposed))
        ' Cancel in the feedback dialog sends nothing: no transmission form opens, and the outbox
        ' holds only the first message.
        Ask(Function(m) m.FeedbackAndQuestionsToolStripMenuItem, "Feedback and Questions", "Never mind", "Cancel")
        Assert.Null(Ui(Function() OpenForm(Of TransmissionForm)()))
        Assert.Equal(before + 1, Directory.GetFiles(Outbox).Length)
    End Sub

    <Fact>
    Public Sub WithoutAConnectionTheFormOffersTryAgainAndCancel()
        Program.Start()
        NewSetup = False
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1")
        Ask(Function(m) m.FeedbackAndQuestionsToolStripMenuItem, "Feedback and Questions", "Is anyone there?", "OK")
        Dim transmission As TransmissionForm = Answered("No Internet Connection")
        Net.WebRequest.DefaultWebProxy = proxy
        Dim before As Integer = Directory.GetFiles(Outbox).Length
        Ui(Sub() Program.Click(transmission, "Try Again"))
        Answered("Your Email has been sent")
        Assert.Contains("Is anyone there?", NewMessage(before))
        Ui(Sub() Program.Click(transmission, "Ok"))
        ' A second failure checks the other way out: Cancel disposes the form without sending.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1")
        Ask(Function(m) m.FeedbackAndQuestionsToolStripMenuItem, "Feedback and Questions", "Hello?", "OK")
        transmission = Answered("No Internet Connection")
        Net.WebRequest.DefaultWebProxy = proxy
        Ui(Sub() Program.Click(transmission, "Cancel"))
        Assert.True(Ui(Function() transmission.IsDisposed))
    End Sub

    <Fact>
    Public Sub AReportedErrorCanBeSentAsAnErrorReport()
        Program.Start()
        NewSetup = False
        ' ReportError runs on the program's thread and shows DialogError with the place and the
        ' exception's message.
        Ui(Sub() ReportError("Test DrawChart", New InvalidOperationException("The chart failed")))
        Dim dialog As DialogError = Ui(Function() OpenForm(Of DialogError)())
        Assert.Contains("The chart failed", Ui(Function() dialog.lblError.Text))
        Dim before As Integer = Directory.GetFiles(Outbox).Length
        ' Sending the report hides DialogError and mails the place and message under the subject
        ' Error report.
        Ui(Sub() Program.Click(dialog, "Send Error Report"))
        Dim transmission As TransmissionForm = Answered("Error report has been sent")
        Dim message As String = NewMessage(before)
        Assert.Contains("Subject: Error report", message)
        Assert.Contains("Test DrawChart", message)
        Assert.Contains("The chart failed", message)
        Assert.False(Ui(Function() dialog.Visible))
        Ui(Sub() Program.Click(transmission, "Ok"))
    End Sub

    <Fact>
    Public Sub UserNameAboutAndUpgrade()
        Program.Start()
        ' Three days left is what About shows later, and it is few enough that closing a new
        ' setup's transmission also shows About.
        ProdStatus.StatusInfo.DaysLeft = 3
        Ui(Sub() MainForm.Authorize())
        ' The name is kept both in StatusInfo and in the first SysSetup row.
        Ask(Function(m) m.SelectUserNameTSM, "User Name", "Ada", "OK")
        Assert.Equal("Ada", ProdStatus.StatusInfo.UserName)
        Dim setup As New SystemFXDataSet.SysSetupDataTable
        Call New SysSetupTableAdapter().Fill(setup)
        Assert.Equal("Ada", setup(0).UserName)
        ' About is found by its title. Its info label shows the name and the days left before OK
        ' closes it.
        Program.WithDialog(Sub() MainForm.AboutToolStripMenuItem.PerformClick(), "About System Fibonacci FX",
                           Sub(about) Ui(Sub()
                                             Assert.Contains("User: Ada", CType(about, About).lblInfo.Text)
                                             Assert.Contains("Usage days left: 3", CType(about, About).lblInfo.Text)
                                             Program.Click(about, "OK")
                                         End Sub))
        ' Upgrade registers the product by email. After a new setup, closing the form asks the user's
        ' name, and with few usage days left it shows About.
        NewSetup = True
        Dim before As Integer = Directory.GetFiles(Outbox).Length
        ' Upgrade is shown in the menu. Clicking it sends an email that carries the HDSN from
        ' StatusInfo.
        Assert.True(Ui(Function() MainForm.UpgradeToolStripMenuItem.Available))
        Ui(Sub() MainForm.UpgradeToolStripMenuItem.PerformClick())
        Dim transmission As TransmissionForm = Answered("Your Email has been sent")
        Assert.Contains("HDSN:" & ProdStatus.StatusInfo.HDSN, NewMessage(before))
        ' Ok on the transmission opens User Name, and OK there opens About. Each dialog is
        ' therefore answered inside the WithDialog of the click that opens it.
        Program.WithDialog(Sub() Program.Click(transmission, "Ok"), "User Name",
                           Sub(box)
                               Ui(Sub() Program.Find(Of TextBox)(box).Text = "Grace")
                               Program.WithDialog(Sub() Program.Click(box, "OK"), "About System Fibonacci FX", Sub(about) Ui(Sub() Program.Click(about, "OK")))
                           End Sub)
        Assert.Equal("Grace", ProdStatus.StatusInfo.UserName)
        ' Answering the name ends the new setup, so NewSetup is False again.
        Assert.False(NewSetup)

        ' Home Page hands the site to the desktop's opener, here one of the test's own on the PATH.
        Dim opener As String = Path.Combine(Folder, "opener")
        Dim opened As String = Path.Combine(opener, "opened")
        Directory.CreateDirectory(opener)
        File.WriteAllText(Path.Combine(opener, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & ".new"" && mv """ & opened & ".new"" """ & opened & """" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(opener, "xdg-open")).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Its folder goes first on PATH so it is found before any system opener. Finally puts PATH
        ' back even when an assertion fails.
        Environment.SetEnvironmentVariable("PATH", opener & ":" & searchPath)
        Try
            Ui(Sub() MainForm.HomePageToolStripMenuItem.PerformClick())
            WaitFor(Function() File.Exists(opened))
            Assert.Equal("http://www.belvirio.com/", File.ReadAllText(opened).Trim())
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
    End Sub

End Class
