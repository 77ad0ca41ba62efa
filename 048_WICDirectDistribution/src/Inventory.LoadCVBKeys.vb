Partial Public Class Inventory

    ''' <summary>
    ''' The key columns (KeyIndex, BatchID and the other required columns) of every row of
    ''' DirectDistributionInventory, whatever its location, so that a new batch number is taken
    ''' above all batches in the table.
    ''' </summary>
    Private Function LoadCVBKeys() As dsInventory
        Dim ds As New dsInventory
        Try
            DBHelper.FillTable("select KeyIndex, LocationID, BatchID, TransactionTypeID, TransactionDate, Quantity from DirectDistributionInventory", ds.CVBInventory)
            Return ds
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
