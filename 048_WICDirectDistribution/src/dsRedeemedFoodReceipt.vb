Option Strict Off
Option Explicit On

Partial Public Class dsRedeemedFoodReceipt
    Partial Class FoodInstrumentItemsDataTable

    End Class

End Class
