' Maps the six blood-test fields of VOCDocumentBloodSubReport_ttx, from ResultDate to
' ExceptionReasonCode, each to a member of the same name on BloodWork; VOCDocumentReportDefinition
' uses it for the VOCDocBW subreport, fed with the most recent blood work item.
Option Strict On
Option Explicit On

Imports WIC.Reporting

Public Class BloodWorkSubReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VOCDocumentBloodSubReport_ttx", "BloodWork")
        TTXFieldMappings = New TTXFieldMapping() _
                                    {New TTXFieldMapping("ResultDate", "ResultDate"), _
                                     New TTXFieldMapping("Hematocrit", "Hematocrit"), _
                                     New TTXFieldMapping("Hemoglobin", "Hemoglobin"), _
                                     New TTXFieldMapping("Lead", "Lead"), _
                                     New TTXFieldMapping("Ep", "Ep"), _
                                     New TTXFieldMapping("ExceptionReasonCode", "ExceptionReasonCode")}
    End Sub

End Class
