' Packages multi-use breast pump detail list items and the caller's parameters into a report
' definition for rptMultiuseBreastpumpDetailList.rpt, mapped by
' MultiUseBreastPumpDetailReportMapping.
Imports RALRIVEL.Reporting
Imports RALRIVEL.Inventory

Namespace WIC.Windows.Inventory
    Public Class MultiUseBreastPumpDetailReportDefinition
        Inherits TTXReportDefinition

#Region "Constants and Variables"

        Private Shared ReportParameters As IReportParameter()

        ''' <summary>
        ''' Evaluated once, this path climbs one folder above the application base directory and
        ''' into Reports.
        ''' </summary>
        Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptMultiuseBreastpumpDetailList.rpt"

#End Region

        ''' <summary>
        ''' Constructor.
        ''' </summary>
        ''' <param name="data">The collection of MultiuseBreastpumpDetailListItem.</param>
        Public Sub New(ByVal data As MultiuseBreastpumpDetailListItems, _
           ByVal reportParameters() As IReportParameter)
            MyBase.New()
            Me.Name = "Multiple-use BreastPump Detail Listing"
            Me.ReportPath = ReportName
            Me.Parameters = reportParameters
            Me.Data = data
            Me.TTXTableMapping = New MultiUseBreastPumpDetailReportMapping
        End Sub

    End Class
End Namespace
