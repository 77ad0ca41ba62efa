' Sets up the food instrument type reference report in two variants. The Boolean only chooses the
' display name, by type or by quantity. Both variants use the same .rpt file, data items and
' mapping, and an empty subreport collection.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.FoodInstruments

Public Class FITypeReferenceByTypeReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    Private Shared ReportParameters() As IReportParameter

    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\FITypeReference.rpt"

    Public Sub New(ByVal data As WIC.FoodInstruments.FITypeReferenceReportListItems, _
                       ByVal reportParameters() As WIC.Reporting.IReportParameter, ByVal IsFIByTypeReport As Boolean)
        If IsFIByTypeReport Then
            Me.Name = "Food Instrument Type Reference by Type Report"
        Else
            Me.Name = "Food Instrument Type Reference by Quantity Report"

        End If
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New FITypeReferenceByTypeReportMapping()
        ' Left empty; no subreport definitions are added.
        Me.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions()

    End Sub

End Class
