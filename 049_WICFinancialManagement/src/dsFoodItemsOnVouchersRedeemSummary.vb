''' <summary>
''' The data of the Food Items on Vouchers Redeemed summary: one table, FoodItemsOnVouchersRedeemSummary,
''' whose four columns follow the report's headers (number of checks, sum of food items, food item
''' id, food item description).
''' </summary>
Public Class dsFoodItemsOnVouchersRedeemSummary
    Inherits DataSet

    Public Const TableName As String = "FoodItemsOnVouchersRedeemSummary"

    Public Sub New()
        MyBase.New("dsFoodItemsOnVouchersRedeemSummary")
        Dim table As New DataTable(TableName)
        table.Columns.Add("NumberOfChecks", GetType(Integer))
        table.Columns.Add("SumOfFoodItems", GetType(Integer))
        table.Columns.Add("FoodItemID", GetType(String))
        table.Columns.Add("FoodItemDescription", GetType(String))
        Me.Tables.Add(table)
    End Sub

    ''' <summary>The summary's table.</summary>
    Public ReadOnly Property FoodItemsOnVouchersRedeemSummary() As DataTable
        Get
            Return Me.Tables(TableName)
        End Get
    End Property

End Class
