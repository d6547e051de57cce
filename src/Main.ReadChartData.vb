' Loads the current ticker's CSV file from the given folder into the shared table dtemp through
' the ODBC text driver. It sets the ticker's StartDate from the table's last row, then clears
' dtemp and refills it with the same query.
Imports System.Web
Imports System.Web.Mail
Imports System.Web.Services.Protocols
Imports System.Web.HttpUtility
Imports System.Management
Imports System.Net.Mail

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub ReadChartData(ByVal FromFolder As String)
        Try
            Dim dbConnect As System.Data.Odbc.OdbcConnection
            Dim dQuery As System.Data.Odbc.OdbcDataAdapter
            Dim ConnectString As String
            Dim csvFile As String

            csvFile = thisChart.curTicker.Symbol & ".csv"
            ' Dbq names only the folder, and the file becomes the bracketed table name in the
            ' query.
            ConnectString = "Driver={Microsoft Text Driver (*.txt; *.csv)};" & _
                "Dbq=" & FromFolder & ";"
            dbConnect = New Odbc.OdbcConnection(ConnectString)
            dQuery = New System.Data.Odbc.OdbcDataAdapter(("select * from [" & csvFile & "]"), dbConnect)

            ' Fill appends to rows already present, so clearing first keeps old ticker data out.
            dtemp.Clear()
            dQuery.Fill(dtemp)
            ' This adds two calendar months to the last row's Date. With an empty file the row
            ' index is -1, which throws, and the Catch reports the error.
            thisChart.curTicker.StartDate = DateAdd(DateInterval.Month, 2, dtemp.Rows(dtemp.Rows.Count - 1).Item("Date"))
            dtemp.Clear()
            dQuery = New System.Data.Odbc.OdbcDataAdapter(("Select * from [" & csvFile & "]"), dbConnect)
            dQuery.Fill(dtemp)
            dQuery.Dispose()
        Catch ex As System.Exception
            ' Any failure, including a missing file, ends here.
            ReportError("Main ReadChartData", ex)
        End Try
    End Sub

End Class
