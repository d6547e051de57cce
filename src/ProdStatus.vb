Imports SystemFibonacciFX.SystemFXDataSetTableAdapters

''' <summary>The product's licence state, as the licence service last gave it; kept in the SysSetup table.</summary>
Public Class ProductStatus

    Public Structure Status
        Public CLK As String
        Public PID As String
        ''' <summary>The identity of this machine, made at the first setup.</summary>
        Public HDSN As String
        Public DaysLeft As Integer
        Public ServerAnswer As String
        Public UserName As String
    End Structure

    Public StatusInfo As Status

    ''' <summary>Stores the usage days in the SysSetup row.</summary>
    Public Sub storeCode1()
        Dim table As New SystemFXDataSet.SysSetupDataTable
        Dim adapter As New SysSetupTableAdapter
        adapter.Fill(table)
        If table.Count = 0 Then table.AddSysSetupRow(StatusInfo.CLK, StatusInfo.PID, StatusInfo.HDSN, 0, "", "", StatusInfo.UserName)
        table(0).DVal = CStr(StatusInfo.DaysLeft)
        adapter.Update(table)
    End Sub
End Class
