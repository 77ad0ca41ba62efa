''' <summary>
''' Declares a parameterless Copy returning Object, so callers must cast the result.
''' </summary>
Public Interface ICopyable
    Function Copy() As Object
End Interface
