Imports Wic.Reporting
Imports WIC.Common
Imports System.Text

''' <summary>
''' Definition Class for Vendor Summary By Peer Group Report.
''' </summary>
Public Class VendorSummaryByPeerGroupDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"
    ''' <summary>
    ''' Path to the report. All reports are ment to be relative to each other folder.
    ''' </summary>
    Shared ReadOnly ReportLocation As String
    ''' <summary>
    ''' Report parameters for report.
    ''' </summary>
    Shared ReportParameters As IReportParameter()

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Runs once, before the first instance is built, so the path is fixed for the life of the
    ''' process and is shared by every instance.
    ''' </summary>
    Shared Sub New()
        Dim loadLocation As StringBuilder
        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' The relative part is appended with no separator, so it relies on the base directory
        ' ending in one. For example, C:\App\bin\ gives
        ' C:\App\bin\..\Reports\VendorSummaryByPeerGroup.rpt.
        ReportLocation = loadLocation.Append("..\Reports\VendorSummaryByPeerGroup.rpt").ToString
    End Sub
    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim ResourceManager As New ResourceManager
            MyBase.Name = "Vendor Summary By Peer Group Report"
            ResourceManager = Nothing

            ' ReportLocation already holds the full file path, so no file name is added here.
            MyBase.ReportPath = ReportLocation

            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
#End Region
End Class
