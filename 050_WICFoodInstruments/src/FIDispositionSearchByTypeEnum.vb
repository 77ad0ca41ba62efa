''' <summary>
''' Keys a food-instrument disposition search can use; every name after the first five is an alias
''' sharing one of their values.
''' </summary>
Public Enum FIDispositionSearchByTypeEnum As Integer
    CheckNumber
    HouseholdId
    StateWicId
    VendorId
    PAN
    SerialNumber = CheckNumber
    WicId = StateWicId
    SearchByPAN = PAN
    SearchByStateWicId = StateWicId
    SearchByHouseholdId = HouseholdId
    SearchByVendor = VendorId
    EBTPAN = PAN
    PARTICIPANTID = HouseholdId
End Enum
