Partial Public Class clsDataFiller
    ''' <summary>Fills datatable (keeping its columns and rows) from the service's procedure, showing the loading form.</summary>
    Public Function DataFill(ByRef datatable As DataTable, ByVal procedure As String, ByVal criteria As String, ByVal channel_id As String, Optional ByVal message As String = "") As Boolean
        ' The service gets an empty copy of the caller's table, with the same columns and no rows,
        ' so the table is sent as a schema only.
        Dim ds As New DataSet
        ds.Tables.Add(datatable.Clone())
        fLoadingIndicator.SetMessage(message)
        fLoadingIndicator.Show()
        fLoadingIndicator.Refresh()
        Try
            ' The same login name fills both the username and the web-username arguments.
            wsDataset.DataFill(ds, procedure, criteria, channel_id, musername, musername, mpassword)
            ' With preserveChanges False, incoming rows overwrite local rows that share a primary
            ' key, and columns the caller lacks are added.
            datatable.Merge(ds.Tables(0), False, MissingSchemaAction.Add)
        Finally
            ' Finally hides the loading form even when the call throws, and the exception still
            ' reaches the caller.
            fLoadingIndicator.Hide()
        End Try
        Return True
    End Function
End Class
