' Builds the settings for the statewide education summary by binding a contacts list and
' parameters to StatewideEducationSummary.rpt through its mapping. The path is computed once for
' the class.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.CaseloadMgmt

Public Class StatewideEducationContactReportDefinition
    Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\Reports\StatewideEducationSummary.rpt")
    Public Sub New(ByVal data As StatewideEducationContactsListItems, ByVal reportParameters As IReportParameter())
        Name = "Statewide Education Summary"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        ' The mapping tells the base class how to turn the contacts list into the table that the
        ' .rpt file reads.
        Me.TTXTableMapping = New StatewideEducationContactReportMapping
    End Sub
End Class
