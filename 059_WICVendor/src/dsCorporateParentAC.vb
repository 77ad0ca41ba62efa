Partial Class dsCorporateParentAC

End Class
