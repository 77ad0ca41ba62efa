' Fills eight identical-name pairs under the base names "AddressLabel_ttx" and
' "WaitingListActivationListItem". They are the same pairs as slots 4 to 11 of the activation
' letter mapping, reordered with StateWicId first.
Imports WIC.Reporting

Public Class WaitingListNoticeDocumentAddressLabelsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("AddressLabel_ttx", "WaitingListActivationListItem")
        ' Bound 7 gives eight slots, indexes 0 to 7.
        TTXFieldMappings = New TTXFieldMapping(7) {}
        TTXFieldMappings(0) = New TTXFieldMapping("StateWicId", "StateWicId")
        TTXFieldMappings(1) = New TTXFieldMapping("FirstName", "FirstName")
        TTXFieldMappings(2) = New TTXFieldMapping("MiddleInitial", "MiddleInitial")
        TTXFieldMappings(3) = New TTXFieldMapping("LastName", "LastName")
        TTXFieldMappings(4) = New TTXFieldMapping("HouseholdAddress", "HouseholdAddress")
        TTXFieldMappings(5) = New TTXFieldMapping("HouseholdCity", "HouseholdCity")
        TTXFieldMappings(6) = New TTXFieldMapping("HouseholdState", "HouseholdState")
        TTXFieldMappings(7) = New TTXFieldMapping("HouseholdZip", "HouseholdZip")
    End Sub

End Class
