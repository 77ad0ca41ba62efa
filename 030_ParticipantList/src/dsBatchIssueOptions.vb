Partial Class dsBatchIssueOptions
End Class
