Partial Public Class EBTReconciliation

    ''' <summary>
    ''' Loads the reconciliation of the period StartDate to EndDate: the EBT processor's detail
    ''' records, the SPIRIT records and the differences between them, from the three result sets of
    ''' uspGetEBTReconciliationData (in that order), and counts the records of each side.
    ''' </summary>
    Public Function LoadData() As dsEBTReconciliation
        Dim aDA As New SqlClient.SqlDataAdapter
        Try
            Dim aCmd As New SqlClient.SqlCommand("uspGetEBTReconciliationData", CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
            aCmd.CommandType = CommandType.StoredProcedure
            aCmd.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = mStartDate
            aCmd.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = mEndDate
            With aDA
                .SelectCommand = aCmd
                .TableMappings.Add("Table", mReconcileRecords.DetailRecords.TableName)
                .TableMappings.Add("Table1", mReconcileRecords.SpiritRecords.TableName)
                .TableMappings.Add("Table2", mReconcileRecords.ReconciliationErrors.TableName)
                .Fill(mReconcileRecords)
            End With
            mQUALATIACount = mReconcileRecords.DetailRecords.Rows.Count
            mSPIRITCount = mReconcileRecords.SpiritRecords.Rows.Count
        Finally
            aDA.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return mReconcileRecords
    End Function

End Class
