''' <summary>Shows an error that ReportError received; Send mails it as an error report.</summary>
Public Class DialogError

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim transmission As New TransmissionForm
        transmission.Transmission = TransmissionType.ErrorReport
        transmission.Show()
        transmission.BeginTransmission()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
