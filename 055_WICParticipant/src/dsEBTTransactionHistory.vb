Partial Class dsEBTTransactionHistory
    Partial Public Class TransactionHistoryDataTable

    End Class

End Class
