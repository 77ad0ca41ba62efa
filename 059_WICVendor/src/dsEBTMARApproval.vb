Partial Class dsEBTMARApproval
    Partial Class MARApprovalDataTable

    End Class

End Class
