Imports WIC.Reporting
''' <summary>
''' TTX table mapping for the grocery list receipt, with each field mapped to a field of the
''' same name.
''' </summary>
Public Class GroceryListReceiptTTXMappings
    Inherits TTXTableMapping

    ''' <summary>
    ''' Creates instance of TTX mappings for Food Package/ Grocery List report. 
    ''' </summary>
    ''' <remarks>
    ''' This is needed for now since TTX mapping needs name/id/state and the data
    ''' for the report is coming from a common report mapping   
    ''' </remarks>
    Public Sub New()
        MyBase.New("FoodPackageListReceipt_ttx", "GroceryListReceipt")


        ' Define TTX field mappings'
        Dim mappings() As TTXFieldMapping = {
                                                New TTXFieldMapping("ParticipantInfo", "ParticipantInfo"),
                                               New TTXFieldMapping("GrocerySummaryDetail", "GrocerySummaryDetail"),
                                               New TTXFieldMapping("DistributionItemDetail", "DistributionItemDetail"),
                                               New TTXFieldMapping("BrandFoodItemDetail", "BrandFoodItemDetail"),
                                               New TTXFieldMapping("TotalLine", "TotalLine")}


        ' The five names match the columns of GroceryListReceiptMapping, so they must change
        ' together.
        Me.TTXFieldMappings = mappings

    End Sub

End Class
