' Assigns a fixed display name, the .rpt path under the Reports folder beside the base directory,
' the caller's parameters and clinic activity items, and a matching table mapping, giving the
' clinic activity report; no subreports are added.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class ClinicActivityReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptClinicActivityReport.rpt"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="clinicActivityListItems">The clinic activity list </param>
    ''' <param name="reportParameters">Report parameters</param>
    Public Sub New(ByVal clinicActivityListItems As WIC.CaseloadMgmt.ClinicActivityListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Clinic Activity"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = clinicActivityListItems
        Me.TTXTableMapping = New ClinicActivityReportMapping()

    End Sub
End Class
