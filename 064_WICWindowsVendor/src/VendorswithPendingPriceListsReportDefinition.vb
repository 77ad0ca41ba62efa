Imports WIC.Common
Imports Wic.Reporting
Imports System.Text

''' <summary>
''' Definiton Class for Vendor with Pending Price Report.
''' </summary>
Public Class VendorswithPendingPriceListsReportDefinition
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
        ' Only the folder is kept, ending in a separator, so the constructor can append the file
        ' name directly.
        ReportLocation = loadLocation.Append("..\Reports\").ToString
    End Sub
    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal Data As WIC.Vendor.VendorPendingPriceListItems, ByVal reportParameters As IReportParameter())
        Try
            Dim ResourceManager As New ResourceManager
            MyBase.Name = "Vendors with Pending Price Lists Report"
            ' This definition receives pending price list items rather than a DataSet, so it needs
            ' a table mapping for their fields.
            MyBase.TTXTableMapping = New VendorswithPendingPriceListsReportMappings

            ResourceManager = Nothing
            ' The file name is shorter than the report title, so it must match the .rpt in the
            ' Reports folder exactly.
            MyBase.ReportPath = ReportLocation & "VendorPendingPrice.rpt"

            MyBase.Parameters = reportParameters
            MyBase.Data = Data

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
#End Region
End Class
