' Maps the HouseholdAddressLabel source onto the HouseholdAddressLabels_ttx table, with nine
' fields for the name, the address and the WIC status.
Imports Wic.Reporting

Public Class HouseholdAddressLabelsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("HouseholdAddressLabels_ttx", "HouseholdAddressLabel")
        ' Each mapping repeats one name on both sides, so renaming a source column means changing
        ' both arguments.
        TTXFieldMappings = New TTXFieldMapping() {
                   New TTXFieldMapping("StateWicId", "StateWicId"), _
                   New TTXFieldMapping("FirstName", "FirstName"), _
                   New TTXFieldMapping("MiddleInitial", "MiddleInitial"), _
                    New TTXFieldMapping("LastName", "LastName"), _
                   New TTXFieldMapping("Address", "Address"), _
                   New TTXFieldMapping("State", "State"), _
                   New TTXFieldMapping("Zip", "Zip"), _
                   New TTXFieldMapping("City", "City"), _
                   New TTXFieldMapping("WicStatus", "WicStatus")
               }
    End Sub
End Class
