' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.FoodInstrumentService: the food-instrument operations that no manager serves as the client calls them,
' written from their callers: the active food distribution items as one table (064 frmComplianceBuyManagement's benefit
' grids list each one's DESCRIPTION by its DISTRIBUTIONITEMID), the rows 050's FoodDistributionItemMapping reads.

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

    End Class

End Namespace
