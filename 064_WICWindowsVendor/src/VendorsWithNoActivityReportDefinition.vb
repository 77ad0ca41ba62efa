Imports Wic.Reporting
Imports WIC.Common
Imports System.Text

''' <summary>
''' Definition Class for Inactive Vendors Report.
''' </summary>
Public Class VendorsWithNoActivityReportDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"
    ''' <summary>
    ''' Path to the reports. All reports are ment to be relative to each other folder.
    ''' </summary>
    Shared ReadOnly ReportLocation As String
    ''' <summary>
    ''' Report parameters for report.
    ''' </summary>
    Shared ReportParameters As IReportParameter()
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Runs once, before the first instance is built, and fixes the folder for the life of the
    ''' process.
    ''' </summary>
    Shared Sub New()
        Dim loadLocation As StringBuilder
        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' Only the Reports folder is stored here, ending in a separator, so the constructor can
        ' append a bare file name.
        ReportLocation = loadLocation.Append("..\Reports\").ToString
    End Sub
    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim ResourceManager As New ResourceManager
            MyBase.Name = "Vendors With No Activity Report"
            ResourceManager = Nothing

            ' The file name differs from the report title, so renaming the .rpt means changing
            ' this string. For example, C:\App\bin\ gives
            ' C:\App\bin\..\Reports\InactiveVendors.rpt.
            MyBase.ReportPath = ReportLocation & "InactiveVendors.rpt"
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
#End Region

End Class
