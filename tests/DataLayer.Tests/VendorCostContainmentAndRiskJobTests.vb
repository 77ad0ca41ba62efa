' Seeds central-database rows through the services fixture and checks two vendor jobs by what the
' services return. The cost containment test compares a vendor's latest price list with its peer
' group's average prices. It then saves a decision under an event and reads its counts back
' through the follow-up that the save creates. The risk test asks for one redemption criterion and
' one complaint criterion over November 2026 for two vendors in one peer group.
Imports WIC.ServiceAgents

''' <summary>
''' Vendor jobs over their database objects, online as VendorList and VendorFolder run them: the Cost Containment
''' follow-up (064 frmCostContainmentVerification: v_CostContainmentFoodItems, then the decision's price counts in
''' CostContainment) and the High Risk Analysis of the criteria ticked Auto Assign (064 frmHiRisk_Analysis:
''' sp_Vendor_GetRiskFactors).
''' </summary>
Public Class VendorCostContainmentAndRiskJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    ''' <summary>
    ''' The one fixture instance that xUnit shares across every test of this class.
    ''' </summary>
    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' The constructor runs before each test, since xUnit builds a new instance of the class
        ' per test, so every test starts logged on online.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub TheLatestPriceListIsComparedWithThePeerGroupAndTheDecisionKeepsItsCounts()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS, PEERGROUP) VALUES ('571', 'Price Grocery', '5701', '3', 57)")
        central.ExecuteNonQuery("INSERT INTO PEERGROUPFOODITEM (PEERGROUP, DISTRIBUTIONITEMID, AVERAGEPRICE) VALUES (57, 201, 3.00), (57, 202, 4.00)")
        central.ExecuteNonQuery("INSERT INTO VENDORPRICELIST (VENDORID, PRICELISTDATE) VALUES ('571', '2026-05-01'), ('571', '2026-11-01')")
        central.ExecuteNonQuery("INSERT INTO VENDORPRICE (VENDORID, PRICELISTDATE, DISTRIBUTIONITEMID, VENDORPRICE) VALUES ('571', '2026-05-01', 202, 9.00), ('571', '2026-11-01', 201, 3.30)")
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (5711, '571', '2026-11-02', 1)")

        ' Only the 2026-11-01 list is compared: item 201's 3.30 against its average of 3.00 gives
        ' (3.30 - 3.00) / 3.00 = 0.10. Item 202 is priced only in the older May list, so it has no
        ' survey price.
        Dim items = ServiceInstance.VendorServices().GetCostContainmentFoodItems("571", 57).Tables(0)
        Assert.Equal({"Milk, 1 gallon", "Cereal, 12 oz box"}, items.Rows.Cast(Of DataRow)().Select(Function(r) r("Description").ToString()))
        Assert.Equal(3.3, CDbl(items.Rows(0)("SurveyPrice")), 2)
        Assert.Equal(0.1, CDbl(items.Rows(0)("PercentDifference")), 4)
        Assert.True(IsDBNull(items.Rows(1)("SurveyPrice")))

        ServiceInstance.VendorServices().SaveCostContainmentDecision(New Date(2026, 11, 3), 5711, True, "571", False, 1, 1)
        ' The decision is kept as a type 67 follow-up of the vendor, and the summary is read by
        ' that follow-up's id.
        Dim id = CInt(central.ExecuteScalar("SELECT FOLLOWUPACTIVITYID FROM FOLLOWUPACTIVITY WHERE VENDORID = '571' AND TYPE = 67"))
        Dim summary = ServiceInstance.VendorServices().GetCostContainmentSummary(CStr(id)).Tables(0)
        Assert.Equal({1, 1}, {CInt(summary.Rows(0)(0)), CInt(summary.Rows(0)(1))})
    End Sub

    <Fact>
    Public Sub TheRiskFactorsRateRedemptionsAgainstThePeerGroupAndCountComplaints()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS, PEERGROUP) VALUES ('581', 'Dear Grocery', '5801', '3', 58), ('582', 'Fair Grocery', '5802', '3', 58)")
        ' Food instrument 5815 is paid on 2026-12-20, outside the November window, so it stays out
        ' of the peer group's average.
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, VENDORID, PAIDAMT, PAIDDATE) VALUES (5811, '581', 60, '2026-11-05'), (5812, '581', 60, '2026-11-06'), (5813, '582', 10, '2026-11-07'), (5814, '582', 20, '2026-11-07'), (5815, '582', 99, '2026-12-20')")
        ' In the window, vendor 581 has two type 3 events and 582 has only one type 1 event; the
        ' complaint counts expected below are 2 and 0.
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (5821, '581', '2026-11-10', 3), (5822, '581', '2026-11-30', 3), (5823, '582', '2026-11-10', 1)")

        ' The criterion is passed as a code between commas, and each result row carries it back in
        ' TIP.
        Dim results = Instance.VendorServicesAgent().GetHighRiskValues(New Date(2026, 11, 1), New Date(2026, 11, 30), ",R1,").Results
        Dim complaints = Instance.VendorServicesAgent().GetHighRiskValues(New Date(2026, 11, 1), New Date(2026, 11, 30), ",C1,").Results

        ' the peer group's average is 150 / 4 = 37.50 a food instrument: 60 is 160 percent of it, 15 is 40
        Assert.Equal(160D, results.Single(Function(r) r.VendorID = "581").Value)
        Assert.Equal(40D, results.Single(Function(r) r.VendorID = "582").Value)
        Assert.True(results.All(Function(r) r.TIP = "R1"))
        Assert.Equal(2D, complaints.Single(Function(r) r.VendorID = "581").Value)
        ' Vendor 582 still gets a row, with 0, rather than no row.
        Assert.Equal(0D, complaints.Single(Function(r) r.VendorID = "582").Value)
    End Sub

End Class
