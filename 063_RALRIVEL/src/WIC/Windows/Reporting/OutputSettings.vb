' Abstract base for output settings, where each subclass reports one fixed OutputDestination.
Namespace WIC.Windows.Reporting
Public MustInherit Class OutputSettings : Implements IOutputSettings

    Public MustOverride ReadOnly Property OutputDestination() As WIC.Reporting.OutputDestination Implements IOutputSettings.OutputDestination

End Class
End Namespace
