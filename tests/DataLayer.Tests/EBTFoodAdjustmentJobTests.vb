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

    ''' <summary>
    ''' F7: Change a food already issued > Milk, the replacement "Milk, half gallon" > Send EBT Data takes the half
    ''' gallon with its purchase size (it answered "Unable to load Item Purchase Size.").
    ''' </summary>
    <Fact>
    Public Sub TheHalfGallonIsTakenWithItsPurchaseSize()
        AddHousehold("10000601")
        AddMember("20000601", "10000601", "Nora", Today.AddYears(-30), "P")
        ' A message box the page shows is closed, as the user would.
        Dim user As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler user.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList().ForEach(Sub(f) f.Close())
        Using page As New WIC.Windows.Participant.frmEBTFoodAdjWiz_ReplacementFood(WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant("20000601"), "1")
            page.Show()
            Dim foods = CType(page.Controls.Find("cboFoodItem", True)(0), System.Windows.Forms.ComboBox)
            foods.SelectedIndex = foods.FindStringExact("Milk, half gallon")
            user.Start()
            CType(page.Controls.Find("btnSendEbtData", True)(0), System.Windows.Forms.Button).PerformClick()
            user.Stop()
            Assert.Equal(System.Windows.Forms.DialogResult.OK, page.DialogResult)
            Assert.Equal(205, page.ReplacementItemPurchaseSize.DistributionItemId)
        End Using
    End Sub

    ''' <summary>Return Redeemed Items: a returned count entered, stepped back over and changed to zero is kept as zero (it
    ''' kept the 2 first entered).</summary>
    <Fact>
    Public Sub AReturnedCountChangedToZeroAfterBackIsKeptAsZero()
        Dim items As New WIC.FoodInstruments.ServiceSiteRedemptionItems()
        For Each food In {"Milk", "Cereal"}
            items.Add(New WIC.FoodInstruments.ServiceSiteRedemptionItem With {.FoodItemDescription = food, .Quantity = 2})
        Next
        Using wizard As New WIC.Windows.Participant.frmEBTFoodAdjWiz_ReturnRedeemedItems(items)
            wizard.Show()
            Dim returned = CType(wizard.Controls.Find("nudReturned", True).Single(), System.Windows.Forms.NumericUpDown)
            Dim opened = CType(wizard.Controls.Find("nudOpened", True).Single(), System.Windows.Forms.NumericUpDown)
            Dim nextButton = CType(wizard.Controls.Find("btnNextFinish", True).Single(), System.Windows.Forms.Button)
            returned.Value = 2
            nextButton.PerformClick()
            CType(wizard.Controls.Find("btnBack", True).Single(), System.Windows.Forms.Button).PerformClick()
            returned.Value = 0
            opened.Value = 2
            nextButton.PerformClick()
        End Using
        Assert.Equal("0 returned, 2 opened", items(0).FoodInstrumentItemRedeemedId & " returned, " & items(0).FoodInstrumentItemRedeemed_AggregatedId & " opened")
    End Sub

End Class
