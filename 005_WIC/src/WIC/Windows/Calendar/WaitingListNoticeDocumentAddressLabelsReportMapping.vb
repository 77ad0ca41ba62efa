' Sets up a table mapping for address labels, passing "AddressLabel_ttx" and
' "WaitingListActivationListItem" to the base TTXTableMapping before its field pairs are set.
Imports WIC.Reporting

Namespace WIC.Windows.Calendar

    Public Class WaitingListNoticeDocumentAddressLabelsReportMapping
        Inherits TTXTableMapping

        Public Sub New()
            MyBase.New("AddressLabel_ttx", "WaitingListActivationListItem")
            ' Each of the eight pairs repeats one name and covers only StateWicId, the name parts
            ' and the household address fields. No telephone or schedule data is mapped.
            TTXFieldMappings = New TTXFieldMapping() { _
                New TTXFieldMapping("StateWicId", "StateWicId"), _
                New TTXFieldMapping("FirstName", "FirstName"), _
                New TTXFieldMapping("MiddleInitial", "MiddleInitial"), _
                New TTXFieldMapping("LastName", "LastName"), _
                New TTXFieldMapping("HouseholdAddress", "HouseholdAddress"), _
                New TTXFieldMapping("HouseholdCity", "HouseholdCity"), _
                New TTXFieldMapping("HouseholdState", "HouseholdState"), _
                New TTXFieldMapping("HouseholdZip", "HouseholdZip")}
        End Sub

    End Class

End Namespace
