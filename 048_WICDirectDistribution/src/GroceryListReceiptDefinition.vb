' Describes the food package receipt report. The shared constructor fixes the report file path
' once, and each instance pairs that path with the parameters supplied by the caller, the receipt
' collection as data, and a new receipt TTX table mapping.
Imports WIC.Common
Imports WIC.Reporting

Public Class GroceryListReceiptDefinition
    Inherits TTXReportDefinition

    Private Shared ReadOnly ReportName As String
    Private Shared ReadOnly DefaultReportParameters() As IReportParameter
    Shared Sub New()
        Dim builder As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ' The relative part is added to the application base directory, so the .rpt file is looked
        ' for in a Reports folder inside the parent of that directory.
        ReportName = builder.Append("..\Reports\FoodPackageListReceipt.rpt").ToString
    End Sub


    Public Sub New(ByVal GroceryListReceipts As GroceryListReceipts, ByVal reportParameters() As IReportParameter)
        Name = "Food Package Receipt"

        ReportPath = ReportName
        Parameters = reportParameters
        Data = GroceryListReceipts
        TTXTableMapping = New GroceryListReceiptTTXMappings
    End Sub


End Class
