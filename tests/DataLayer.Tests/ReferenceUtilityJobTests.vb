''' <summary>The reference utility's jobs (WicRefUtil) on the shipped reference data.</summary>
Public Class ReferenceUtilityJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheFoodItemWizardNamesTheFoodPackageOfEachInfantAgeCategory()
        ' As the food item wizard's second step opens its base category limits page (U1), which names the food packages.
        Dim names As New WIC.FoodInstruments.FoodPackageName()
        Assert.Equal("I-Not Breastfeeding", names.GetDesc("I14X"))
    End Sub

End Class
