Imports WIC.Reporting

''' <summary>
''' The VaccineCoverage Report definition. 
''' </summary>
Public Class VaccineCoverageReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\VaccineCoverageReport.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a VaccinecCoverage Report. The Vaccine Coverage report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Participant.ImmunizationDoseItems, ByVal reportParameters() As IReportParameter)
        ' Lists vaccine doses for an individual, using the criteria the user picked.
        MyBase.New()

        Me.Name = "Individual Vaccine Coverage Report"

        ' Resolved once per process into the Reports folder one level above the base
        ' directory.
        Me.ReportPath = VaccineCoverageReportDefinition.ReportName

        ' The caller's parameters are assigned unchanged.
        Me.Parameters = reportParameters

        Me.Data = data

        ' A fresh mapping per definition ties the dose items to the report's tables.
        Me.TTXTableMapping = New VaccineCoverageReportMapping

    End Sub

#End Region

End Class
