Imports Wic.Reporting
Imports WIC.Common
Imports System.Text

''' <summary>
''' Definition Class for Vendor Error Analysis Report.
''' </summary>
Public Class VendorErrorAnalysisReportDefinition

    Inherits TTXReportDefinition
#Region "Class Constants"

    ''' <summary>
    ''' Location of the report.
    ''' </summary>
    Shared ReadOnly ReportLocation As String
    ''' <summary>
    ''' Report parameters for report.
    ''' </summary>
    Shared ReportParameters As IReportParameter()

#End Region

#Region "Constructors / Destructors"

    ''' <summary>
    ''' Runs once, before the first instance is built, and fixes the report path for the life of the
    ''' process.
    ''' </summary>
    Shared Sub New()
        Dim loadLocation As StringBuilder
        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' Unlike several sibling definitions, ReportLocation holds the full file path here, not
        ' just the folder.
        ReportLocation = loadLocation.Append("..\Reports\VendorErrorAnalysis.rpt").ToString
    End Sub

    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter())
        Try
            Dim ResourceManager As New ResourceManager
            MyBase.Name = "Vendor Error Analysis"
            ResourceManager = Nothing

            ' Assigned unchanged because ReportLocation already ends in VendorErrorAnalysis.rpt.
            ' Appending a file name would break the path.
            MyBase.ReportPath = ReportLocation
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

#End Region

End Class
