' Maps the certification start and end dates, WicStatusCode and AssignedPriorityCode of
' VOCDocumentCertificationSubReport_ttx to same-named members of Certification;
' VOCDocumentReportDefinition binds it to Participant.Certification for the VOCDocCert subreport.
Option Strict On
Option Explicit On

Imports WIC.Reporting

Public Class CertificationSubReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VOCDocumentCertificationSubReport_ttx", "Certification")
        TTXFieldMappings = New TTXFieldMapping() _
                                    {New TTXFieldMapping("EndDate", "EndDate"), _
                                     New TTXFieldMapping("StartDate", "StartDate"), _
                                     New TTXFieldMapping("WicStatusCode", "WicStatusCode"), _
                                     New TTXFieldMapping("AssignedPriorityCode", "AssignedPriorityCode")}
    End Sub

End Class
