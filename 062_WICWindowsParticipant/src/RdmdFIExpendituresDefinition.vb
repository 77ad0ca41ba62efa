' Describes the redeemed food instruments and expenditures report, handing a DataSet with no table
' mapping to a fixed layout file.
Imports WIC.Reporting
Imports System.Text
Imports WIC.Common
Public Class RdmdFIExpendituresDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    ''' <summary>
    ''' Runs once per process, leaving a folder path ending in a backslash, ready for the file name
    ''' to be appended.
    ''' </summary>
    Shared Sub New()
        Dim MyDomain As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = MyDomain.Append("..\Reports\").ToString
    End Sub

    Public Sub New(ByVal Dataset As DataSet, _
                    ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try

            Dim resourceManager As New WIC.Common.ResourceManager
            MyBase.Name = "Redeemed Food Instruments/Expenditures Report"

            resourceManager = Nothing
            ' The layout file is fixed, so this definition always loads RedeemedFIExpenditure.rpt
            ' from the Reports folder.
            MyBase.ReportPath = ReportLocation + "RedeemedFIExpenditure.rpt"
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception

            Throw ex

        End Try

    End Sub
End Class
