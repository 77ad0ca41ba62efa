''' <summary>
''' Vendor status codes as numbers, for setting or testing CurrentStatus: an active vendor is
''' enrolled ("3"); a vendor on hold is on probation ("7"), still authorized while it serves it.
''' See VendorStatusEnum for the full list of codes.
''' </summary>
Public Enum VendorStatus As Integer
    Active = 3
    OnHold = 7
End Enum
