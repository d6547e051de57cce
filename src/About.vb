''' <summary>Names the product, its version, its user and the usage days left.</summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblInfo.Text = "System Fibonacci FX " & My.Application.Info.Version.ToString() & vbCrLf & _
            "User: " & ProdStatus.StatusInfo.UserName & vbCrLf & _
            "Usage days left: " & ProdStatus.StatusInfo.DaysLeft
    End Sub
End Class
