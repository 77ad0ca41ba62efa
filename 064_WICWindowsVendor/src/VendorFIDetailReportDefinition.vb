Imports WIC.Common
Imports Wic.Reporting
Imports System.Text

''' <summary>
''' Definition Class for Vendor Summary By Vendor and FI Detail By Vendor Reports.
''' </summary>
Public Class VendorFIDetailReportDefinition
    Inherits TTXReportDefinition
#Region "Class Constants"
    ''' <summary>
    ''' Path to the FI detail report. All reports are ment to be relative to each other folder.
    ''' </summary>
    Shared ReadOnly ReportName1 As String
    ''' <summary>
    ''' Path to the alternate report.
    ''' </summary>
    Shared ReadOnly ReportName2 As String
    ''' <summary>
    ''' Report parameters for report.
    ''' </summary>
    Shared ReportParameters As IReportParameter()
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Builds both report paths once, before the first instance is built. The flag in the
    ''' constructor then chooses between them.
    ''' </summary>
    Shared Sub New()
        Dim loadLocation As StringBuilder
        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName1 = loadLocation.Append("..\Reports\VendorFIDetailByVendor.rpt").ToString
        ' A fresh builder is needed because Append changes the builder in place. Reusing the first
        ' one would give ...VendorFIDetailByVendor.rpt..\Reports\VendorSummaryByVendor.rpt.
        loadLocation = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportName2 = loadLocation.Append("..\Reports\VendorSummaryByVendor.rpt").ToString
    End Sub
    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal flag As Boolean)
        Try
            ' True selects FI Detail By Vendor and False selects Vendor Summary By Vendor. Both
            ' reports get the same parameters and DataSet.
            If flag Then
                MyBase.Name = "FI Detail By Vendor"
                MyBase.ReportPath = ReportName1
                MyBase.ReportPath = ReportName1

            Else
                MyBase.Name = "Vendor Summary By Vendor"
                MyBase.ReportPath = ReportName2
                MyBase.ReportPath = ReportName2
            End If
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
#End Region
End Class
