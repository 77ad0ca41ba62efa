' Gives the settings class a public constructor that debuggers step over.
Namespace My
    Partial Friend NotInheritable Class MySettings
        <DebuggerNonUserCode()> _
        Public Sub New()
        End Sub
    End Class
End Namespace
