''' <summary>
''' Declares an empty class with no members, fields or behavior.
''' </summary>
Public Class StateEnum

End Class
