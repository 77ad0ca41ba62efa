' Declares an empty public constructor for the partial MyApplication class.
Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Body is empty, so constructing it runs no setup of its own.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class

End Namespace
