Partial Public Class DownloadForm

    ''' <summary>
    ''' DownloadData fills a row that AddNew added through Current, which .NET's BindingSource moves to
    ''' the new row; Mono's leaves the position where it was, so here the position follows a new row.
    ''' </summary>
    Private Sub BindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TickersBindingSource.ListChanged, HistoryBindingSource.ListChanged
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded Then CType(sender, BindingSource).Position = e.NewIndex
    End Sub

End Class
