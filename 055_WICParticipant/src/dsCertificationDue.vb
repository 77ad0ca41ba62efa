Option Strict Off
Option Explicit On
Partial Public Class dsCertificationDue
End Class
