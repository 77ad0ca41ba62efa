Imports WIC.Reporting

''' <summary>
''' definitions for the Food Obligations vs. Expenditures Report
''' </summary>
Public Class FoodObligationsExpendituresReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' sets the reportlocation name
    ''' </summary>
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters() As IReportParameter

    Shared Sub New()
        Dim pathBuilder As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory())
        ' This stores only the folder, ending in a backslash, so the per-instance file name can be
        ' appended directly.
        ReportLocation = pathBuilder.Append("..\Reports\").ToString()
    End Sub

    ''' <summary>
    ''' Constructor  
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            Me.Name = resMgr.GetString(20040)


            resMgr = Nothing

            ' For example, "Oblig.rpt" becomes "<base>..\Reports\Oblig.rpt".
            Me.ReportPath = ReportLocation & reportName

            Me.Parameters = reportParameters
            Me.Data = Dataset
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
