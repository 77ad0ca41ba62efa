Namespace WIC.Common

    ''' <summary>
    ''' class to handle business logic exceptions with out logging error to database.
    ''' </summary>
    Public Class ApplicationExceptionNoLogging
        Inherits ApplicationException

        ''' <summary>
        ''' Adds no behaviour over ApplicationException; only its type lets handlers tell these
        ''' errors apart from ones they log.
        ''' </summary>
        Public Sub New()
            MyBase.New()

        End Sub

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)

        End Sub

        Public Sub New(ByVal Message As String, ByVal InnerException As Exception)
            MyBase.New(Message, InnerException)

        End Sub


    End Class
End Namespace
