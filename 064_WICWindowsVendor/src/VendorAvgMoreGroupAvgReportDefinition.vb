Imports Wic.Reporting
Imports WIC.Common
Imports System.Text

''' <summary>
''' Definition Class for Average Cost Of Food Packages Report.
''' </summary>
Public Class VendorAvgMoreGroupAvgReportDefinition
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
        ' Stores only the folder, which ends in a separator. The file name is appended in the
        ' instance constructor.
        ReportLocation = loadLocation.Append("..\Reports\").ToString()
    End Sub
    ''' <summary>
    ''' Sets report configuration (ReportName, ReportPath, DataObject).
    ''' </summary>
    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim ResourceManger As New ResourceManager
            MyBase.Name = "Vendors Whose Average Food Package Cost is More Than 10% Above Peer Group Average Report"
            ResourceManger = Nothing

            ' The .rpt file name is short and differs from the Name above, so the report file must
            ' keep exactly this name.
            MyBase.ReportPath = ReportLocation & "VendorAvgMore10PctAboveGrpAvg.rpt"
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
#End Region
End Class
