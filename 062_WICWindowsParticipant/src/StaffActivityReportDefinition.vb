' Builds the settings for the staff activity report. The title is looked up from a shared resource
' method, and a DataSet and parameters are bound to the fixed file StaffActivityReport.rpt in the
' Reports folder.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities
Imports System.Text

Public Class StaffActivityReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    Shared Sub New()
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
    End Sub

    Public Sub New(ByVal Dataset As System.Data.DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String, ByVal IsStatewideReport As Boolean)
        Try
            ' The title comes from GetReportTitle with the StaffActivityRpt value rather than a
            ' literal, so it follows whatever text that method returns.
            Name = WIC.Common.ResourceManager.GetReportTitle(WIC.Common.CrystalReportTypeEnum.StaffActivityRpt)

            ReportPath = ReportLocation + "StaffActivityReport.rpt"
            Parameters = reportParameters
            Data = Dataset

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
