Imports WIC.Reporting

''' <summary>
''' definitions for the Obligation Value for Outstanding FIs Issued Report
''' </summary>
Public Class ObligValOutstandingFIsIssuedReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ReportLocation = pathBuilder.Append("..\Reports\").ToString()
    End Sub

    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            ' Unlike the other definitions here, the name comes from a fixed string rather than a
            ' resource lookup.
            Me.Name = "Obligation Value For Outstanding FIs Issued"


            resMgr = Nothing

            ' An empty or Nothing report name leaves ReportPath as just the folder.
            Me.ReportPath = ReportLocation & reportName

            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
