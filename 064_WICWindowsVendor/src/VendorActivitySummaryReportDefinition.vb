' Configures the vendor activity summary report from a DataSet the caller supplies: a shared
' constructor fixes the reports folder once, and each instance sets the display name, the .rpt
' path, the parameters and the data on the base definition.
Imports WIC.Vendor
Imports WIC.Common
Imports Wic.Reporting

Public Class VendorActivitySummaryReportDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"
    Shared ReadOnly ReportLocation As String

    Shared ReportParameters As IReportParameter()
#End Region

#Region "Constructors / Destructors"

    ''' <summary>
    ''' Runs once, before the class is first used; for a base directory of C:\App\bin\ it yields
    ''' C:\App\bin\..\Reports\.
    ''' </summary>
    Shared Sub New()
        Dim loadLocation As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = loadLocation.Append("..\Reports\").ToString()
    End Sub

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim ResourceManager As New ResourceManager
            MyBase.Name = "Vendor Activity Summary Report"
            ResourceManager = Nothing
            ' ReportLocation holds only the folder, so the file name is appended here for each
            ' instance.
            MyBase.ReportPath = ReportLocation & "VendorActivitySummary.rpt"
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

#End Region

End Class
