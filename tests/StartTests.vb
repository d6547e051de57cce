''' <summary>Job 1: the program's start.</summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensMainWithTheTickersOfTheDatabase()
        Program.Start()
        Seed.AddTicker("START", aDuration.Month, New Double() {10, 11, 12}, #6/30/2026#)
        Program.Restart()
        Assert.Contains("START test", Ui(Function() MainForm.TScboTickers.Items.Cast(Of String)().ToList()))
        Assert.True(Ui(Function() MainForm.MdiParent IsNot Nothing AndAlso MainForm.Visible AndAlso MainForm.ToolStrip1.Visible AndAlso MainForm.StatusStrip1.Visible))
        ' The licence stand-in refuses the free trial: no usage days, and so they are stored.
        Assert.Equal(0, ProdStatus.StatusInfo.DaysLeft)
        Dim setup As New SystemFXDataSet.SysSetupDataTable
        Call New SystemFXDataSetTableAdapters.SysSetupTableAdapter().Fill(setup)
        Assert.Equal("0", setup(0).DVal)
    End Sub

End Class
