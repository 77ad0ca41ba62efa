Partial Public Class dsByCounty
End Class
