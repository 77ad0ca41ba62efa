' Passes two base names and fills ten name pairs into TTXFieldMappings. Most pairs use the same
' name on both sides.
Imports WIC.Reporting

Public Class ParticipantReferralListReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ReferralList_ttx", "ReferralContactListItem")
        ' Bound 9 allocates ten slots, indexes 0 to 9.
        TTXFieldMappings = New TTXFieldMapping(9) {}
        TTXFieldMappings(0) = New TTXFieldMapping("ProgramName", "ProgramName")
        TTXFieldMappings(1) = New TTXFieldMapping("OrganizationName", "OrganizationName")
        TTXFieldMappings(2) = New TTXFieldMapping("Address1", "Address1")
        TTXFieldMappings(3) = New TTXFieldMapping("Address2", "Address2")
        TTXFieldMappings(4) = New TTXFieldMapping("City", "City")
        ' "State" and "Zip" (slot 6) pair with "StateCode" and "ZipCode", so these two pairs do
        ' not repeat their name.
        TTXFieldMappings(5) = New TTXFieldMapping("State", "StateCode")
        TTXFieldMappings(6) = New TTXFieldMapping("Zip", "ZipCode")
        TTXFieldMappings(7) = New TTXFieldMapping("Telephone1", "Telephone1")
        TTXFieldMappings(8) = New TTXFieldMapping("Telephone2", "Telephone2")
        TTXFieldMappings(9) = New TTXFieldMapping("EmailAddress", "EmailAddress")
    End Sub

End Class
