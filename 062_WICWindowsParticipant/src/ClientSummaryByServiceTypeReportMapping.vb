' Maps nine per-site client summary fields onto ClientSummaryByServiceType_ttx, from upper-case
' names to mixed-case ones. The fields include the certification, food prescription change and
' check pickup counts.
Imports WIC.Reporting

Public Class ClientSummaryByServiceTypeReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("ClientSummaryByServiceType_ttx", "ClientSummaryListItem")

        'Define the columns
        Dim fields(8) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("QUALIFYINGDATE", "QualifyingDate")
        fields(1) = New TTXFieldMapping("SERVICESITEID", "ServiceSiteId")
        fields(2) = New TTXFieldMapping("SERVICESITENAME", "ServiceSiteName")
        ' Several pairs differ by more than case. CERTWICSTATUS goes to WicStatus, and the count
        ' fields use shortened forms such as InitCertificationCount and FoodPresChangeCount.
        fields(3) = New TTXFieldMapping("CERTWICSTATUS", "WicStatus")
        fields(4) = New TTXFieldMapping("CERTASSIGNEDPRIORITY", "CertAssignedPriority")
        fields(5) = New TTXFieldMapping("INITIALCERTIFICATIONCOUNT", "InitCertificationCount")
        fields(6) = New TTXFieldMapping("SUBSEQUENTCERTIFICATIONCOUNT", "SubSeqCertificationCount")
        fields(7) = New TTXFieldMapping("FOODPRESCRIPTIONCHANGE", "FoodPresChangeCount")
        fields(8) = New TTXFieldMapping("CHECKPICKUPCOUNT", "CheckPickupCount")
        TTXFieldMappings = fields


    End Sub

End Class
