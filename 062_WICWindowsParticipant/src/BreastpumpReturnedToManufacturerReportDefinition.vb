' Sets up the breastpumps returned to manufacturer report by storing the caller's returned-pump
' items and parameters on the inherited report properties, together with a fixed name, .rpt path
' and table mapping.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.Breastfeeding

Public Class BreastpumpReturnedToManufacturerReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' The ..\ segment steps up one folder from the base directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BreastpumpReturnedToManufacturer.rpt"

    Public Sub New(ByVal breastpumpReturnedToManufacturerListItems As WIC.Breastfeeding.BreastpumpReturnedToManufacturerListItems, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Breastpump Returned To Manufacturer Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = breastpumpReturnedToManufacturerListItems
        Me.TTXTableMapping = New BreastpumpReturnedToManufacturerReportMapping()
    End Sub

End Class
