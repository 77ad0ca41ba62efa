' Wraps the pending breast pump receipts data and the caller's parameters into a report
' definition. The definition points at rptBreastpumpPendingReceipts.rpt and uses
' BreastPumpPendingReceiptsReportMapping.
Imports RALRIVEL.Reporting
Imports RALRIVEL.Inventory

Namespace WIC.Windows.Inventory
    Public Class BreastPumpPendingReceiptsReportDefinition
        Inherits TTXReportDefinition

#Region "Constants and Variables"

        Private Shared ReportParameters As IReportParameter()

        ''' <summary>
        ''' Built once from the application base directory, so the .rpt file is expected in a
        ''' Reports folder in the parent of that directory.
        ''' </summary>
        Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptBreastpumpPendingReceipts.rpt"

#End Region

        ''' <summary>
        ''' Constructor.
        ''' </summary>
        ''' <param name="data">The collection of BreastPumpPendingReceiptsListItem.</param>
        Public Sub New(ByVal data As BreastPumpPendingReceiptsListItems, _
           ByVal reportParameters() As IReportParameter)
            MyBase.New()
            Me.Name = "Breast PumpPending Receipts Report"
            Me.ReportPath = ReportName
            ' This is the constructor argument, not the shared field it hides.
            Me.Parameters = reportParameters
            Me.Data = data
            Me.TTXTableMapping = New BreastPumpPendingReceiptsReportMapping
        End Sub

    End Class
End Namespace
