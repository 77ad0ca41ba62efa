' Stores the caller's prescription items and parameters, a fixed name and .rpt path, and a
' matching table mapping on the inherited properties, giving the food prescriptions report; no
' subreports are added.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt
Public Class FoodPrescriptionReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReportParameters() As IReportParameter

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\FoodPrescriptions.rpt"

    Public Sub New(ByVal data As WIC.CaseloadMgmt.FoodPrescriptionReportListItems, _
                       ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Food Prescriptions Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New FoodPrescriptionReportMapping()

    End Sub

End Class
