Imports WIC.Common
Imports Wic.Reporting
Imports System.Text

''' <summary>
''' Definition Class for Vendor No Redemption in Last 90 Days Report.
''' </summary>
Public Class VendorsWithNoRedemptionsInLast90DaysReportDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"
    ''' <summary>
    ''' Path to the report. All reports are ment to be relative to each other folder.
    ''' </summary>
    Shared ReadOnly ReportName As String
    ''' <summary>
    ''' Report parameters for report.
    ''' </summary>
    Shared ReportParameters As IReportParameter()
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Runs once, before the first instance is built, and fixes the report path for the life of the
    ''' process.
    ''' </summary>
    Shared Sub New()
        Dim loadLocation As StringBuilder
        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' The file name is abbreviated and differs from the report title, so it must match the
        ' .rpt file in the Reports folder exactly.
        ReportName = loadLocation.Append("..\Reports\VendorsNoRdmd90Days.rpt").ToString
    End Sub
    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal VendorNoRedemptionListItems As WIC.Vendor.VendorNoRedemptionListItems, ByVal reportParameters As IReportParameter())
        Try
            Dim ResourceManager As New ResourceManager
            MyBase.Name = "Vendors With No Redemptions In Last 90Days Report"
            ResourceManager = Nothing

            MyBase.ReportPath = ReportName
            MyBase.Parameters = reportParameters
            MyBase.Data = VendorNoRedemptionListItems
            ' Unlike the DataSet-based definitions, this one receives an item list, so it also
            ' needs a table mapping for its fields.
            MyBase.TTXTableMapping = New VendorsWithNoRedemptionsInLast90DaysReportMapping

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
#End Region
End Class
