' Describes a location as a numeric id, agency and clinic ids, a checkout user and a display name.
Namespace WIC.Security
Public Interface ILocation
    Property LocationId() As Integer
    Property AgencyId() As String
    Property ClinicId() As String
    Property CheckoutUser() As String
    Property LocationName() As String
End Interface
End Namespace
