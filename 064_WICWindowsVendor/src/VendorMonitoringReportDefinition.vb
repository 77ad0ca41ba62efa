' Configures the vendor monitoring report together with one subreport. The main report and the
' subreport named MonitoringSubReport receive the same list items, each through its own monitoring
' table mapping. The .rpt path is computed once in the shared constructor.
Imports WIC.Common
Imports Wic.Reporting
Imports System.Text
Imports WIC.Vendor


Public Class VendorMonitoringReportDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"

    Shared ReadOnly ReportName As String

#End Region

#Region "Constructors"

    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName = loadLocation.Append("..\Reports\VendorMonitoring.rpt").ToString()
    End Sub

    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal vendorMonitoringReportListItems As VendorMonitoringReportListItems, ByVal reportParameters As IReportParameter() _
        )

        MyBase.Name = "Vendor Monitoring"
        MyBase.ReportPath = ReportName

        MyBase.Parameters = reportParameters
        MyBase.Data = vendorMonitoringReportListItems
        MyBase.TTXTableMapping = New VendorMonitoringReportMapping

        ' SUB REPORT DEFINITIONS

        Me.SubReportDefinitions = New SubReportDefinitions
        ' The collection was just replaced with a new empty one, so this subreport becomes its
        ' only entry.
        Dim vendorMonitoringSubReportDefinition As New SubReportDefinition

        With vendorMonitoringSubReportDefinition
            .SubReportName = "MonitoringSubReport"
            ' Reads the Data assigned above, so the subreport gets the same list items; this line
            ' must stay after that assignment.
            .Data = Me.Data
            .TTXTableMapping = New VendorMonitoringReportMapping
        End With

        ' Without this Add, the new collection would stay empty and the subreport would have no
        ' definition.
        SubReportDefinitions.Add(vendorMonitoringSubReportDefinition)

    End Sub

#End Region
End Class
