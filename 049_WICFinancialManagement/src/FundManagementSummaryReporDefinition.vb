Imports WIC.Reporting

''' <summary>
''' definitions for the Fund Management Summary report
''' </summary>
Public Class FundManagementSummaryReporDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ' The result is the Reports folder beside the application folder, plus the fixed file
        ' name.
        ReportLocation = pathBuilder.Append("..\Reports\FundMgmtSummary.rpt").ToString()
    End Sub
    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            Me.Name = resMgr.GetString(20065)

            resMgr = Nothing

            Me.ReportPath = ReportLocation
            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
