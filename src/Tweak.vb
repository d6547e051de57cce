' A modal dialog for editing the start, end and projected price of one of two trend lines, chosen
' by the caption passed to the constructor. The constructor sets the form text, and both Load and
' OK compare that text with "Tweak Trend1" to pick Trend1 or Trend2. Load copies the current
' prices into the text boxes. OK converts them and writes them back before closing with an OK
' result.
Imports System.Windows.Forms
Imports NPlot


Public Class Tweak

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Tweak_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form disposes itself once closed, so each edit needs a new Tweak instance.
        Me.Dispose()
    End Sub
    Private Sub Tweak_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Only the exact text "Tweak Trend1" selects Trend1; any other caption edits Trend2.
            If Me.Text = "Tweak Trend1" Then
                ' Entries 0 and 1 of the line's data are shown as start and end price, rounded to
                ' the chart's decimal places only for display.
                txtStartPrice.Text = Math.Round(Trend1.TrendLine.DataSource(0), ChartSetting.DecimalPlaces)
                txtEndPrice.Text = Math.Round(Trend1.TrendLine.DataSource(1), ChartSetting.DecimalPlaces)
                ' A projected price of zero disables its box, and OK then leaves ProjPrice
                ' untouched.
                If Trend1.ProjPrice = 0 Then
                    txtProjPrice.Enabled = False
                Else
                    txtProjPrice.Text = Trend1.ProjPrice
                End If
            Else
                txtStartPrice.Text = Math.Round(Trend2.TrendLine.DataSource(0), ChartSetting.DecimalPlaces)
                txtEndPrice.Text = Math.Round(Trend2.TrendLine.DataSource(1), ChartSetting.DecimalPlaces)
                If Trend2.ProjPrice = 0 Then
                    txtProjPrice.Enabled = False
                Else
                    txtProjPrice.Text = Trend2.ProjPrice
                End If
            End If
            ' Selecting the whole start price lets the user overwrite it by typing.
            With txtStartPrice
                .SelectionStart = 0
                .SelectionLength = Me.txtStartPrice.TextLength
                .Focus()
            End With
        Catch ex As Exception
            ReportError("Tweak_Load ", ex)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Every price is converted before any is written: non-numeric input throws, the
            ' error is reported, the dialog stays open, and the trend is left as it was.
            Dim Prices() As Double = {txtStartPrice.Text, txtEndPrice.Text, IIf(txtProjPrice.Enabled, txtProjPrice.Text, 0)}
            If Me.Text = "Tweak Trend1" Then
                Trend1.StartingPrice = Prices(0)
                Trend1.EndingPrice = Prices(1)
                ' The 0 placed in Prices(2) for a disabled box is never written, so an existing
                ' ProjPrice is kept.
                If txtProjPrice.Enabled Then
                    Trend1.ProjPrice = Prices(2)
                End If
            Else
                Trend2.StartingPrice = Prices(0)
                Trend2.EndingPrice = Prices(1)
                If txtProjPrice.Enabled Then
                    Trend2.ProjPrice = Prices(2)
                End If
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            ReportError("btnOk_Click ", ex)
        End Try
    End Sub

    ''' <summary>
    ''' The caption becomes the form text, so passing "Trend1" edits Trend1.
    ''' </summary>
    Sub New(ByVal Caption As String)
        InitializeComponent()
        Me.Text = "Tweak " & Caption

    End Sub
End Class
