' Builds a three-pair column map, SerialNumber, PaidDate and PaidAmount, for one report and stores
' it in TTXFieldMappings.
Imports WIC.Reporting

Public Class PaidItemsWithoutIssuanceReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        MyBase.New("PaidWithoutIssuance_TTX", "PaidWithoutIssuanceListItem")

        ' Bound 2 gives three slots, indices 0 to 2.
        Dim lMapping(2) As WIC.Reporting.TTXFieldMapping

        lMapping(0) = New WIC.Reporting.TTXFieldMapping("SerialNumber", "SerialNo")
        lMapping(1) = New WIC.Reporting.TTXFieldMapping("PaidDate", "PaidDate")
        lMapping(2) = New WIC.Reporting.TTXFieldMapping("PaidAmount", "PaidAmount")

        Me.TTXFieldMappings = lMapping

    End Sub

End Class
