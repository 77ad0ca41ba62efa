Partial Class dsEBTCardHistory
    Partial Class CardHistoryDataTable

    End Class

End Class
