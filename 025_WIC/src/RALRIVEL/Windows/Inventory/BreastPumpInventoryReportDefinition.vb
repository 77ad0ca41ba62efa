' Sets the breast pump inventory report file, parameters, data and field mapping in one
' constructor call. The flag chooses between the detail and summary data collections. Both path
' constants hold the same .rpt path, so the flag changes only which data is attached.
Imports RALRIVEL.Reporting
Imports RALRIVEL.Inventory
Namespace WIC.Windows.Inventory
    Public Class BreastPumpInventoryReportDefinition
        Inherits TTXReportDefinition
#Region "Constants and Variables"
        Private Shared ReportParameters As IReportParameter()
        ''' <summary>
        ''' BaseDirectory is joined with a relative path, so the file is looked up in a Reports
        ''' folder in the parent of the application folder. For example, C:\App\bin\ gives
        ''' C:\App\bin\..\Reports\rptBreastpumpInventory.rpt.
        ''' </summary>
        Private Shared ReadOnly DetailReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptBreastpumpInventory.rpt"
        Private Shared ReadOnly SummaryReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptBreastpumpInventory.rpt"
#End Region

        ''' <summary>
        ''' Constructor
        ''' </summary>
        ''' <param name="summaryData">BP data</param>
        ''' <param name="detailData">Detail data</param>
        Public Sub New(ByVal summaryData As BPInventoryReportListItems, ByVal detailData As BPInventoryReportListItems, ByVal flag As Boolean, ByVal reportParameters() As IReportParameter)
            MyBase.New()
            Me.Name = "Breastpump Inventory Report"
            If flag = True Then
                Me.ReportPath = DetailReportName
            Else
                Me.ReportPath = SummaryReportName
            End If
            ' reportParameters is the constructor argument, which hides the shared field of the
            ' same name.
            Me.Parameters = reportParameters
            ' When flag is True, summaryData is never attached, and when False, detailData is not,
            ' so the unused argument may be Nothing.
            Me.Data = If(flag, detailData, summaryData)
            Me.TTXTableMapping = New BreastPumpInventoryReportMapping
        End Sub
    End Class
End Namespace
