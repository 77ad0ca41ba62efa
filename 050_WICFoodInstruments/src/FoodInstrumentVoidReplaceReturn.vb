' Loads the item detail rows behind a food instrument's recoveries, voids and returns into a typed
' dataset supplied by the caller. The constructor stores that dataset, and callers read the filled
' table back through DataSet.
Imports WIC.Common

Public Class FoodInstrumentVoidReplaceReturn
    Inherits BusinessManagerBase

    Private mDataSet As dsFoodInstrumentVoidReplaceReturn

    Public Property DataSet() As dsFoodInstrumentVoidReplaceReturn
        Get
            Return mDataSet
        End Get
        Set(ByVal Value As dsFoodInstrumentVoidReplaceReturn)
            mDataSet = Value
        End Set
    End Property

    Public Sub New(ByVal dataset As dsFoodInstrumentVoidReplaceReturn)

        MyBase.New()
        mDataSet = dataset

    End Sub

    ''' <summary>
    ''' Fills FiVoidsReplacesReturns with the food instrument's item details that took benefits back
    ''' (recovered, voided or returned): distribution item, quantity, transaction type and date,
    ''' oldest first.
    ''' </summary>
    Public Sub GetFoodInstrumentVoidReplaceReturns(ByVal foodInstrumentId As Integer)
        Dim sql As String = "select DISTRIBUTIONITEMID as DistributionItemID, ITEMQUANTITY as ItemQuantity, " & _
            "TRANSACTIONTYPEID as TransactionTypeID, CREATEDTTM as TransactionDate from FOODINSTRUMENTITEMDETAIL " & _
            "where FOODINSTRUMENTID = @FoodInstrumentId and TRANSACTIONTYPEID in (@Recovered, @Voided, @Returned) order by CREATEDTTM"
        Try
            ' The query is parameterized, and the three transaction types are bound from
            ' VoidReplaceReturnTypes, so the IN list matches those enum values.
            Using command As New SqlClient.SqlCommand(sql, SQLConnection)
                command.Parameters.Add("@FoodInstrumentId", SqlDbType.Int).Value = foodInstrumentId
                command.Parameters.Add("@Recovered", SqlDbType.Int).Value = VoidReplaceReturnTypes.Recovered
                command.Parameters.Add("@Voided", SqlDbType.Int).Value = VoidReplaceReturnTypes.Voided
                command.Parameters.Add("@Returned", SqlDbType.Int).Value = VoidReplaceReturnTypes.Returned
                Using adapter As New SqlClient.SqlDataAdapter(command)
                    ' Fill adds rows to the table's current contents, so calling this twice on the
                    ' same dataset without clearing it can leave repeated rows unless the table
                    ' has a primary key.
                    adapter.Fill(mDataSet.FiVoidsReplacesReturns)
                End Using
            End Using
        Finally
            ' The shared connection is closed after the read, even when the read failed, but only
            ' when no transaction is open, since a running transaction still needs it.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

End Class
