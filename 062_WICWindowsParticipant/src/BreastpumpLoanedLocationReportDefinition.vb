' Binds the caller's loaned location data and parameters to a fixed .rpt file through a matching
' table mapping, for the breastpumps loaned to locations report; no subreports are added.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.Breastfeeding
Public Class BreastpumpLoanedLocationReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' Resolved once from the application base directory.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\BreastpumpLoanedLocation.rpt"

    Public Sub New(ByVal breastpumpLoanedLocations As WIC.Breastfeeding.BreastpumpLoanedLocations, _
                   ByVal reportParameters() As WIC.Reporting.IReportParameter)

        Me.Name = "Breastpumps Loaned to Locations Report"
        Me.ReportPath = ReportName
        Me.Parameters = reportParameters
        Me.Data = breastpumpLoanedLocations
        Me.TTXTableMapping = New BreastpumpLoanedLocationReportMapping()
    End Sub

End Class
