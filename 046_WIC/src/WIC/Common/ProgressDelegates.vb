' Declares three progress-callback delegate shapes that take an integer value plus none, one or
' many extra arguments, returning a Boolean.
Namespace WIC.Common
    Public Class ProgressDelegates
        Public Delegate Function NoArgumentDelegate(ByVal Value As Integer) As Boolean
        Public Delegate Function SingleArgumentDelegate(ByVal Value As Integer, ByVal Arg As Object) As Boolean
        Public Delegate Function MultipleArgumentDelegate(ByVal Value As Integer, ByVal Args As Object()) As Boolean
    End Class
End Namespace
