' Builds the full path to the Direct Distribution help file once, and holds the .htm page paths
' for individual screens.
Option Strict On
Option Explicit On
Public NotInheritable Class DirectDistributionHelpConstants
    Public Shared ReadOnly HelpFile As String
    Private Const HelpFileName As String = "..\help\DirectD.chm"

    'Help constant for the DirectD.
    Public Const FoodPackageListSearch As String = "DirectD\Food_Package_List_Search_SCREEN.htm"
    Public Const RedeemFoodPackageList As String = "DirectD\Redeem_Food_Package_List_SCREEN.htm"
    Public Const DistributeBrandFoodItems As String = "DirectD\Distribute_Brand_Food_Items_SCREEN.htm"
    Public Const ViewDistributionHistory As String = "DirectD\View_Distribution_History_SCREEN.htm"
    Public Const ViewDetails As String = "DirectD\View_Details_SCREEN.htm"

    Shared Sub New()
        ' Runs once, before the class is first used; for example, a base directory of C:\App\bin\
        ' gives C:\App\bin\..\help\DirectD.chm, which is the help folder beside bin.
        HelpFile = AppDomain.CurrentDomain.BaseDirectory & HelpFileName
    End Sub
End Class
