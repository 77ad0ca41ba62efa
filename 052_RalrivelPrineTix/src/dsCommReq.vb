Partial Public Class dsCommReq
End Class
