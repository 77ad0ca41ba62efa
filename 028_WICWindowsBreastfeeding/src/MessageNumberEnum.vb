''' <summary>
''' Numbers of the WIC.Common.ResourceManager messages of the counselor contact history: the
''' permission message and the access text that replaces its #MSG#.
''' </summary>
Public Enum MessageNumberEnum
    ''' <summary>"You do not have permission to #MSG# Please contact your system administrator."</summary>
    PermissionDeniedInClinic = 5001
    ''' <summary>"manage breastfeeding peer counselor contacts." (adding a contact)</summary>
    AccessTypeUpdateBFCounselorContacts = 5038
    ''' <summary>"manage breastfeeding peer counselor contacts." (editing a contact)</summary>
    AccessTypeEditBFCounslorContacts = 5038
End Enum
