''' <summary>
''' Writes its arguments, joined by '|', to the file that ARGS_RECORD names.
''' </summary>
Module Program

    Sub Main(ByVal args() As String)
        System.IO.File.WriteAllText(Environment.GetEnvironmentVariable("ARGS_RECORD"), String.Join("|", args))
    End Sub

End Module
