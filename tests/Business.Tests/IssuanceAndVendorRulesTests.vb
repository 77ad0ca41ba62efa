Imports WIC.FoodInstruments
Imports WIC.Vendor

Public Class BenefitsIssuanceTests

    Private Shared Function ProratedQuantity(packageSize As String) As Decimal
        Dim item As New BenefitsIssuanceItem()
        item.PrescribedQuantity = 10
        item.CanProrate = True
        Dim sizes As New ItemPurchaseSizes()
        Dim can As New ItemPurchaseSize()
        can.Quantity = 3
        sizes.Add(can)
        item.SetAndProrateItemQty(packageSize, sizes)
        Return item.ItemQuantity
    End Function

    <Fact>
    Public Sub ThePackageSizeCutsTheBenefitToTheFirstQuantityThePurchaseSizesFill()
        Assert.Equal(10D, ProratedQuantity("0"))
        Assert.Equal(9D, ProratedQuantity("1"))
        Assert.Equal(6D, ProratedQuantity("2"))
        Assert.Equal(3D, ProratedQuantity("3"))
    End Sub

End Class

Public Class VendorStatusTests

    <Fact>
    Public Sub ATerminationActivityIsOnlyForTerminatedOrDisqualifiedVendors()
        Assert.True(VendorStatusEnum.IsValidForEvents("4", 8, VendorStatusEnum.VendorEventOrActivity.Activity))
        Assert.False(VendorStatusEnum.IsValidForEvents("3", 25, VendorStatusEnum.VendorEventOrActivity.Activity))
        Assert.True(VendorStatusEnum.IsValidForEvents("6", 3, VendorStatusEnum.VendorEventOrActivity.Activity))
        Assert.False(VendorStatusEnum.IsValidForEvents("4", 3, VendorStatusEnum.VendorEventOrActivity.Activity))
    End Sub

End Class
