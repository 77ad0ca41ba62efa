Imports WIC.Reporting

''' <summary>
''' definitions for the Food Instrument Redemption Summary Report
''' </summary>
Public Class FoodInstrumentRedemptionSummaryReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ' This path is relative to the application base directory, one folder up, so it does not
        ' depend on the current working directory.
        ReportLocation = pathBuilder.Append("..\Reports\FIRedemptionSummary.rpt").ToString()
    End Sub

    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            Me.Name = resMgr.GetString(20075)


            resMgr = Nothing

            Me.ReportPath = ReportLocation
            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
