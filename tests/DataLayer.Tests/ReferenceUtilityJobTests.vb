''' <summary>The reference utility's jobs (WicRefUtil) on the shipped reference data.</summary>
Public Class ReferenceUtilityJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheFoodItemWizardNamesTheFoodPackageOfEachInfantAgeCategory()
        ' As the food item wizard's second step opens its base category limits page (U1), which names the food packages.
        Dim names As New WIC.FoodInstruments.FoodPackageName()
        Assert.Equal("I-Not Breastfeeding", names.GetDesc("I14X"))
    End Sub

    <Fact>
    Public Sub TheEducationTopicsWindowListsTheShippedTopics()
        ' As the education topics window loads them (U2): the manager compares each topic's contact codes as numbers.
        Dim topics As WIC.Participant.EducationTopics = New WIC.Participant.ParticipantManager().GetEducationTopics()
        Assert.Contains(topics.Cast(Of WIC.Participant.EducationTopic)(), Function(topic) topic.Description = "Breastfeeding basics")
    End Sub

    <Fact>
    Public Sub AGroupEducationTopicAddedIsSavedWithItsClassType()
        ' As the education topics window adds a Group topic (U2): its class type takes the key after the shipped one.
        Dim topic As New WIC.Participant.EducationTopic With {.TopicCode = 8, .MethodCode = "2", .TypeCode = "2", .Description = "Group class: reading labels", .IsActive = True}
        Dim manager As New WIC.Participant.ParticipantManager()
        manager.SaveEducationTopic(topic)

        Assert.True(CInt(manager.DBHelper.ExecuteScalar("SELECT CLASSTYPEID FROM CLASSTYPE WHERE TOPIC = 'Group class: reading labels'")) > 1)
    End Sub

    <Fact>
    Public Sub AnAdjunctiveOptionMadeForIndividualsOnlyIsSavedSo()
        ' As the adjunctive eligibility window's OK saves a standard option changed (U4): its update command's procedure.
        Dim manager As New WIC.Participant.ParticipantManager()
        Dim options As WIC.Participant.dsAdjunctiveEligibility = manager.GetAdjunctiveEligibility()
        options.ADJUNCTIVEINCOMEELIGIBILITY.Rows(1)("INDIVIDUALONLY") = "Y"

        manager.SaveAdjunctiveEligibility(options)

        Assert.Equal("Y", manager.GetAdjunctiveEligibility().ADJUNCTIVEINCOMEELIGIBILITY.Rows(1)("INDIVIDUALONLY"))
    End Sub

    <Fact>
    Public Sub ACheckLayoutSavedIsReadBackWithItsFieldsPositions()
        ' As the check layout window saves the shipped layout changed and reads it again (U1).
        Dim layout As New WIC.FoodInstruments.CheckLayout With {.LayoutID = 1, .ChecksPerPage = 4, .CheckHeight = 1050, .CheckItemOffset = 50, .ModifyUserId = "tester", .ModifyDttm = Now}
        layout.CheckLayoutDetails.Add(New WIC.FoodInstruments.CheckLayoutDetail With {.LayoutID = 1, .FieldID = 2, .XPosition = 120, .YPosition = 150, .FontID = 2})

        Call New WIC.FoodInstruments.FoodInstrumentsManager().SaveCheckLayout(layout)

        Dim saved As DataSet = New WIC.Utilities.SystemManager().GetSprocDataSet("uspGetCheckLayout", New String()() {})
        Assert.Equal(4, CInt(saved.Tables(0).Rows(0)("ChecksPerPage")))
        Assert.Equal(120, CInt(saved.Tables(4).Select("FieldID = 2").Single()("XPosition")))
    End Sub

    <Fact>
    Public Sub ACheckLayoutsTestCharactersAreKeptAsTyped()
        ' As the check layout window saves a field's test characters typed as a date and reads the layout again (U1).
        Dim layout As New WIC.FoodInstruments.CheckLayout With {.LayoutID = 1, .ChecksPerPage = 3, .CheckHeight = 1050, .CheckItemOffset = 50, .ModifyUserId = "tester", .ModifyDttm = Now}
        layout.CheckLayoutDetails.Add(New WIC.FoodInstruments.CheckLayoutDetail With {.LayoutID = 1, .FieldID = 1, .XPosition = 100, .YPosition = 100, .FontID = 1, .TestCharacters = "12/01/2026"})

        Call New WIC.FoodInstruments.FoodInstrumentsManager().SaveCheckLayout(layout)

        Dim fields As DataTable = New WIC.Utilities.SystemManager().GetSprocDataSet("uspGetCheckLayout", New String()() {}).Tables(4)
        Assert.Equal({"12/01/2026", "01/01/2025"}, {CStr(fields.Select("FieldID = 1").Single()("TestCharacters")), CStr(fields.Select("FieldID = 3").Single()("TestCharacters"))})
    End Sub

    <Fact>
    Public Sub ALogoAddedIsListedWithItsImage()
        ' As the images and logos window adds one and opens it again (U6).
        Dim manager As New WIC.Vendor.VendorManager()
        Dim id As String = manager.SaveLogo(Nothing, "State seal", New Byte() {1, 2, 3}, Nothing, New Byte() {9, 9}, True, "tester")

        Dim logo As DataRow = manager.GetLogo(id, True, False).Tables("VendorLogo").Rows(0)
        Assert.Equal("State seal", logo("DESCRIPTION"))
        Assert.Equal(New Byte() {1, 2, 3}, CType(logo("CONTENTS"), Byte()))
    End Sub

    <Fact>
    Public Sub AWholesalerAddedWithItsNameAndAddressIsSavedAsAGroceryWholesaler()
        ' As the wholesaler window's Add saves one (U5): the fields it leaves empty are blank, the grocery kind is stored.
        Dim wholesaler As New WIC.Vendor.Wholesaler()
        wholesaler.Name = "VALLEY FOODS SUPPLY"
        wholesaler.Address1 = "100 MAIN ST"
        wholesaler.City = "SPRINGFIELD"
        wholesaler.Telephone = "2175551234"

        Dim saved As WIC.Vendor.Wholesaler = New WIC.Vendor.VendorManager().SaveWholesaler(wholesaler, False, True, False, False)

        Dim kinds As DataTable = New WIC.Vendor.VendorManager().GetWholesalerTypesForWholesaler(saved.WholesalerId).Tables(0)
        Assert.Equal(1, CInt(kinds.Rows.Cast(Of DataRow)().Single()("WholesalerType")))
    End Sub

    <Fact>
    Public Sub ASubcategoryTypedIntoTheNewRowIsAddedOnceUnderTheCategoryWithTheNextNumber()
        ' As the category/subcategory window (U1) adds one: a description typed into the grid's new row under 01 Milk (after its 000 and 001).
        Using form As New WicRefUtil.frmCatSubcatMaint()
            form.Show()
            Dim grid As System.Windows.Forms.DataGridView = CType(form.GetType().GetProperty("dgvSubcategories", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid("SubcatDescription", grid.NewRowIndex)
            grid.CurrentCell.Value = "Milk, lowfat"
            grid.CurrentCell = grid("SubcatDescription", 0)

            Dim added As IEnumerable(Of DataRow) = CType(grid.DataSource, DataView).Table.Select("Flag = 'I'")
            Assert.Equal({"01 002 Milk, lowfat"}, added.Select(Function(row) row("Cat") & " " & row("Subcat") & " " & row("SubcatDescription")))
        End Using
    End Sub

    <Fact>
    Public Sub ASubcategoryAddedIsDeletedAndHiddenAtOnce()
        ' As the category/subcategory window (U1): 002 added in the new row under 01 Milk, then its Delete answered Yes.
        Using form As New WicRefUtil.frmCatSubcatMaint()
            form.Show()
            Dim grid As System.Windows.Forms.DataGridView = CType(form.GetType().GetProperty("dgvSubcategories", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid("SubcatDescription", grid.NewRowIndex)
            grid.CurrentCell.Value = "Milk, lowfat"
            grid.CurrentCell = grid("SubcatDescription", 0)
            grid.CurrentCell = grid("Delete", 2)
            Dim shown As New List(Of String)
            Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToList()
                                            shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
                                            box.DialogResult = System.Windows.Forms.DialogResult.Yes
                                        Next
                                    End Sub
            answer.Start()
            form.GetType().GetMethod("DeleteCurrentRow", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, Nothing)
            answer.Stop()

            Assert.Equal({"Are you sure you want to delete the selected subcategory row?"}, shown)
            Assert.Equal({"000", "001"}, grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Where(Function(row) row.Visible AndAlso Not row.IsNewRow).Select(Function(row) CStr(row.Cells("Subcat").Value)))
        End Using
    End Sub

    <Fact>
    Public Sub ASubcategoryAddedWithoutItsShortDescriptionKeepsTheWindowOpenWhenItsSaveOnClosingFails()
        ' As the category/subcategory window (U1) is closed after a description typed into the new row under 01 Milk,
        ' Yes answered to saving: the row has no short description, so the save is refused and the edit stays open.
        Using form As New WicRefUtil.frmCatSubcatMaint()
            form.Show()
            Dim grid As System.Windows.Forms.DataGridView = CType(form.GetType().GetProperty("dgvSubcategories", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), System.Windows.Forms.DataGridView)
            grid.CurrentCell = grid("SubcatDescription", grid.NewRowIndex)
            grid.CurrentCell.Value = "Milk, lowfat"
            grid.CurrentCell = grid("SubcatDescription", 0)
            Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToList()
                                            box.DialogResult = System.Windows.Forms.DialogResult.Yes
                                        Next
                                    End Sub
            answer.Start()
            form.Close()
            answer.Stop()

            Assert.False(form.IsDisposed)
            Assert.Equal(1, CType(grid.DataSource, DataView).Table.Select("Flag = 'I'").Length)
        End Using
    End Sub

    <Fact>
    Public Sub AUPCOfTheNationalUPCFileIsAddedToTheAuthorizedUPCs()
        ' As the UPC list's Import National UPC File (U1) reads a file's record and saves it, added to the current UPCs.
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "D10000010100000011110000301" & "Greek yogurt, 32 oz".PadRight(50) & "02" & "Cereal".PadRight(50) & "001" & "Whole grain cereal".PadRight(50) & "OZ".PadRight(10) & "0320003200" & "Ounce".PadRight(50) & "00045901" & "".PadRight(15) & "2026010120991231111N")
        Dim records As WIC.FoodInstruments.dsNationalUPCFile = CType(GetType(WicRefUtil.frmUPCImport).GetMethod("ReadNationalUPCFile", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {path}), WIC.FoodInstruments.dsNationalUPCFile)
        Dim upcFile As New WIC.FoodInstruments.NationalUPCFile(records)
        upcFile.SaveNationalUPCData(True)
        Assert.Equal(1, CInt(upcFile.DataSet.Results(0).NewUPCs))
    End Sub

    <Fact>
    Public Sub AWaitingListProfileAddedWithATickedCriterionPutsSuchApplicantsOnTheList()
        ' As the waiting list profile window's Add (U4) fills its grid, saves a profile with pregnant women at priority 4
        ' ticked, and the prescreening then asks whether a pregnant applicant goes on the list.
        Dim manager As New WIC.Participant.ParticipantManager()
        Dim references As DataSet = manager.GetPriorityWICStatusReferences(0)
        Assert.Equal(6, CInt(references.Tables(1).Rows(0)("MaxPriority")))
        Dim criteria As DataTable = references.Tables(0).Clone()
        criteria.ImportRow(references.Tables(0).Select("WICSTATUS = 'P' AND Priority = 4").Single())
        criteria.Rows(0)("Active") = True
        Dim profile As New WIC.Participant.WaitingListEligibilityProfile With {.WLEligibilityProfileID = 0, .EffectiveDate = Today, .ExpirationDate = Today.AddYears(1), .LowestUnServedPriority = 4}

        manager.UpdateWLEligibilityProfile(profile, criteria, "tester")

        Assert.True(manager.VerifyWaitingListCriteria("P", Today.AddYears(-25), False, ""))
    End Sub

    <Fact>
    Public Sub ADefaultFoodPackageAddedTakesTheNextIdAndAnItemChosenAmongItsCategorysFoods()
        ' As the default food packages window (U1) adds a child package, then an item its item window offers the child.
        Dim manager As New WIC.FoodInstruments.FoodInstrumentsManager()
        Dim package As New WIC.FoodInstruments.FoodPackage With {.Description = "Child package A", .WicStatusCode = "C", .AgeCategoryId = "1"}
        package = manager.SaveFoodPackage(package)
        Dim cereal = manager.GetFoodCategoryListItems().Cast(Of WIC.FoodInstruments.FoodCategoryListItem)().Single(Function(f) f.WicStatus = "C" AndAlso f.FoodItemId = 102)
        Dim item As New WIC.FoodInstruments.FoodPackageItem With {.FoodPackageId = package.FoodPackageId, .FoodItemId = cereal.FoodItemId, .BaseFoodCategoryId = cereal.BaseFoodCategoryId, .SuggestedQuantity = 36}

        item = manager.SaveFoodPackageItem(item)

        Assert.Equal({6, 10}, {package.FoodPackageId, item.FoodPackageItemId})
    End Sub

    <Fact>
    Public Sub AFoodDistributionItemAddedTakesTheNextIdAfterTheShippedOnes()
        ' As the food distribution items window's Add (U1) saves one under a new EBT subcategory: the item and its vendors'
        ' price list rows are saved together.
        Dim item As New WIC.FoodInstruments.FoodDistributionItem With {.BaseFoodCategoryId = "1", .Description = "Milk, quart", .IsActive = True, .FoodCategoryCd = "01", .FoodSubcategoryCd = "001", .EBTCatSubCatUnitConversion = 1D}

        item = New WIC.Vendor.VendorManager().SaveFoodDistributionItem(item)

        Assert.Equal(207, CInt(item.DistributionItemId))
    End Sub

    <Fact>
    Public Sub AContactSavedWithoutStoreCountsIsSaved()
        ' As a contact is saved with its WIC and non-WIC store counts left empty (and no birth date, 1/1/1900).
        Dim contactId As Integer = New WIC.Utilities.SystemManager().SaveContact(0, "", "Ana", "", "Reyes", "", "6175550100", "", "", "", "", "", "", "", "", #1/1/1900#)

        Assert.True(contactId > 0)
    End Sub

    <Fact>
    Public Sub TheBaseFoodCategoryLimitsOfferTheDistributionsTheirLimitsHold()
        ' As the base food category limits window (U1) fills its Distribution list and shows each limit's distribution.
        Dim limits As WIC.FoodInstruments.dsBASEFOODCATEGORYLIMITS = New WIC.FoodInstruments.FoodInstrumentsManager().GetBaseFoodCategoryLimits("")
        Dim offered = limits.Distributions.Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("ID"))).ToList()

        Assert.Equal({"F", "A", "E"}, offered)
        Assert.All(limits.BASEFOODCATEGORYLIMITS.Rows.Cast(Of DataRow)(), Sub(row) Assert.Contains(CStr(row("Distribution")), offered))
    End Sub

    <Fact>
    Public Sub AWideBannerImageGetsAPreviewThumbnail()
        ' As the images and logos window previews a new image: a 400 x 3 banner fitted into its 100 x 60 button.
        Using banner As New System.Drawing.Bitmap(400, 3), stream As New IO.MemoryStream()
            banner.Save(stream, System.Drawing.Imaging.ImageFormat.Png)

            Using thumbnail As System.Drawing.Image = WIC.Common.Compression.ImageCompressor.CreateThumbnail(stream, 100, 60)
                Assert.Equal(New System.Drawing.Size(100, 1), thumbnail.Size)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheChangesToConfirmListAMaterialWhoseIdIsPastTheShortRange()
        ' As the materials window's OK lists the changes to confirm (frmMaterials ConfirmChanges, 061 frmViewDataSetChanges):
        ' a renamed material of id 40000.
        Dim material As New DataTable("MATERIAL")
        material.Columns.Add("MATERIALID", GetType(Integer))
        material.Columns.Add("NAME", GetType(String))
        material.Rows.Add(40000, "Formula guide")
        material.AcceptChanges()
        material.Rows(0)("NAME") = "Formula guide 2"
        Dim changes As New DataSet()
        changes.Tables.Add(material)

        Using window As New WIC.Windows.Common.frmViewDataSetChanges With {.UpdatedDataSet = changes, .TableName = "MATERIAL", .IDColumnName = "MATERIALID", .AddDelColumnName = "NAME", .IgnoreColumns = New ArrayList()}
            window.InitDataGridView()
            window.GetType().GetMethod("PopulateData2Grid", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(window, Nothing)
            Dim grid = CType(window.Controls.Find("dgvChanges", True)(0), System.Windows.Forms.DataGridView)

            Assert.Equal({"40000 NAME Formula guide 2 Modified"}, grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of System.Windows.Forms.DataGridViewCell)().Select(Function(c) c.Value))))
        End Using
    End Sub

End Class
