Imports WIC.Reporting
Imports WIC.Common
Public Class OneToOneReconciliationReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReportParameters As IReportParameter()

    ''' <summary>
    ''' Path is resolved from the application base directory once, on first use of the class.
    ''' </summary>
    Private Shared ReadOnly ReportLocation As String = AppDomain.CurrentDomain.BaseDirectory + "..\Reports\" + "rptOneToOneRecon.rpt"

    ''' <summary>
    ''' No TTX mapping is set here. The DataSet is handed to the base as Data as given.
    ''' </summary>
    Public Sub New(ByVal dataSet As DataSet, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = "One to One Reconciliation Report"
        MyBase.ReportPath = ReportLocation
        MyBase.Parameters = reportParameters
        MyBase.Data = dataSet
    End Sub

End Class
