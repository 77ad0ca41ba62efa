' Maps the enrolled-versus-caseload-assigned report to its list item. There are eleven pairs
' covering county, service site, WIC status, municipality, the status sort order, and the two
' totals being compared.
Imports WIC.Reporting


Public Class EnrolledVsCaseloadAssignedReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' The base call must come first, so the table name is fixed here; unlike several sibling
        ' mappings, it has no _TTX suffix.
        MyBase.New("ActualEnrollmentVsCaseloadAssigned", "ActualEnrollmentVsCaseloadAssignedListItem")

        ' County maps to CountCode, and LocalAgencyID and LocalAgencyDesc map to ServiceSiteId and
        ' ServiceSiteName. The two sides of a pair therefore cannot be assumed to share a name.
        TTXFieldMappings = New TTXFieldMapping() _
        {
             New TTXFieldMapping("County", "CountCode"), _
             New TTXFieldMapping("CountyDesc", "CountyDesc"), _
             New TTXFieldMapping("LocalAgencyID", "ServiceSiteId"), _
             New TTXFieldMapping("LocalAgencyDesc", "ServiceSiteName"), _
             New TTXFieldMapping("WICStatus", "WicStatusCode"), _
             New TTXFieldMapping("WICStatusDesc", "WicStatusDesc"), _
             New TTXFieldMapping("Municipality", "MunicipalityCode"), _
             New TTXFieldMapping("MunicipalityDesc", "MunicipalityDesc"), _
             New TTXFieldMapping("WICStatusOrder", "WicStatusOrder"), _
             New TTXFieldMapping("CaseloadAssigned", "CaseloadAssigned"), _
             New TTXFieldMapping("ActualEnrolled", "ActualEnrolled")}
    End Sub

End Class
