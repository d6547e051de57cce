''' <summary>
''' The program's window. It holds the form Main, and its title shows the last quote of the chart
''' on show.
''' </summary>
Public Class frmParent

    Private Sub frmParent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Main.MdiParent = Me
        Main.Show()
    End Sub
End Class
