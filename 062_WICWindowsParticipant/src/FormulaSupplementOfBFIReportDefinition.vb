' Binds a caller-supplied DataSet and parameters to the formula supplementation report. Unlike the
' list-based definitions, no table mapping is set.
Imports WIC.Reporting
Imports WIC.Reporting.TTXTableMapping
Imports WIC.CaseloadMgmt



Public Class FormulaSupplementOfBFIReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition
    Private Shared ReportParameters() As IReportParameter

    ''' <summary>
    ''' Despite its name, this holds the full .rpt file path, not just a folder.
    ''' </summary>
    Private Shared ReadOnly ReportLocation As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptFormulaSupplementOfBFI.rpt"

    Public Sub New(ByVal dataSet As DataSet, _
                ByVal reportParameters() As IReportParameter)

            Me.Name = "Formula Supplementation Of Breastfed Infants"
            Me.ReportPath = ReportLocation
            Me.Parameters = reportParameters
            Me.Data = dataSet
    End Sub

End Class
