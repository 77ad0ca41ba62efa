' Combines order item list data, the caller's parameters, the OrderForm.rpt path and
' OrderFormReportMapping into a single report definition named Order Form.
Imports RALRIVEL.Reporting
Imports RALRIVEL.Inventory

Namespace WIC.Windows.Inventory
    Public Class OrderFormReportDefinition
        Inherits TTXReportDefinition

#Region "Constants and Variables"

        Private Shared ReportParameters As IReportParameter()

        ''' <summary>
        ''' Resolved once from the application base directory to a Reports folder one level up.
        ''' </summary>
        Private Shared ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\OrderForm.rpt"

#End Region

        ''' <summary>
        ''' Constructor.
        ''' </summary>
        ''' <param name="data">Order form report data</param>
        Public Sub New(ByVal data As OrderItemReportListItems, _
           ByVal reportParameters() As IReportParameter)
            MyBase.New()
            Me.Name = "Order Form"
            Me.ReportPath = ReportName
            Me.Parameters = reportParameters
            Me.Data = data
            Me.TTXTableMapping = New OrderFormReportMapping
        End Sub

    End Class
End Namespace
