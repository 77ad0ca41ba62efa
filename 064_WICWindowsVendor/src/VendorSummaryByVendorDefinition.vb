Imports Wic.Reporting
Imports WIC.Common
Imports System.Text

''' <summary>
''' Definition Class for Vendor Summary By Vendor Report.
''' </summary>
Public Class VendorSummaryByVendorDefinition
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
    ''' Runs once, before the first instance is built, and fixes the Reports folder for the life of
    ''' the process.
    ''' </summary>
    Shared Sub New()
        Dim loadLocation As StringBuilder
        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' Only the folder is kept, ending in a separator, so a bare file name can be appended per
        ' instance.
        ReportLocation = loadLocation.Append("..\Reports\").ToString
    End Sub
    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim ResourceManager As New ResourceManager
            MyBase.Name = "Vendor Summary By Vendor Report"
            ResourceManager = Nothing

            ' This is the same .rpt file that VendorFIDetailReportDefinition uses when its flag is
            ' False, so changing the file affects both.
            MyBase.ReportPath = ReportLocation & "VendorSummaryByVendor.rpt"

            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
#End Region
End Class
