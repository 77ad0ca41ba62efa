' Configures the report of vendors without a monitoring visit, plus a subreport named
' MonitoringSubReport. The shared constructor fixes the .rpt path once, and each instance binds
' the list items and a mapping to both the main report and the subreport.
Imports Wic.Reporting
Imports System.Text
Imports WIC.Vendor

Public Class VendorWithoutMonitoringReportDefinition
    Inherits TTXReportDefinition
#Region "Report Constants"

    Shared ReadOnly ReportName As String

#End Region

#Region "Constructors"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName = loadLocation.Append("..\Reports\VendorWithoutMonitoringVisit.rpt").ToString()
    End Sub

    ''' <summary>
    ''' Set report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal vendorWithoutMonitoringReportListItems As VendorWithoutMonitoringReportListItems, ByVal reportParameters As IReportParameter() _
)

        MyBase.Name = "Vendor Without Monitoring"
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = vendorWithoutMonitoringReportListItems
        MyBase.TTXTableMapping = New VendorWithoutMonitoringReportMapping

        ' SUB REPORT DEFINITIONS

        Me.SubReportDefinitions = New SubReportDefinitions
        ' Built after the collection has been replaced with a new empty one, so this subreport
        ' becomes its only entry.
        Dim vendorWithoutMonitoringSubReportDefinition As New SubReportDefinition

        With vendorWithoutMonitoringSubReportDefinition
            .SubReportName = "MonitoringSubReport"
            ' Reads the Data just assigned, so the subreport gets the same items as the main
            ' report; keep this line after that assignment.
            .Data = Me.Data
            ' A separate mapping instance of the same type as the one used by the main report.
            .TTXTableMapping = New VendorWithoutMonitoringReportMapping
        End With

        ' Without this Add, the freshly created collection would carry no subreport.
        SubReportDefinitions.Add(vendorWithoutMonitoringSubReportDefinition)

    End Sub


#End Region
End Class
