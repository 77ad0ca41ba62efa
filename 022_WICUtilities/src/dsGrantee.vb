Partial Public Class dsGrantee
End Class
