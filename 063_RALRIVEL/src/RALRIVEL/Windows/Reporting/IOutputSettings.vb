Imports RALRIVEL.Reporting

Namespace WIC.Windows.Reporting
''' <summary>
''' Base of every output settings type. OutputDestination is read-only, so callers cannot redirect a
''' settings object by setting it.
''' </summary>
Public Interface IOutputSettings

    ''' <summary>
    ''' OutputDestination property
    ''' </summary>
    ''' <value>OutputDestination</value>
    ''' <returns>OutputDestination</returns>
    ''' <remarks></remarks>
    ReadOnly Property OutputDestination() As OutputDestination
End Interface

End Namespace
