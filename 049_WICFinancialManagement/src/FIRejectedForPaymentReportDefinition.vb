Imports WIC.Reporting

''' <summary>
''' definitions for the FI Rejected For Payment Report
''' </summary>
Public Class FIRejectedForPaymentReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ' This ends in a separator, so callers pass a bare file name.
        ReportLocation = pathBuilder.Append("..\Reports\").ToString()
    End Sub


    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            Me.Name = resMgr.GetString(20073)


            resMgr = Nothing

            ' For example, "Rejected.rpt" gives "<base>..\Reports\Rejected.rpt"; a Nothing name
            ' concatenates as an empty string, leaving only the folder path.
            Me.ReportPath = ReportLocation & _
                            reportName

            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
