' Runs one network transmission in a modal progress window: a trial or refresh registration
' through the SFX1001 web service, or a registration, error-report or feedback email.
' BeginTransmission labels the panel, starts the animation timer and launches BackgroundWorker1.
' DoWork performs the call and leaves its outcome as a string in
' ProdStatus.StatusInfo.ServerAnswer. RunWorkerCompleted then matches that string on the UI thread
' to set up the buttons, authorize, or close. Transmission must be set before BeginTransmission is
' called, as FreetrialConnect and RefreshUsage do.
Imports System.Net
Imports SystemFibonacciFX.com.belvirio.Email
Imports SystemFibonacciFX.com.belvirio.SFX
Imports System.ComponentModel

Public Class TransmissionForm
    ''' <summary>
    ''' Chooses both the panel text and the worker's branch; it is also read on close to decide
    ''' whether the About dialog appears.
    ''' </summary>
    Friend Transmission As TransmissionType
    ''' <summary>
    ''' Made visible again when a Refresh completes with the "Usage" answer, if it is not Nothing.
    ''' </summary>
    Friend CallingForm As Form

    Public Sub BeginTransmission()
        '' This is the central function to start the transmission.
        '' Default Transmission is "FreeTrial", see Module1.Transmission@Main Load
        Try
            ' Every handled case shows the same panel, timer and worker and differs only in the
            ' label text. Any other value, such as ErrorName, starts nothing. If the worker is
            ' already busy, RunWorkerAsync throws, which lands in the Catch.
            Select Case Transmission

                Case TransmissionType.UserLogin, TransmissionType.FeedbackQuestions
                    If (Transmission = TransmissionType.FeedbackQuestions) Then
                        Me.lblMsg.Text = "Sending your Feedback .."
                    Else
                        Me.lblMsg.Text = "Registering your Product.."
                    End If

                    Me.PanelConnecting.Visible = True
                    Me.Timer1.Enabled = True
                    Me.BackgroundWorker1.RunWorkerAsync()

                Case TransmissionType.ErrorReport
                    Me.lblMsg.Text = "Sending Error Report.."
                    Me.PanelConnecting.Visible = True
                    Me.Timer1.Enabled = True
                    Me.BackgroundWorker1.RunWorkerAsync()

                Case TransmissionType.FreeTrial, TransmissionType.Refresh
                    If (Transmission = TransmissionType.Refresh) Then
                        Me.lblMsg.Text = "Connecting.."
                    Else : Me.lblMsg.Text = "Starting.."
                    End If
                    Me.PanelConnecting.Visible = True
                    Me.Timer1.Enabled = True
                    Me.BackgroundWorker1.RunWorkerAsync()
            End Select
        Catch ex As Exception
            Me.Close()
            ReportError("TransmissionForm BeginTransmission", ex)
        End Try

    End Sub

    ''' <summary>
    ''' A probe request to a fixed public site counts as online only on an HTTP 200. Any other
    ''' status falls through to the function's default False, and any exception also returns False.
    ''' </summary>
    Public Shared Function InternetConnection() As Boolean
        '' Returns True if internet connection is ON
        Try
            Dim iReq As Net.HttpWebRequest = CType(Net.WebRequest.Create("http://www.yahoo.com"), Net.HttpWebRequest)
            Dim iResp As Net.HttpWebResponse = CType(iReq.GetResponse(), Net.HttpWebResponse)
            ' Abort is called right after the response arrives, because only the status code is
            ' needed.
            iReq.Abort()
            If iResp.StatusCode = Net.HttpStatusCode.OK Then
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Sub FreetrialConnect()
        ' Sets up a UserLogin transmission, which sends the registration email.
        Transmission = TransmissionType.UserLogin
        BeginTransmission()
    End Sub

    Private Sub TransmissionForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        ' After a new setup, user selection is offered once and the flag is cleared so it does not
        ' run again.
        If NewSetup Then Main.SelectUserName(True)
        NewSetup = False
        ' Shows the About dialog only after a UserLogin when fewer than 10 days remain, for
        ' example DaysLeft = 9.
        If ProdStatus.StatusInfo.DaysLeft < 10 And Me.Transmission = TransmissionType.UserLogin Then
            Dim myAbout As New About
            myAbout.ShowDialog()
        End If
    End Sub

    Private Sub TrialForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As Rectangle
        Dim lgb As System.Drawing.Drawing2D.LinearGradientBrush

        ' The gradient covers the whole form, from its top-left to its bottom-right pixel, and the
        ' brush is released after each paint.
        rect = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        lgb = New Drawing2D.LinearGradientBrush(rect, Color.DodgerBlue, Color.GhostWhite, Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(lgb, rect)
        lgb.Dispose()
    End Sub

    ''' <summary>
    ''' The button group is shown only by RunWorkerCompleted, so this retry runs after the previous
    ''' worker has finished and repeats the same Transmission.
    ''' </summary>
    Private Sub btnTryAgain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTryAgain.Click
        Try
            Me.picConnect.Visible = True
            Me.picConnect2.Visible = True
            Me.GroupButtons.Visible = False
            Me.lblMsg.Text = "Connecting..."

            Me.Timer1.Enabled = True
            Me.BackgroundWorker1.RunWorkerAsync()

        Catch ex As Exception
            ReportError("Transmission btnTryAgain_Click", ex)
            Me.Close()
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' RunWorkerCompleted renames the button to "Ok" after a finished exchange. Before
            ' that, Cancel on a FreeTrial ends the whole application, and Refresh has no case, so
            ' that click does nothing.
            If (btnCancel.Text = "Ok") Then
                Me.Close()
            Else
                Select Case Transmission
                    Case TransmissionType.FreeTrial : End
                    Case TransmissionType.UserLogin, TransmissionType.ErrorName, TransmissionType.ErrorReport, TransmissionType.FeedbackQuestions : Me.Close()
                End Select
            End If

        Catch ex As Exception
            Me.Close()
            ReportError("Transmission btnCancel_Click", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. Its only output is ServerAnswer, which
    ''' RunWorkerCompleted reads. An exception outside the WebException filter leaves ServerAnswer
    ''' at whatever value it already held.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim MyError As New EmailService
        Try
            If Not InternetConnection() Then
                ' This exact text is matched by the "No Internet Connection" case in
                ' RunWorkerCompleted, which keeps Try Again available.
                ProdStatus.StatusInfo.ServerAnswer = "No Internet Connection"
                Exit Sub
            End If
            Select Case Transmission

                Case TransmissionType.FreeTrial, TransmissionType.Refresh
                    Dim newService As New SFX1001

                    ProdStatus.StatusInfo.CLK = "9999999"  '' Just a filler since it's needed by WebService
                    Dim userRegister As New SFX1001Users With {.CLK = ProdStatus.StatusInfo.CLK, .PID = ProdStatus.StatusInfo.PID, _
                                                               .Version = Me.ProductVersion, .HDSN = ProdStatus.StatusInfo.HDSN}
                    ' The service's reply replaces the sent record, so the CLK, PID, days left and
                    ' message all come from the server.
                    userRegister = newService.NewUser(userRegister)  '' Server Answer    
                    With ProdStatus
                        .StatusInfo.CLK = userRegister.CLK
                        .StatusInfo.PID = userRegister.PID
                        .StatusInfo.DaysLeft = CInt(userRegister.DaysLeft)
                        .StatusInfo.ServerAnswer = userRegister.Msg
                    End With
                Case TransmissionType.UserLogin
                    Dim myTrial As New EmailInfo
                    With myTrial
                        ' The padded labels "  PID:", "HDSN:" and " CLK:" are each five characters
                        ' wide, so the values line up in the email.
                        .Body = "  PID:" & ProdStatus.StatusInfo.PID.ToString & vbCrLf
                        .Body &= "HDSN:" & ProdStatus.StatusInfo.HDSN.ToString & vbCrLf
                        .Body &= " CLK:" & ProdStatus.StatusInfo.CLK & vbCrLf
                    End With
                    ProdStatus.StatusInfo.ServerAnswer = MyError.SendEmail(myTrial, True)

                Case TransmissionType.ErrorReport
                    ProdStatus.StatusInfo.ServerAnswer = MyError.SendEmail(ErrorEmail, True)

                Case TransmissionType.FeedbackQuestions
                    ProdStatus.StatusInfo.ServerAnswer = MyError.SendEmail(FeedbackEmail, True)

            End Select

        Catch ex As WebException When TypeOf ex.Response Is HttpWebResponse
            ' Only WebExceptions that carry an HTTP response reach this branch. The exception
            ' message becomes the answer, and because it matches none of the known answers, it
            ' falls to Case Else.
            ProdStatus.StatusInfo.ServerAnswer = ex.Message
            ReportError("Background DoWork WebException: Server Anwer: " & ProdStatus.StatusInfo.ServerAnswer, ex)

        Catch ex As Exception
            ReportError("Background DoWork: Server Anwer: " & ProdStatus.StatusInfo.ServerAnswer, ex)
        End Try
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Try
            Me.Timer1.Enabled = False
            ' Dispatch depends on exact string equality with the texts produced by the email
            ' service, the SFX1001 reply or DoWork; any other answer goes to Case Else.
            Select Case ProdStatus.StatusInfo.ServerAnswer
                Case "Your Email has been sent"
                    Me.btnTryAgain.Visible = False
                    Me.btnCancel.Text = "Ok"
                    ' Moves Cancel to the midpoint of the two buttons because Try Again is hidden.
                    ' For example, Try Again at 100 and Cancel at 200 puts Cancel at 150.
                    Me.btnCancel.Left = CInt((Me.btnTryAgain.Left + Me.btnCancel.Left) / 2)
                    Me.picConnect.Visible = False
                    Me.picConnect2.Visible = False
                    Me.GroupButtons.Visible = True
                    Me.lblMsg.Text = ProdStatus.StatusInfo.ServerAnswer
                Case "Error report has been sent"
                    Me.btnTryAgain.Visible = False
                    Me.btnCancel.Text = "Ok"
                    Me.btnCancel.Left = CInt((Me.btnTryAgain.Left + Me.btnCancel.Left) / 2)
                    Me.picConnect.Visible = False
                    Me.picConnect2.Visible = False
                    Me.GroupButtons.Visible = True
                    Me.lblMsg.Text = ProdStatus.StatusInfo.ServerAnswer
                    DialogError.Close()
                Case "A Server Error Occured"
                    Me.btnTryAgain.Visible = False
                    Me.btnCancel.Text = "Ok"
                    Me.btnCancel.Left = CInt((Me.btnTryAgain.Left + Me.btnCancel.Left) / 2)
                    Me.picConnect.Visible = False
                    Me.picConnect2.Visible = False
                    Me.GroupButtons.Visible = True
                    Me.lblMsg.Text = ProdStatus.StatusInfo.ServerAnswer
                Case "No Internet Connection"
                    Me.lblMsg.Text = "No Internet Connection"
                    Me.picConnect2.Visible = False
                    Me.picConnect.Visible = False
                    Me.GroupButtons.Visible = True
                Case "Usage"
                    Me.btnTryAgain.Visible = False
                    Me.btnCancel.Text = "Ok"
                    Me.btnCancel.Left = CInt((Me.btnTryAgain.Left + Me.btnCancel.Left) / 2)
                    Me.picConnect.Visible = False
                    Me.picConnect2.Visible = False
                    Me.GroupButtons.Visible = True
                    ' When UserName is "!", the text reads "Welcome!". Otherwise a space and "!"
                    ' are added, so "Ann" gives "Welcome Ann!".
                    Me.lblMsg.Text = "Welcome" & IIf(ProdStatus.StatusInfo.UserName = "!", ProdStatus.StatusInfo.UserName, " " & ProdStatus.StatusInfo.UserName & "!")
                    With ProdStatus
                        Main.SetDBValues()
                        Main.Authorize()
                    End With
                    If Transmission = TransmissionType.Refresh Then
                        ' A Refresh closes this window automatically and shows the form that
                        ' started it again. Other transmissions wait for Ok.
                        If Not IsNothing(CallingForm) Then Me.CallingForm.Visible = True
                        Me.Close()
                    End If
                Case Else
                    Me.Dispose()
                    Me.Close()
                    Err.Raise(99, Me.Name, ProdStatus.StatusInfo.ServerAnswer)
                    With ProdStatus
                        .StatusInfo.DaysLeft = 0
                    End With
                    Main.Authorize()
            End Select

        Catch ex As Exception
            ReportError("Transmission WorkerCompleted", ex)
            ' On any failure while handling the answer, the remaining days are forced to 0 and
            ' stored through storeCode1 before the form goes away.
            With ProdStatus
                .StatusInfo.DaysLeft = 0
            End With
            ProdStatus.storeCode1()
            Me.Dispose()
            Me.Close()
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Two images move right by 5 pixels on each tick. When one reaches 0–5, the other
            ' jumps back to -405, so the strip scrolls without a gap. For example, picConnect2
            ' moving from -5 to 0 sends picConnect to -405.
            picConnect2.Left = picConnect2.Left + 5
            picConnect.Left = picConnect.Left + 5
            If picConnect2.Left >= 0 And picConnect2.Left <= 5 Then picConnect.Left = -405
            If picConnect.Left >= 0 And picConnect.Left <= 5 Then picConnect2.Left = -405
            Application.DoEvents()

        Catch ex As Exception
            Me.Close()
            ReportError("Transmission Timer1_Click", ex)
        End Try
    End Sub

    Private Sub lblUserAgreement_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub lblUserAgreement_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub txtSymbol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Turns each typed character into upper case as it is entered.
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    Private Sub PanelInfo_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Keeps PanelConnecting's visibility opposite to that of the panel raising the event.
        Me.PanelConnecting.Visible = Not sender.visible
    End Sub

    Private Sub btnCancelDownload_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
        Me.Close()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub RefreshUsage()
        ' Sets up a Refresh transmission, which calls the web service again and, on a "Usage"
        ' answer, closes itself.
        Transmission = TransmissionType.Refresh
        BeginTransmission()
    End Sub
End Class
