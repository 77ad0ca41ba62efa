' Sets up the goal setting report by storing the caller's goal setting items and parameters, a
' fixed name and .rpt path, and a matching table mapping on the inherited report properties.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt

Imports WIC.Common

Public Class GoalSettingReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\GoalSetting.rpt"

    Public Sub New(ByVal data As WIC.CaseloadMgmt.GoalSettingListItems, _
                       ByVal reportParameters() As WIC.Reporting.IReportParameter)
        Me.Name = "Goal Setting Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New GoalSettingReportMapping()
    End Sub
End Class
