' Describes the participant insurance type report, binding the insurance type list items through
' ParticipantInsuranceTypeReportMapping to ParticipantInsuranceType.rpt with the caller's
' parameters.
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.CaseloadMgmt
Public Class ParticipantInsuranceTypeReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReportParameters As IReportParameter()

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "ParticipantInsuranceType.rpt"

    Public Sub New(ByVal data As ParticipantInsuranceTypeListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "Participant Insurance Type Report"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        MyBase.TTXTableMapping = New ParticipantInsuranceTypeReportMapping
    End Sub

End Class
