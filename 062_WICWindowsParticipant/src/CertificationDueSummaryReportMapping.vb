' Maps four fields onto the CertificationDueSummary table: service site ID and name, certification
' due date and WIC status. Each uses identical names on both sides.
Imports WIC.Reporting

Public Class CertificationDueSummaryReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("CertificationDueSummary", "CertificationDueSummaryListItem")

        'Define the schema
        Dim fields(3) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        fields(1) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        fields(2) = New TTXFieldMapping("CertificationDueDate", "CertificationDueDate")
        fields(3) = New TTXFieldMapping("WicStatus", "WicStatus")
        TTXFieldMappings = fields

    End Sub
End Class
