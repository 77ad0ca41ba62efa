''' <summary>
''' P11 Food instrument disposition (009 frmFoodInstrumentSearch / frmFoodInstrumentDisposition:
''' FoodInstrumentsManager.GetFoodInstrumentDisposition): a household's food instruments with their status.
''' </summary>
Public Class FoodInstrumentDispositionJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AHouseholdsFoodInstrumentsAreFoundPaidOrIssued()
        AddHousehold("10000031")
        AddMember("20000031", "10000031", "Eva", Today.AddYears(-2), "C")
        ' Exec fills {0} with today and {1} with today plus 30 days, so the set is issued and
        ' first usable today, its participation month is this month, and its last use date is 30
        ' days out.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE) VALUES (31, '20000031', '010', '011', 'C', '{0:yyyy-MM-dd}', '{0:yyyyMM}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today, Today.AddDays(30))
        ' Both instruments expire with the set; 311 is paid 12.50 today and 312 has no payment,
        ' which gives the two statuses the search returns.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, EXPIRATIONDATE, PAIDAMT, PAIDDATE) VALUES (311, 31, '30000311', '{0:yyyy-MM-dd}', 12.5, '{1:yyyy-MM-dd}'), (312, 31, '30000312', '{0:yyyy-MM-dd}', NULL, NULL)", Today.AddDays(30), Today)
        Dim found = New WIC.FoodInstruments.FoodInstrumentsManager().GetFoodInstrumentDisposition(WIC.FoodInstruments.FIDispositionSearchByTypeEnum.HouseholdId, "10000031", "", Nothing, 0).Cast(Of WIC.FoodInstruments.FIDispositionListItem)()
        ' Ordering the joined strings makes the check independent of the order the manager
        ' returns; the first name reaches each item through the set's STATEWICID, 20000031.
        Assert.Equal({"30000311:0:Eva", "30000312:4:Eva"}, found.Select(Function(f) f.CheckNumber & ":" & f.CheckStatus & ":" & f.FirstName).OrderBy(Function(s) s))
    End Sub

    ''' <summary>The disposition window's Food Items (frmFoodInstrumentItems: GetFoodItemDetailListItems) of one instrument.</summary>
    <Fact>
    Public Sub AnInstrumentsFoodItemsAreListedWithTheirQuantityAndDescription()
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO) VALUES (321, 32, '30000321')")
        Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID) VALUES (321, 201, 2, 101), (321, 203, 8, 103)")
        ' The look-up goes by serial number, so only "30000321" ties these items to the
        ' instrument.
        Dim items = New WIC.FoodInstruments.FoodInstrumentsManager().GetFoodItemDetailListItems("30000321").Cast(Of WIC.FoodInstruments.FIDetailListItem)()
        ' Formatting with "0" drops any decimal part of the quantity; the descriptions are not
        ' inserted here and come from food items 101 and 103.
        Assert.Equal({"321:101:2:Milk, gallon", "321:103:8:Infant formula, powder"}, items.Select(Function(i) i.FoodInstrumentId & ":" & i.FoodItemId & ":" & i.ItemQuantity.ToString("0") & ":" & i.Description).OrderBy(Function(s) s))
    End Sub

End Class
