Imports WIC.Vendor

''' <summary>
''' V10 voucher batches and V8 peer group pricing of VendorList (040) down to the views they read, through 059's
''' VendorManager as the web services serve the windows; the checks are the seeded formula checks of Ana Rivera
''' (60000011-13, nine cans of 203 each) and Capital Pharmacy (103, peer group 2, whose vendors' price lists average 203).
''' </summary>
Public Class VoucherAndPeerPriceViewJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    ''' <summary>A batch of Capital Pharmacy with the check found by its number and added as a voucher (frmVRVoucherDetails).</summary>
    Private Function BatchWithVoucher(serialNo As String, rejectionCode As String) As VoucherBatch
        Dim manager As New VendorManager()
        Dim batch = manager.SaveVoucherBatch(New VoucherBatch With {.VendorID = "103", .StampNumber = "1003", .StatusCd = "O", .DateOpened = Date.Today})
        Dim items = manager.SearchForVoucherDetail(serialNo, batch.VoucherBatchID)
        Dim rejections As New VoucherReconciliationRejections
        If rejectionCode IsNot Nothing Then rejections.Add(New VoucherReconciliationRejection With {.RejectionDate = Date.Today, .RejectionCode = rejectionCode})
        manager.SaveVoucherDetails(New VoucherReconciliation With {.VoucherBatchID = batch.VoucherBatchID, .SerialNo = serialNo, .PresentmentAmt = 150D,
                                   .PaidAmt = 140D, .RedeemedDate = Date.Today, .ReconciledDate = Date.Today, .RejectVoucher = "N"}, items, rejections)
        Return batch
    End Function

    ''' <summary>V10 Add voucher, Find: the check's items with the quantity issued, at the peer group's maximum price.</summary>
    <Fact>
    Public Sub AVouchersItemsAreFoundByItsNumber()
        Call New VendorManager().RecalculatePeerPrice(10, "2")
        Dim batch = New VendorManager().SaveVoucherBatch(New VoucherBatch With {.VendorID = "103", .StatusCd = "O", .DateOpened = Date.Today})

        Dim item = Assert.Single(New VendorManager().SearchForVoucherDetail("60000011", batch.VoucherBatchID).Cast(Of VoucherDetailItem)())

        Assert.Equal("Infant formula, 12 oz can", item.Description)
        Assert.Equal(9, item.ItemQuantity)
        Assert.Equal(159.75D, item.MaxAmount)
    End Sub

    ''' <summary>V10 batch details: a voucher added to the batch is listed with its participant and amounts.</summary>
    <Fact>
    Public Sub AVoucherAddedShowsInTheBatchsGrid()
        Dim batch = BatchWithVoucher("60000012", Nothing)

        Dim voucher = Assert.Single(New VendorManager().SearchForVoucherBatchVouchers(CStr(batch.VoucherBatchID)).Cast(Of VoucherBatchVoucher)())

        Assert.Equal("00000101", voucher.StateWicID)
        Assert.Equal("Rivera, Ana", voucher.Participant)
        Assert.Equal(140D, voucher.PaidAmt)
    End Sub

    ''' <summary>V10 Print Statement: the batch's voucher with its rejection reason, the vendor and the batch's totals.</summary>
    <Fact>
    Public Sub AVoucherAddedShowsOnTheBillingStatement()
        Dim batch = BatchWithVoucher("60000013", "2")

        Dim line = Assert.Single(New VendorManager().GetVendorBillingStatementData("103", CStr(batch.VoucherBatchID)).Cast(Of VendorBillingStmtListItem)())

        Assert.Equal("Capital Pharmacy", line.TradeName)
        Assert.Equal("60000013", line.SerialNo)
        Assert.Equal("Past last day to use", line.RejectionReason)
        Assert.Equal(1, line.NumberVouchers)
        Assert.Equal(140D, line.TotalPaidAmt)
    End Sub

    ''' <summary>V8 Peer Group Average, Recalculate Prices: the food basket lists the vendors' average and its maximum.</summary>
    <Fact>
    Public Sub RecalculatedPricesShowInTheFoodBasket()
        Dim item = Assert.Single(New VendorManager().RecalculatePeerPrice(10, "2").Cast(Of FoodBasketItem)())

        Assert.Equal("Infant formula, 12 oz can", item.Description)
        Assert.Equal(16.14D, item.AveragePrice)
        Assert.Equal(17.75D, item.MaxPrice)
    End Sub

    ''' <summary>V8 Recalculation: a new peer group's price of a check type is its items' maximum prices times quantities.</summary>
    <Fact>
    Public Sub RecalculationPricesTheCheckTypesOfANewPeerGroup()
        Dim manager As New VendorManager()
        Dim group = manager.SavePeerGroup(New PeerGroup With {.Description = "Corner stores", .PercentOver = "10"})
        manager.SavePeerGroupFoodItem(False, New PeerGroupFoodItem With {.PeerGroupId = group.PeerGroupCode, .DistributionItemId = 203, .OverridePrice = 15D, .FoodBasketQuantity = 1})

        manager.RecalculateAllPeerPrices()

        Dim helper = manager.DBHelper
        Assert.Equal(148.5D, CDec(helper.ExecuteScalar("SELECT PRICE FROM PEERGROUPFOODINSTTYPEPRICE WHERE FOODINSTRUMENTTYPE = '10002' AND PEERGROUP = " & group.PeerGroupCode)))
    End Sub

End Class
