Partial Class dsMaterial

End Class
