Imports WIC.ServiceAgents

''' <summary>
''' The lists read through the views db/referencedata.sql once filled with a fixed copy: what the windows
''' write to the base tables shows, offline at the Central Clinic's database.
''' </summary>
Public Class FrozenViewJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>U1 Food Items > Add (066 frmFoodItemWizard.Finish saves the item and its formula), then F2 an infant's
    ''' formula picker (009 frmFoodPrescriptionSelectFormula, V_FORMULAITEM) offers it beside the shipped one.</summary>
    <Fact>
    Public Sub AFormulaAddedInTheFoodItemWizardIsOfferedByTheFormulaPicker()
        Dim info As New WIC.FoodInstruments.FoodItemInfo()
        With info.FoodItem
            .BaseFoodCategoryId = "A" : .Description = "Soy formula, powder" : .IsActive = True : .UnitOfMeasure = "CAN"
            .EffectiveDate = #1/1/2020# : .ExpirationDate = #12/31/2099# : .DistributionRuleCode = "1" : .CheckNumber = "1"
        End With
        With info.FoodItemFormula
            .FormulaType = "N" : .FormulationBase = "2" : .FormulationFormat = "P" : .Classification = "1" : .SourceCode = "1"
        End With
        Dim id As Integer = New WIC.FoodInstruments.FoodInstrumentsManager().SaveFoodItemInfo(info).FoodItem.FoodItemId
        Exec("INSERT INTO FoodItemLimits SELECT {0}, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples, InitialQty, MinQty, MaxQty, MaxRX, MaxFPIII, MaxQtyOnCheck, IncrementQty, RetailPkgQty, Distribution, Active, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM FROM FoodItemLimits WHERE FoodItemID = 103", id)
        AddHousehold("10000065")
        AddMember("20000065", "10000065", "Leo", Today.AddDays(-14), "I")
        Exec("INSERT INTO CHILD (STATEWICID, EVERBREASTFED, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING, SUPPFEEDBEGANDATE, CREATEUSERID, CREATEDTTM) VALUES ('20000065', 'N', 'N', '4', '{0:yyyy-MM-dd}', 'setup', '2026-01-05')", Today.AddDays(-14))

        Using picker As New WIC.Windows.FoodInstruments.frmFoodPrescriptionSelectFormula(Nothing, Instance.ParticipantServicesAgent().GetParticipant("20000065"), Today, Nothing, 0, False)
            GetType(WIC.Windows.FoodInstruments.frmFoodPrescriptionSelectFormula).GetMethod("GetFormulaItemsByType", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(picker, Nothing)
            Dim list = Function(name As String) CType(GetType(WIC.Windows.FoodInstruments.frmFoodPrescriptionSelectFormula).GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(picker), IList).Cast(Of Object)().Select(Function(f) f.ToString())
            Assert.Equal({"9 - Infant formula, powder"}, list("mContactSelectFormulas"))
            Assert.Equal({"9 - Soy formula, powder"}, list("mNonContactSelectFormulas"))
        End Using
    End Sub

    ''' <summary>U3 County/City by ZIP > Add (SystemManager.SaveCountyCityByZip), then an address's ZIP look-up
    ''' (062 ctlDemographics, V_COUNTYCITYBYZIP through LocalReferenceData) gives its county and city.</summary>
    <Fact>
    Public Sub AZipAddedInU3GivesItsCountyAndCityToTheAddressLookUp()
        Call New WIC.Utilities.SystemManager().SaveCountyCityByZip(New WIC.Utilities.CountyCityByZip With {.ZipCode = "99020", .CountyCode = "002", .City = "0002", .StateCode = "ZZ"})

        Dim zips As New WIC.Utilities.CountyCityByZipItems()
        Dim filters As New Filters()
        filters.Add(New Filter("ZipCode", OperatorType.Equal, "99020"))
        Call New WIC.LocalCache.LocalReferenceData().GetData(WIC.LocalCache.LocalReferenceData.TableEnum.CountyCityByZips, WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings(), zips, filters)

        Dim zip = Assert.Single(zips.Cast(Of WIC.Utilities.CountyCityByZip)())
        Assert.Equal({"River County", "Rivertown", "4"}, {zip.CountyName, zip.CityName, zip.CountyCityZipId.ToString()})
    End Sub

    ''' <summary>Y1 Clinic Information > a new clinic saved (SystemManager.SaveServiceSite adds its location), then the
    ''' locations of C1's staffing assignments and Select Clinic (SecurityManager GetLocations / GetLocation, V_ALLLOCATIONS).</summary>
    <Fact>
    Public Sub AClinicAddedInY1IsALocationOfItsAgency()
        Call New WIC.Utilities.SystemManager().SaveServiceSite(New WIC.Utilities.ServiceSite With {.AgencyId = "010", .ServiceSiteId = "013", .Name = "East Clinic", .StateCode = "ZZ"})

        Dim security As New WIC.Security.SecurityManager()
        Assert.Equal({"State Office", "Central Agency - Central Clinic", "Central Agency - North Clinic", "Duplicates - Duplicates", "Central Agency - East Clinic"},
                     security.GetLocations("").Cast(Of WIC.Security.Location)().OrderBy(Function(l) l.LocationId).Select(Function(l) l.LocationName))
        Dim east = security.GetLocation("010", "013")
        Assert.Equal({"East Clinic", "True"}, {east.ClinicName.Trim(), east.LocationIsClinic.ToString()})
        Assert.True(east.LocationId > 3)
    End Sub

    ''' <summary>D1 the counter's search (048 GroceryListManager.Search, V_DIRECTDIST_GROCERY_LIST) finds a
    ''' direct-distribution benefit issued to a household, with its representative; a check issued is no grocery list.</summary>
    <Fact>
    Public Sub ADirectDistributionBenefitIssuedIsFoundAtTheCounter()
        AddHousehold("10000066")
        Exec("UPDATE HOUSEHOLD SET AUTHREPFIRSTNAME = 'Rosa', AUTHREPLASTNAME = 'Lee', ALTREP1FIRSTNAME = 'Tom', ALTREP1LASTNAME = 'Lee' WHERE HOUSEHOLDID = '10000066'")
        AddMember("20000066", "10000066", "Mia", Today.AddYears(-2), "C")
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, FIRSTUSEDATE, LASTUSEDATE) VALUES (65001, '20000066', '010', '011', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today, Today.AddDays(29))
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE) VALUES (65001, 65001, '65000001', 'D'), (65002, 65001, '65000002', 'C')")

        Dim lists = New WIC.DirectDistribution.GroceryListManager().Search("10000066", "", "", "", "", "").Cast(Of WIC.DirectDistribution.GroceryList)()

        Dim list = Assert.Single(lists)
        Assert.Equal({"65000001", "20000066", "Mia", "Rosa Lee", "Tom Lee", Today.ToShortDateString()}, {list.SerialNo, list.StateWicID, list.FirstName, list.AuthorizedRepresentative, list.AlternateRepresentativeProxy1, list.FirstUseDate.ToShortDateString()})
    End Sub

    ''' <summary>V11 FI types tree (040 frmFoodInstrumentTypes, VendorManager.GetFoodInstrumentTypeFoodItemsSet,
    ''' V_FOODINSTRUMENTTYPE_FOODITEMS): a type's items, once for each WIC category of the type.</summary>
    <Fact>
    Public Sub AFoodInstrumentTypesItemsAreListedForEachOfItsCategories()
        Exec("INSERT INTO FOODINSTRUMENTTYPE (FOODINSTRUMENTTYPE, LOWVAR) VALUES ('10065', 'N')")
        Exec("INSERT INTO FOODINSTRUMENTTYPEWICSTATUS (FOODINSTRUMENTTYPE, WICSTATUS) VALUES ('10065', 'C'), ('10065', 'P')")
        Exec("INSERT INTO FOODINSTRUMENTTYPEITEM (FOODINSTRUMENTTYPE, DISTRIBUTIONITEMID, QUANTITY) VALUES ('10065', 202, 3), ('10065', 205, 2)")

        Dim items = New WIC.Vendor.VendorManager().GetFoodInstrumentTypeFoodItemsSet({"10065", "10002"}).Cast(Of WIC.FoodInstruments.FoodInstrumentTypeFoodItem)()

        Assert.Equal({"10002 I 203 9", "10065 C 202 3", "10065 C 205 2", "10065 P 202 3", "10065 P 205 2"},
                     items.Select(Function(i) String.Format("{0} {1} {2:0} {3:0}", i.FoodinstrumenType, i.WICStatus, i.DistributionItemId, i.Quantity)).OrderBy(Function(s) s))
    End Sub

End Class
