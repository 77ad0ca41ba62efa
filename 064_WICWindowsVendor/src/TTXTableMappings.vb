' Declares three report table mappings, each a subclass of TTXTableMapping. Each constructor
' passes the base class two names, then assigns the inherited TTXFieldMappings an array of name
' pairs. The classes share no state with one another. Each instance builds its own fixed list when
' it is constructed.
Imports Wic.Reporting
Public Class CivilMoneyPenaltiesReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("VendorCivilMoneyPenalties", "CivilMoneyPenaltyListItem")

        ' Most pairs link a left name to a differently spelled right name, for example CMPDate to
        ' PenaltyDate and AmountPaid to AmountRescinedCollected. This array replaces whatever
        ' value the base constructor left in TTXFieldMappings.
        TTXFieldMappings = New TTXFieldMapping() { _
        New TTXFieldMapping("VendorID", "VendorID"), _
        New TTXFieldMapping("StampNumber", "StampNumber"), _
        New TTXFieldMapping("VendorName", "TradeName"), _
        New TTXFieldMapping("Address1", "PhysicalAddress1"), _
        New TTXFieldMapping("Address2", "PhysicalAddress2"), _
        New TTXFieldMapping("City", "PhysicalCity"), _
        New TTXFieldMapping("StateCd", "PhysicalStateCd"), _
        New TTXFieldMapping("ZipCode", "PhysicalZipCode"), _
        New TTXFieldMapping("CMPDate", "PenaltyDate"), _
        New TTXFieldMapping("StaffMember", "StaffMember"), _
        New TTXFieldMapping("LengthOfDisq", "DisqDays"), _
        New TTXFieldMapping("AmountAssessed", "PenaltyAssessed"), _
        New TTXFieldMapping("AmountPaid", "AmountRescinedCollected"), _
        New TTXFieldMapping("LastPaymentReceivedDate", "DateReceived"), _
        New TTXFieldMapping("AmountUnPaid", "UnPaidBalance")}
    End Sub
End Class

Public Class CorporateStoreListingReportMapping
    Inherits TTXTableMapping

    Public Sub New()
		MyBase.New("CorporateStore_ttx", "CorporateStore")

		' Unlike the penalty mapping, every one of these eleven pairs repeats the same name on
		' both sides, including CorporareParentName as spelled.
		TTXFieldMappings = New TTXFieldMapping() { _
            New TTXFieldMapping("VendorId", "VendorId"), _
        New TTXFieldMapping("VendorName", "VendorName"), _
        New TTXFieldMapping("PhysicalAddress1", "PhysicalAddress1"), _
        New TTXFieldMapping("PhysicalAddress2", "PhysicalAddress2"), _
        New TTXFieldMapping("PhysicalCity", "PhysicalCity"), _
        New TTXFieldMapping("PhysicalZipCode", "PhysicalZipCode"), _
        New TTXFieldMapping("CorporateParentId", "CorporateParentId"), _
        New TTXFieldMapping("CorporareParentName", "CorporareParentName"), _
        New TTXFieldMapping("MonthOfRedemption", "MonthOfRedemption"), _
        New TTXFieldMapping("NumFIRedeemed", "NumFIRedeemed"), _
        New TTXFieldMapping("AmountOfFIRedeemed", "AmountOfFIRedeemed")}
	End Sub
End Class

Public Class AveActualPriceComparisonMappings
    Inherits TTXTableMapping

    Public Sub New()
        ' The first name ends in _ttx, as with the corporate store mapping; the penalty mapping's
        ' first name does not.
        MyBase.New("AverageActualPriceComparison_ttx", "AveActualPriceComparisonListItems")

        ' As with the corporate store list, each of these nine pairs uses one identical name on
        ' both sides, so a rename should keep both sides equal.
        TTXFieldMappings = New TTXFieldMapping() { _
    New TTXFieldMapping("PeerGroup", "PeerGroup"), _
    New TTXFieldMapping("FoodInstrumentType", "FoodInstrumentType"), _
    New TTXFieldMapping("ItemQuantity", "ItemQuantity"), _
    New TTXFieldMapping("FoodItem", "FoodItem"), _
    New TTXFieldMapping("VendorID", "VendorID"), _
    New TTXFieldMapping("TradeName", "TradeName"), _
    New TTXFieldMapping("TotalRedeemed", "TotalRedeemed"), _
    New TTXFieldMapping("RedeemedOvrAverage", "RedeemedOvrAverage"), _
    New TTXFieldMapping("AvgPrice", "AvgPrice")}

    End Sub ' New
End Class
