' Ten phases valued 0 to 9; Complete is 0, so an unset variable reads as Complete.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
Public Enum UpdatePhases
    Complete
    InProgress
    Scavenging
    Downloading
    Validating
    ReStarting
    ReadytoApply
    Applying
    Finalizing
    Standby
    Completed = Complete
End Enum
End Namespace
