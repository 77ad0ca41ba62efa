Partial Public Class dsPaidWithoutIssuance
End Class
