Imports WIC.Reporting

''' <summary>
''' definitions for the WIC Closeout Summary Report
''' </summary>
Public Class WICCloseOutSummaryReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ReportLocation = pathBuilder.Append("..\Reports\WICCloseoutSummary.rpt").ToString()
    End Sub

    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            ' If the resource lookup throws, the exception is rethrown to the caller and no
            ' instance is returned.
            Me.Name = resMgr.GetString(20059)


            resMgr = Nothing

            Me.ReportPath = ReportLocation
            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
