' Sets up the dual enrollment report by storing the caller's enrollment items and parameters, a
' fixed name and .rpt path, and a matching table mapping on the inherited report properties.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class DualEnrollmentReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\DualEnrollment.rpt"

    Public Sub New(ByVal data As WIC.CaseloadMgmt.DualEnrollmentListItems, _
                       ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Dual Enrollment Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New DualEnrollmentReportMapping()
    End Sub

End Class
