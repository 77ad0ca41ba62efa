''' <summary>
''' The state a household lock is created in by CheckForHouseholdLock. CreateHouseholdLock takes it in its
''' batch issue position, where 0 is stored as no batch issue: a lock made for certifying a household belongs to
''' no batch issue.
''' </summary>
Public Enum HouseholdLockState As Integer
    AvailableForCertification = 0
End Enum
