' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.FoodInstrumentService: the food-instrument operations that no manager serves as the client calls them,
' written from their callers: the active food distribution items as one table (064 frmComplianceBuyManagement's benefit
' grids list each one's DESCRIPTION by its DISTRIBUTIONITEMID), the rows 050's FoodDistributionItemMapping reads; the
' EBT categories and subcategories (064 frmEBTRedemption), as the agent's offline branch loads them (050 EbtCategories).

Namespace Global.WicServicesStandIn.Operations

    Public Class FoodInstrumentService
        Inherits WIC.Common.BusinessManagerBase

        Public Function GetActiveFoodDistributionItems() As DataTable
            Dim items As New DataTable("FOODDISTRIBUTIONITEM")
            Try
                DBHelper.FillTable("SELECT * FROM FOODDISTRIBUTIONITEM WHERE ACTIVE = 'Y' ORDER BY DESCRIPTION", items)
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return items
        End Function

        Public Function GetEbtCatSubcats(ByVal LoadOnlyUnused As Boolean) As DataSet
            Dim categories As New WIC.FoodInstruments.EbtCategories(New WIC.FoodInstruments.dsFoodInstruments)
            categories.LoadCatSubcats(LoadOnlyUnused)
            Return categories.DataSet
        End Function

    End Class

End Namespace
