''' <summary>
''' 062 Food Adjustment Wizard (FoodInstrumentsManager.GetEBTFoodSets over V_EBTFoodInstruments): the benefits of an EBT
''' issuance are found for change, with the issuance number EBTISSUANCECROSSREF gives them (from 100; EBTIssuance takes a
''' number below 100 as not assigned).
''' </summary>
Public Class EBTFoodAdjustmentJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AnEBTIssuancesBenefitsAreFoundWithTheirIssuanceNumber()
        AddHousehold("10000531")
        AddMember("20000531", "10000531", "Maria", Today.AddYears(-25), "P")
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE, FIRSTUSEDATE, LASTUSEDATE) VALUES (531, '20000531', '010', '011', 'P', '{0:yyyy-MM-dd}', '{0:yyyyMM}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today, Today.AddDays(30))
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE) VALUES (5311, 531, '10000531', 'E')")
        Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID) VALUES (5311, 201, 2, 101), (5311, 203, 8, 103)")
        Exec("insert into EBTISSUANCECROSSREF (FOODINSTRUMENTSETID, CREATEUSERID) values(531, 'test')")
        Dim sets = New WIC.FoodInstruments.FoodInstrumentsManager().GetEBTFoodSets("20000531").Cast(Of WIC.FoodInstruments.EBTFoodSet)().ToList()
        Assert.Equal({"201:2:01", "203:8:03"}, sets.Select(Function(s) s.DISTRIBUTIONITEMID & ":" & s.ITEMQUANTITY.ToString("0") & ":" & s.FOODCATEGORYCD).OrderBy(Function(s) s))
        Assert.All(sets, Sub(s) Assert.True(s.EBTISSUANCENBR >= 100, "issuance number " & s.EBTISSUANCENBR))
    End Sub

End Class
