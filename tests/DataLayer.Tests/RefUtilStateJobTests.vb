' Runs the reference utility's state-office jobs against the fixture's web services. Some tests
' work through the windows themselves: wizard steps, edit forms and survey question lists. Others
' build the business object, serialize it with Translator.toXML and call the service method the
' window calls. Every test then checks the central database, or the data read back. Non-public
' controls, fields and methods are reached by reflection, and modal boxes are closed or answered
' by Windows Forms timers that tick inside a dialog's message loop. The constructor only goes
' online and reloads the reference dictionary, so the tests that need a login do it themselves.
Imports System.Reflection
Imports System.Windows.Forms
Imports WIC.ServiceAgents

''' <summary>The reference utility's state-office jobs (WicRefUtil) through the web services.</summary>
Public Class RefUtilStateJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    ''' <summary>
    ''' One fixture instance is shared by all tests in this class; the central database is read and
    ''' written through NewCentralHelper.
    ''' </summary>
    Private ReadOnly mServices As WebServicesStandIn

    ''' <summary>
    ''' Runs before each test. Going online comes first, because the dictionary reloaded next is
    ''' read through that session.
    ''' </summary>
    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
        ' The windows' process reads the dictionary on first use, after the login's update; in this test process an earlier
        ' class may have read another stand-in's: it is read again from this one.
        Call New WIC.LocalCache.LocalReferenceData().GetDataView(WIC.LocalCache.LocalReferenceData.TableEnum.ReferenceDictionary, True)
        ' Passing Nothing as the target writes a Shared field. The view is refreshed first, and
        ' the cleared field then makes Dictionary load again from it.
        GetType(WIC.LocalCache.Dictionary).GetField("m_ReferenceDictionary", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub APurchaseSizeOfStep3IsSavedAfterBackAndNext()
        ' U1: a purchase size chosen in step 3's new row, Back, Next on step 2, Finish.
        Using wizard As New WicRefUtil.frmFoodItemWizard(WIC.Windows.Common.FormModeTypeEnum.Add)
            ' The wizard must be shown before its step forms and grids exist to be reached.
            wizard.Show()
            Dim info As New WIC.FoodInstruments.FoodItemInfo
            With info.FoodItem
                .BaseFoodCategoryId = "2" : .Description = "Cereal, back and next box" : .IsActive = True
                .DistributionRuleCode = "1" : .UnitOfMeasure = "OZ" : .ContainerUnitOfMeasureQuantity = 16D
            End With
            ' Step 1's data is handed over as a ready FoodItemInfo instead of being typed into its
            ' controls.
            CType(WizardStep(wizard, "frm1"), WicRefUtil.frmFoodItemWizardStep1).FoodItemInfo = info
            ' Pages are set in order, 2 then 3, as Next would move through them.
            wizard.Page = 2
            wizard.Page = 3
            Dim step3 As Form = WizardStep(wizard, "frm3")
            ' Find with True searches nested containers; Single requires exactly one grid of that
            ' name.
            Dim grid As DataGridView = CType(step3.Controls.Find("dgvPurchaseSizes", True).Single(), DataGridView)
            ' Writing into the new-row placeholder creates a real row with distribution item 202.
            grid.CurrentCell = grid("Distribution", grid.NewRowIndex)
            grid.CurrentCell.Value = 202
            ' That row is now index 0, and its quantity is set to 12.
            grid.CurrentCell = grid("Quantity", 0)
            grid.CurrentCell.Value = 12D
            ' Back then Next is the round trip that must neither drop nor duplicate the row.
            CType(step3.Controls.Find("btnBack", True).Single(), Button).PerformClick()
            CType(WizardStep(wizard, "frm2").Controls.Find("btnNext", True).Single(), Button).PerformClick()
            ' The new-row placeholder is excluded. CDec formats 12D as "12", so the string is "202
            ' 12".
            Assert.Equal({"202 12"}, grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("Distribution").Value & " " & CDec(r.Cells("Quantity").Value)))
            ' Finish saves the whole item, purchase sizes included.
            CType(step3.Controls.Find("btnFinish", True).Single(), Button).PerformClick()
        End Using
        ' || is SQL string concatenation. The food item is found by its unique description because
        ' its id is assigned on save.
        Assert.Equal("202 12", mServices.NewCentralHelper().ExecuteScalar("SELECT group_concat(DISTRIBUTIONITEMID || ' ' || QUANTITY) FROM ITEMPURCHASESIZE WHERE FOODITEMID = (SELECT FOODITEMID FROM FOODITEM WHERE DESCRIPTION = 'Cereal, back and next box')"))
    End Sub

    <Fact>
    Public Sub AFoodItemOpenedForEditKeepsItsPurchaseSizes()
        ' U1 Food Items > Edit on the cereal (102, one purchase size): step 1 shows its category without discarding the size.
        Dim info As New WIC.FoodInstruments.FoodItemInfo
        ' fromXML fills info in place from the service's XML for food item 102.
        Call New Translator().fromXML(ServiceInstance.FoodInstrumentServices().GetFoodItemInfo(102), info)
        Using wizard As New WicRefUtil.frmFoodItemWizard(WIC.Windows.Common.FormModeTypeEnum.Edit)
            ' The item is given before Show, which is when step 1 loads its category.
            wizard.FoodItemInfo = info
            wizard.Show()
            ' The same info object is checked, so its single purchase size must survive the wizard
            ' loading.
            Assert.Equal(1, info.ItemPurchaseSizes.Count)
        End Using
    End Sub

    ''' <summary>
    ''' The steps are reached through non-public properties named frm1, frm2 and frm3.
    ''' </summary>
    Private Shared Function WizardStep(wizard As WicRefUtil.frmFoodItemWizard, name As String) As Form
        Return CType(wizard.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(wizard), Form)
    End Function

    <Fact>
    Public Sub AUPCIsAddedWithThePriceTypeBenefitUnitAndStatusItsWindowOffers()
        ' U1 UPC List > Add: the window requires a price type, a benefit unit and a product status from these lists.
        Dim first As Func(Of WIC.LocalCache.Dictionary.DictionaryCategoryEnum, String) = Function(c) WIC.LocalCache.Dictionary.GetList(c, False, False).Cast(Of WIC.LocalCache.DictionaryListItem)().First().ExternalID
        Dim upc As New WIC.FoodInstruments.UPC With {.UpcCd = "11110000774", .StateCd = "ZZ", .UpcDescription = "Lowfat milk, half gallon", .UnitOfMeasureCd = "GAL",
            .IsAllowable = True, .StartDate = Today, .EndDate = Today.AddYears(1), .PriceType = first(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EBTPriceType),
            .BenefitUnit = first(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EBTBenefitUnit), .ProductStatus = first(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EBTProductStatus)}
        Dim sent As String = Nothing
        ' toXML fills sent through its ByRef parameter.
        Call New Translator().toXML(upc, sent)
        ServiceInstance.FoodInstrumentServices().SaveUPC(sent)
        ' The stored row holds the first code of each of the three lists.
        Assert.Equal("01 GAL A", mServices.NewCentralHelper().ExecuteScalar("SELECT PRICETYPE || ' ' || BENEFITUNIT || ' ' || PRODUCTSTATUS FROM EbtAuthorizedUpc WHERE UPCCD = '11110000774'"))
    End Sub

    <Fact>
    Public Sub AUPCIsDeletedAndAUPCAVendorPricesIsRefused()
        ' U1 UPC List > Delete: a UPC goes with its APL types; one a vendor's price list names is refused (UPCSURVEYED).
        Dim central = mServices.NewCentralHelper()
        ' Two bare UPCs. Only 910 gets an APL type, and only 903 a vendor price.
        central.ExecuteNonQuery("INSERT INTO EbtAuthorizedUpc (UPCCD, STATECD) VALUES ('11110000903', 'ZZ'), ('11110000910', 'ZZ')")
        central.ExecuteNonQuery("INSERT INTO EBTUPCAPLTYPE (UPCCD, STATECD, APLTYPE) VALUES ('11110000910', 'ZZ', 1)")
        central.ExecuteNonQuery("INSERT INTO VENDORUPCPRICE (VENDORID, PRICELISTDATE, UPCCD, VENDORPRICE, CURRENTPRICE) VALUES ('101', '2026-12-01', '11110000903', 3.29, 'Y')")
        Dim sent As String = Nothing
        For Each code In {"11110000903", "11110000910"}
            ' The code is sent with six zeros prepended, so the service has to match it to the
            ' stored eleven-digit code.
            Call New Translator().toXML(New WIC.FoodInstruments.UPC With {.UpcCd = "000000" & code, .StateCd = "ZZ"}, sent)
            ' The reply names UPCSURVEYED only for 903, the UPC with a vendor price. IndexOf > 0
            ' means the word was found past the first character.
            Assert.Equal(code = "11110000903", ServiceInstance.FoodInstrumentServices().DeleteUPC(sent).IndexOf("UPCSURVEYED") > 0)
        Next
        ' 903 was refused and stays, while 910 is gone.
        Assert.Equal("11110000903", central.ExecuteScalar("SELECT group_concat(UPCCD) FROM EbtAuthorizedUpc WHERE UPCCD IN ('11110000903', '11110000910')"))
        ' Deleting 910 also removed its APL type row.
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM EBTUPCAPLTYPE WHERE UPCCD = '11110000910'")))
    End Sub

    <Fact>
    Public Sub AUPCStoredWithLeadingZerosIsDeleted()
        ' U1 UPC List > Delete: a code kept zero-padded to twelve digits goes with its APL types.
        Dim central = mServices.NewCentralHelper()
        ' Here the stored code itself carries the leading zero, and it is sent exactly as stored.
        central.ExecuteNonQuery("INSERT INTO EbtAuthorizedUpc (UPCCD, STATECD) VALUES ('011110000917', 'ZZ')")
        central.ExecuteNonQuery("INSERT INTO EBTUPCAPLTYPE (UPCCD, STATECD, APLTYPE) VALUES ('011110000917', 'ZZ', 1)")
        Dim sent As String = Nothing
        Call New Translator().toXML(New WIC.FoodInstruments.UPC With {.UpcCd = "011110000917", .StateCd = "ZZ"}, sent)
        ServiceInstance.FoodInstrumentServices().DeleteUPC(sent)
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM EbtAuthorizedUpc WHERE UPCCD = '011110000917'")))
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM EBTUPCAPLTYPE WHERE UPCCD = '011110000917'")))
    End Sub

    <Fact>
    Public Sub ALegalAndALocalMunicipalityAreSaved()
        ' U3 Counties: a legal municipality at an altitude the window lists, and a local municipality in it.
        Dim legal As New WIC.Utilities.LegalMunicipality With {.LegalMunicipalityId = "0007", .CountyCode = "001", .Name = "LAKESIDE", .MunicipalityFipscode = "00700",
            .AltitudeId = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Altitude, False, False).Cast(Of WIC.LocalCache.DictionaryListItem)().Last().ExternalID}
        Dim sent As String = Nothing
        Call New Translator().toXML(legal, sent)
        ' The legal municipality is saved first, because the local one names it as its parent.
        ServiceInstance.SystemServices().SaveLegalMunicipality(sent)
        Dim local As New WIC.Utilities.LocalMunicipality With {.LocalMunicipalityId = "0007", .LegalMunicipalityId = "0007", .CountyCode = "001", .Name = "LAKESIDE HEIGHTS"}
        Call New Translator().toXML(local, sent)
        ServiceInstance.SystemServices().SaveLocalMunicipality(sent)
        ' The join proves the local row hangs under the legal one. The 4 is the last altitude's id
        ' in this data.
        Assert.Equal("4 LAKESIDE HEIGHTS", mServices.NewCentralHelper().ExecuteScalar("SELECT g.ALTITUDEID || ' ' || l.NAME FROM LEGALMUNICIPALITY g JOIN LOCALMUNICIPALITY l ON l.LEGALMUNICIPALITYID = g.LEGALMUNICIPALITYID WHERE g.LEGALMUNICIPALITYID = '0007'"))
    End Sub

    <Fact>
    Public Sub TheOwnersAreListedWithTheirVendorsAndOneIsDeleted()
        ' U5 Owners/Partners: the vendors' owners (v_Owner), and the delete the window's Delete sends.
        Dim owners As WIC.Vendor.Owners = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetOwners(), GetType(WIC.Vendor.Owners)), WIC.Vendor.Owners)
        ' Exactly one owner is listed for that vendor.
        Dim paul As WIC.Vendor.Owner = owners.Cast(Of WIC.Vendor.Owner)().Single(Function(o) o.VendorName = "Capital Pharmacy")
        Assert.Equal("Paul Pharma", paul.FirstName & " " & paul.LastName)
        ' Only the owner id is sent, as the window's Delete sends it.
        ServiceInstance.VendorServices().DeleteOwner(paul.OwnerId)
        owners = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices().GetOwners(), GetType(WIC.Vendor.Owners)), WIC.Vendor.Owners)
        ' After reloading, that vendor has no owner left in the list.
        Assert.DoesNotContain(owners.Cast(Of WIC.Vendor.Owner)(), Function(o) o.VendorName = "Capital Pharmacy")
    End Sub

    <Fact>
    Public Sub ALogoAddedIsChangedUnderItsId()
        ' U6 Images and Logos: a logo added, then saved again under its id (Close, Edit): no second row.
        Dim id As String = Instance.VendorServicesAgent.SaveLogo(Nothing, "State seal", New Byte() {1, 2, 3}, New Byte() {9}, True, "tester")
        ' Saving again under that id updates the same row.
        Instance.VendorServicesAgent.SaveLogo(id, "State seal 2026", New Byte() {4, 5}, New Byte() {8}, True, "tester")
        ' The count covers the whole table, so exactly one logo exists, and it has the newer
        ' description.
        Assert.Equal("1 State seal 2026", mServices.NewCentralHelper().ExecuteScalar("SELECT COUNT(*) || ' ' || MAX(DESCRIPTION) FROM VENDORLOGO"))
    End Sub

    <Fact>
    Public Sub AHighRiskVolumeScoreSavedIsListed()
        ' High Risk Volume Scores > Add (OK saves it, then the list reloads).
        Dim sent As String = Nothing
        ' toXML serializes the new score into sent for the service.
        Call New Translator().toXML(New WIC.Utilities.HighRiskVolumeScore With {.EffectiveDate = #12/1/2026#, .VolumeScore = 7, .LowAmount = 100, .HighAmount = 250}, sent)
        ServiceInstance.SystemServices().SaveHighRiskVolumeScore(sent)
        Dim scores As New WIC.Utilities.HighRiskVolumeScores
        Call New Translator().fromXML(ServiceInstance.SystemServices().GetAllHighRiskVolumeScores(), scores)
        ' Single means this is the only score listed, read back after the save.
        Assert.Equal("7 100 250", scores.Cast(Of WIC.Utilities.HighRiskVolumeScore)().Select(Function(s) s.VolumeScore & " " & s.LowAmount & " " & s.HighAmount).Single())
    End Sub

    <Fact>
    Public Sub AnAgeCategoryInMonthsIsSavedAgainWithItsMonths()
        ' Food Prescription Age Categories > Edit: a category of 18 to 23 months opened and OK pressed as it stands.
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO AGECATEGORY (AGECATEGORYID, WICSTATUS, DESCRIPTION, AGEMETHOD, MINAGE, MAXAGE, SORTVALUE, ACTIVE) VALUES ('7', 'C', 'Child 18-23 months', 'M', 18, 23, 7, 'Y')")
        Dim categories As New WIC.Common.AgeCategories
        ' The cast selects the fromXML overload that takes the base collection type.
        Call New Translator().fromXML(ServiceInstance.ParticipantServices().GetAgeCategories(), CType(categories, DRALENIA.BPDS.BusinessObjectCollection))
        Using form As New WicRefUtil.frmUpdateAgeCategory With {.FormMode = WIC.Windows.Common.FormModeTypeEnum.Update,
                .SelectedAgeCategory = categories.Cast(Of WIC.Common.AgeCategory)().Single(Function(c) c.AgeCategoryId = "7" AndAlso c.WicStatusCode = "C")},
              boxes As New Timer With {.Interval = 300}
            ' Closing any modal box lets the test continue past prompts that OK may raise.
            AddHandler boxes.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
            boxes.Start()
            form.Show()
            ' OK is pressed with nothing changed in the form.
            CType(form.Controls.Find("btnOK", True).Single(), Button).PerformClick()
        End Using
        ' The method and range must come back as stored, not converted.
        Assert.Equal("M 18 23", central.ExecuteScalar("SELECT AGEMETHOD || ' ' || MINAGE || ' ' || MAXAGE FROM AGECATEGORY WHERE AGECATEGORYID = '7' AND WICSTATUS = 'C'"))
    End Sub

    <Fact>
    Public Sub AFoodDistributionItemsEBTUnitConversionLeftEmptyIsSavedAsOne()
        ' U1 Food Distribution Items > Edit (EBT): the cereal box's EBT unit conversion emptied, then OK.
        Dim central = mServices.NewCentralHelper()
        ' Setting 2 first makes the later save to 1 observable.
        central.ExecuteNonQuery("UPDATE FOODDISTRIBUTIONITEM SET EBTCATSUBCATUNITCONVERSION = 2 WHERE DISTRIBUTIONITEMID = 202")
        Dim items As New WIC.FoodInstruments.FoodDistributionItems
        Call New Translator().fromXML(ServiceInstance.FoodInstrumentServices().GetFoodDistributionItems(), CType(items, DRALENIA.BPDS.BusinessObjectCollection))
        Using form As New WicRefUtil.frmUpdateFoodDistributionItem With {.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit, .IsEBTEnabled = True,
                .SelectedFoodDistributionItem = items.Cast(Of WIC.FoodInstruments.FoodDistributionItem)().Single(Function(i) i.DistributionItemId = 202)},
              boxes As New Timer With {.Interval = 300}
            AddHandler boxes.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
            boxes.Start()
            form.Show()
            ' The field is emptied through its Text, as a user clearing it would.
            form.Controls.Find("umeEBTUnitConv", True).Single().Text = ""
            CType(form.Controls.Find("btnOK", True).Single(), Button).PerformClick()
        End Using
        ' The emptied conversion is saved as 1.
        Assert.Equal(1D, CDec(central.ExecuteScalar("SELECT EBTCATSUBCATUNITCONVERSION FROM FOODDISTRIBUTIONITEM WHERE DISTRIBUTIONITEMID = 202")))
    End Sub

    <Fact>
    Public Sub AMARCalculationMethodChangedIsSaved()
        ' V8 MAR Calculation Method: the cereal UPC's method changed (flag U) and saved, as the window sends the data set.
        Dim methods As New WIC.FoodInstruments.dsEBTMARCalculationMethod
        ' ReadXml loads the service's XML into the typed data set.
        methods.ReadXml(New IO.StringReader(ServiceInstance.FoodInstrumentServices().GetMARCalculationMethods(True)))
        ' Precondition read from the same data set: the most common method for that category and
        ' subcategory.
        Assert.Equal("1", methods.MostCommonCalculationMethod.FindByCatSubcat("02", "001").MARCalcMethod)
        Dim cereal = methods.MARCalculationMethod.FindByUPCCD("11110000202")
        cereal.MARCalcMethod = "3"
        ' Flag U marks the row as updated, so the service knows to write it.
        cereal.Flag = "U"
        Dim saved As New WIC.FoodInstruments.dsEBTMARCalculationMethod
        ' The whole data set is sent, and the service's reply is read into a separate set.
        saved.ReadXml(New IO.StringReader(ServiceInstance.FoodInstrumentServices().SaveMARCalculationMethods(WIC.Common.Utilities.FromObjectToXML(methods))))
        Assert.Equal("3", saved.MARCalculationMethod.FindByUPCCD("11110000202").MARCalcMethod)
        ' The change is in the central table, not just echoed in the reply.
        Assert.Equal("3", mServices.NewCentralHelper().ExecuteScalar("SELECT MARCALCMETHOD FROM EbtAuthorizedUpc WHERE UPCCD = '11110000202'"))
    End Sub

    <Fact>
    Public Sub TheUPCFilesAreExportedSentAndThePreviousVersionRestored()
        ' U1 UPC List: Export (the file's records), Send UPC File to EBT System (both files sent), Import replacing the UPCs
        ' (the milk of APL type 1), then Restore Previous UPC Version.
        Dim export As New WIC.FoodInstruments.dsNationalUPCFile
        export.ReadXml(New IO.StringReader(ServiceInstance.FoodInstrumentServices().LoadNationalUPCFile()))
        ' The milk record must appear exactly once in the export.
        Dim milk As WIC.FoodInstruments.dsNationalUPCFile.UPCFileExportRow = export.UPCFileExport.Single(Function(r) r.UPC_PLU = "11110000201")
        Assert.Equal("Milk 349 20240101", milk.CategoryDescription & " " & milk.ItemPrice & " " & milk.EffectiveDate)
        ' Both transmissions are parsed into outcome data sets, and neither may report errors.
        For Each sent As String In {ServiceInstance.FoodInstrumentServices().TransmitCatSubcatFile(), ServiceInstance.FoodInstrumentServices().TransmitAPLFile()}
            Dim outcome As New Ralrivel.PrineTix.dsQUALATIATransactionOutcome
            outcome.ReadXml(New IO.StringReader(sent))
            Assert.False(New Ralrivel.PrineTix.QUALATIATransactionOutcome(outcome).HasErrors)
        Next

        ' The milk gets an APL type before the import, so the restore can be seen bringing it
        ' back.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO EBTUPCAPLTYPE (UPCCD, STATECD, APLTYPE) VALUES ('11110000201', 'ZZ', 1)")
        Dim path As String = IO.Path.GetTempFileName()
        ' One fixed-width record is assembled from padded fields and written to a temp file for
        ' the import reader.
        IO.File.WriteAllText(path, "D10000010100000011110000301" & "Greek yogurt, 32 oz".PadRight(50) & "02" & "Cereal".PadRight(50) & "001" & "Whole grain cereal".PadRight(50) & "OZ".PadRight(10) & "0320003200" & "Ounce".PadRight(50) & "00045901" & "".PadRight(15) & "2026010120991231111N")
        ' The window's static non-public reader parses the file into the same data set type the
        ' export uses.
        Dim replacement As WIC.FoodInstruments.dsNationalUPCFile = CType(GetType(WicRefUtil.frmUPCImport).GetMethod("ReadNationalUPCFile", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {path}), WIC.FoodInstruments.dsNationalUPCFile)
        ' The replacement is saved, with False as its second argument.
        ServiceInstance.FoodInstrumentServices().SaveNationalUPCFile(replacement.GetXml(), False)
        Dim versions As DataSet = ServiceInstance.FoodInstrumentServices().GetEbtAuthorizedUpcHistoryDates()
        ' Restores the version whose date is the first row of the history list.
        ServiceInstance.FoodInstrumentServices().RestoreNationalUPCFile(CDate(versions.Tables(0).Rows(0)(0)))
        ' The milk's end date is again the one it had before the import.
        Assert.Equal(#1/1/2050#, CDate(mServices.NewCentralHelper().ExecuteScalar("SELECT ENDDATE FROM EbtAuthorizedUpc WHERE UPCCD = '11110000201'")))
        ' The APL types kept with that version come back too (the restore empties EBTUPCAPLTYPE and refills it from the version).
        Assert.Equal("1", CStr(mServices.NewCentralHelper().ExecuteScalar("SELECT group_concat(APLTYPE) FROM EBTUPCAPLTYPE WHERE UPCCD = '11110000201'")))
    End Sub

    <Fact>
    Public Sub AWaitingListProfilesDateMovedBeforeItsPriorityIsLoweredIsKeptInTheCriteriaToSave()
        ' As the waiting list profile window's Add (U4): the effective date moved to next month, then the lowest unserved
        ' priority lowered to 3; the criteria rows shown, which OK saves, take the moved date.
        Using form As New WicRefUtil.frmUpdateWaitingListProfile With {.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add}
            form.Show()
            ' The controls are non-public properties, read by name through this small lambda.
            Dim control = Function(name As String) form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
            ' The date is moved before the priority changes, which is the order under test.
            CType(control("uccEffectiveDate"), WIC.Windows.Common.HaloSafe.UltraCalendarCombo).Value = Today.AddMonths(1)
            CType(control("nudLowestUnservedPriority"), NumericUpDown).Value = 3

            ' mSelectedData is the non-public table of criteria rows that OK saves.
            Dim criteria As DataTable = CType(form.GetType().GetField("mSelectedData", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), DataTable)
            ' Distinct gives a single date, meaning every criteria row took the moved date.
            Assert.Equal({Today.AddMonths(1)}, criteria.Rows.Cast(Of DataRow)().Select(Function(row) CDate(row("EffectiveDate"))).Distinct())
        End Using
    End Sub

    <Fact>
    Public Sub AnAnswerAddedToAStateQuestionIsKeptUnderIt()
        ' Maintain Question/Answers, a question selected, Add Answer: "Yes, daily", Active, OK (frmManageSurveyAnswer).
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        ' Online the window reads and saves through the web services, on the central database.
        Dim central = mServices.NewCentralHelper()
        ' Question 941 starts with no answers, so the new answer is its only one.
        central.ExecuteNonQuery("INSERT INTO STATEUSECAPTION (CAPTIONID, DESCRIPTION, ORDINALPOSITION, INUSE, REQUIRED) VALUES (941, 'Do you garden?', 0, 'N', 'NVR')")
        Using questions As New WIC.Windows.Participant.frmManageSurveyQuestions(WIC.Security.FeatureTypeEnum.MaintainQuestionAnswers, WIC.Security.AccessVerb.View),
              user As New Timer With {.Interval = 300}
            questions.Show()
            ' The question must be selected before Add Answer is clicked.
            CType(questions.Controls.Find("lvwQuestions", True).Single(), ListView).Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Do you garden?").Selected = True
            AddHandler user.Tick, Sub()
                                      For Each answer In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.GetType().Name = "frmManageSurveyAnswer").ToList()
                                          ' The timer is stopped first, so the answer window is
                                          ' filled and confirmed only once.
                                          user.Stop()
                                          answer.Controls.Find("txtAnswer", True).Single().Text = "Yes, daily"
                                          CType(answer.Controls.Find("chkActive", True).Single(), CheckBox).Checked = True
                                          CType(answer.Controls.Find("btnOK", True).Single(), Button).PerformClick()
                                      Next
                                  End Sub
            user.Start()
            ' The click opens the answer window modally, and the timer fills it from inside that
            ' dialog's loop.
            CType(questions.Controls.Find("btnAddAnswer", True).Single(), Button).PerformClick()
        End Using
        ' Description, the active flag Y, and sort value 1 for the first answer.
        Assert.Equal("Yes, daily Y 1", central.ExecuteScalar("SELECT DESCRIPTION || ' ' || INUSE || ' ' || SortValue FROM STATEUSECODE WHERE CAPTIONID = 941"))
        ' An online clinic's login brings the survey tables changed since its last update (REFERENCETABLECATALOG).
        Assert.Contains("<DESCRIPTION>Yes, daily</DESCRIPTION>", WIC.LocalCache.ServiceInstance.SystemServices().GetLocalRefData(Today.AddDays(-1)))
    End Sub

    <Fact>
    Public Sub ALocalQuestionIsListedWithTheDescriptionsOfItsCategoryAndRequired()
        ' Local Use Questions lists a Pregnant question saved with Required "Always" (frmManageSurveyQuestions).
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        ' Permissions for codes 010 and 011, where 010 is the agency the local question is saved
        ' under.
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("010", "011")
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO LOCALUSECAPTION (CAPTIONID, DESCRIPTION, WICSTATUS, ORDINALPOSITION, INUSE, AGENCYID, REQUIRED) VALUES (1081, 'Do you walk daily?', 'P', 1, 'Y', '010', 'AWS')")
        Using questions As New WIC.Windows.Participant.frmManageSurveyQuestions(WIC.Security.FeatureTypeEnum.ParticipantSurvey, WIC.Security.AccessVerb.None)
            questions.Show()
            Dim item As ListViewItem = CType(questions.Controls.Find("lvwQuestions", True).Single(), ListView).Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Do you walk daily?")
            ' Subitems 1 and 3 hold the category and required descriptions, not their stored
            ' codes.
            Assert.Equal("Pregnant Always", item.SubItems(1).Text & " " & item.SubItems(3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub MonitoringAreasClosedWithADescriptionClearedStayOpenWhenSavingIsRefused()
        ' U5 Monitoring Areas: an area's description cleared, the window closed and Yes answered to saving; the check refuses it.
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO MONITORAREA (MONITORAREAID, DESCRIPTION, SORTVALUE, ACTIVE) VALUES ('91', 'Dairy case', 91, 'Y')")
        Using areas As New WicRefUtil.frmMonitoringAreas(Nothing, WIC.Security.AccessLevelTypeEnum.Master)
            areas.Show()
            Dim grid As DataGridView = CType(areas.Controls.Find("dgv", True).Single(), DataGridView)
            ' The description is cleared on the bound DataRow, bypassing the grid's editing.
            CType(grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Description").Value) = "Dairy case").DataBoundItem, DataRowView).Row("Description") = ""
            Dim answer As New Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                            box.DialogResult = DialogResult.Yes
                                        Next
                                    End Sub
            answer.Start()
            ' Closing is marked as Cancel. Close then asks about saving, and the timer answers
            ' Yes.
            areas.DialogResult = DialogResult.Cancel
            areas.Close()
            answer.Stop()
            ' The refused save keeps the window open.
            Assert.True(areas.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ANotificationContactIsNotDeletedWhenTheDeleteColumnsHeaderIsClicked()
        ' U5 EBT Notification: with Pat Lee's row current, the Delete column's header is clicked; no delete is asked, the row stays.
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO EBTNOTIFICATION (NOTIFICATIONID, FIRSTNAME, LASTNAME, EMAIL) VALUES (91, 'Pat', 'Lee', 'pat.lee@example.org')")
        Using notification As New WicRefUtil.frmNotification()
            notification.Show()
            Dim grid As DataGridView = CType(notification.Controls.Find("dgvNotification", True).Single(), DataGridView)
            Dim pat As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("FirstName").Value) = "Pat")
            grid.CurrentCell = pat.Cells("FirstName")
            Dim shown As New List(Of String)
            Dim answer As New Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                            shown.Add(box.Text)
                                            box.DialogResult = DialogResult.Yes
                                        Next
                                    End Sub
            answer.Start()
            ' Row index -1 is the Delete column's header, not a data cell.
            GetType(WicRefUtil.frmNotification).GetMethod("dgvNotification_CellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(notification, {grid, New DataGridViewCellEventArgs(grid.Columns("Delete").Index, -1)})
            answer.Stop()
            ' No box was shown, so no delete was asked.
            Assert.Empty(shown)
            ' The row stays in the grid.
            Assert.True(pat.Visible)
        End Using
    End Sub

End Class
