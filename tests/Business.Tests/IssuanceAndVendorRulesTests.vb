' Tests issuance rules on BenefitsIssuanceItem, ItemPurchaseSizes and FoodInstruments, and the
' vendor status rule in VendorStatusEnum. Each issuance test builds its own item or sizes, runs
' one method, and checks a quantity, per-check totals or a yes/no result.
Imports WIC.FoodInstruments
Imports WIC.Vendor

Public Class BenefitsIssuanceTests

    ''' <summary>
    ''' Builds a proratable item with a prescribed 10 and a single purchase size of 3, prorates it
    ''' by the given package size code, and returns the quantity that is left.
    ''' </summary>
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
        ' Code "0" keeps the prescribed 10, and codes "1" to "3" give 9, 6 and 3, each a multiple
        ' of the single size of 3.
        Assert.Equal(10D, ProratedQuantity("0"))
        Assert.Equal(9D, ProratedQuantity("1"))
        Assert.Equal(6D, ProratedQuantity("2"))
        Assert.Equal(3D, ProratedQuantity("3"))
    End Sub

    <Fact>
    Public Sub AFrontLoadedItemPutsOnItsLastCheckOnlyWhatIsLeft()
        ' 10 single cans on 3 checks of at most 4: 4, 4 and 2, not 4, 4 and 4.
        Dim item As New BenefitsIssuanceItem()
        item.PrescribedQuantity = 10
        item.MaxQtyOnCheck = 4
        Dim sizes As New ItemPurchaseSizes()
        Dim can As New ItemPurchaseSize()
        can.Quantity = 1
        sizes.Add(can)
        item.SetAndProrateItemQty("0", sizes)
        item.PlaceFrontLoadItem(3)
        Assert.Equal({4, 4, 2}, item.Checks.Select(Function(c) c.CheckItems.Sum(Function(i) i.Qty)))
    End Sub

    <Fact>
    Public Sub ThirteenIsMadeOfASevenAndASixWhenTheMiddleSizesFirstTakeNothing()
        ' Sizes 10, 7, 6 and 2: 1 x 10 leaves 3, which neither 7 nor 6 take and 2 leaves 1 of.
        Dim sizes As New ItemPurchaseSizes()
        For Each quantity In {10, 7, 6, 2}
            sizes.Add(New ItemPurchaseSize With {.Quantity = quantity})
        Next
        ' The search runs on a task with a 10-second wait, so a search that never ends fails the
        ' test instead of hanging it.
        Dim search = Task.Run(Function() sizes.CanDistribute(13))
        Assert.True(search.Wait(10000), "The search did not end.")
        Assert.True(search.Result)
    End Sub

    <Fact>
    Public Sub APaidDirectShipmentInstrumentLeftUnvoidedLeavesTheUnpaidOnesVoided()
        Dim instruments As New WIC.FoodInstruments.FoodInstruments()
        ' One instrument is voided and the other is paid, so none is both unpaid and unvoided, and
        ' the check holds.
        instruments.Add(New FoodInstrument With {.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment, .VoidedDate = #12/1/2026#})
        instruments.Add(New FoodInstrument With {.DeliverySystemType = WIC.Common.Enums.DeliverySystemType.DirectShipment, .PaidDate = #11/20/2026#})
        Assert.True(instruments.AllUnpaidInstrumentsVoided())
    End Sub

End Class

Public Class VendorStatusTests

    <Fact>
    Public Sub ATerminationActivityIsOnlyForTerminatedOrDisqualifiedVendors()
        ' The same status "4" passes with activity 8 but fails with 3, so validity depends on the
        ' status and activity pair, not on the status alone.
        Assert.True(VendorStatusEnum.IsValidForEvents("4", 8, VendorStatusEnum.VendorEventOrActivity.Activity))
        Assert.False(VendorStatusEnum.IsValidForEvents("3", 25, VendorStatusEnum.VendorEventOrActivity.Activity))
        Assert.True(VendorStatusEnum.IsValidForEvents("6", 3, VendorStatusEnum.VendorEventOrActivity.Activity))
        Assert.False(VendorStatusEnum.IsValidForEvents("4", 3, VendorStatusEnum.VendorEventOrActivity.Activity))
    End Sub

End Class
