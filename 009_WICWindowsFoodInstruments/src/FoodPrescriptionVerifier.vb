' Checks a food prescription against per-item and base-category quantity limits, trims quantities,
' attaches special prescriptions and reports what changed. VerifyLimits runs the item checks
' first, then the base-category checks over quantities summed in base units, and then records and
' removes items left at zero. It fills three Foodmod lists that DisplayStoredDFPWarningsAsNeeded
' reads later, so that call only has something to show after VerifyLimits has run. SetItemQty
' handles one item request from a risk factor. It works out a quantity with and a quantity without
' a special prescription, may prompt the user, writes the result into the prescription and returns
' a message when the full amount could not be given. Milk and Cheese are also summed into
' MilkProducts, and CashValue plus converted InfantFruitAndVeg into CVBIFnV, so the combined
' limits are checked alongside the single categories.
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports Wic.Common.modExtensions

Public Class FoodPrescriptionVerifier

    Private mCalcInput As CalculatorInputData
    Private mFP As FoodPrescription
    ''' <summary>
    ''' Lookup for food items and category descriptions used throughout. It is also handed to every
    ''' Foodmod, so they all share this instance.
    ''' </summary>
    Private mFoodInfo As New FoodInfo
    ''' <summary>
    ''' Loaded once in the constructor and indexed by base category id for BaseMaxQty and BaseMaxRX.
    ''' Every category being checked must have an entry, or the lookup fails.
    ''' </summary>
    Private mBaseLimits As BaseQtyLimits
    ''' <summary>
    ''' Food item id to quantity snapshot. LoadCurrentFoodQty rebuilds it at the start of
    ''' SetItemQty, and VerifyLimits rebuilds it at the end with nonzero items only. Add throws if
    ''' the same FoodItemId appears twice.
    ''' </summary>
    Private mCurrentFoodQty As New Dictionary(Of Integer, Decimal)
    Private mCertEndDate As Date  'used to make assumptions for special prescriptions
    Private mFormTitle As String = ""
    Private mParticipant As Wic.Participant.Participant
    ''' <summary>
    ''' These three lists are cleared at the start of each VerifyLimits call, so they only describe
    ''' the latest verification.
    ''' </summary>
    Dim lstFoodItemAdjustments As New List(Of Foodmod)     'qty was reduced per qty limits
    Dim lstBaseCatAdjustments As New List(Of Foodmod)      'qty was reduced per base cat limits
    Dim lstZeroAdjustments As New List(Of Foodmod)         'qty was reduced to zero and Item was removed

    Sub New(ByVal FP As FoodPrescription, ByVal CI As CalculatorInputData, ByVal certEndDate As Date, ByVal formTitle As String, ByVal participant As Wic.Participant.Participant)

        mFP = FP
        mCalcInput = CI
        mCertEndDate = certEndDate
        ' Base limits are fixed here from the adjusted status, age category and breastfeeding
        ' inputs. The item calculators built later read mCalcInput again each time.
        mBaseLimits = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetBaseCatLimitInfo(CI.WicStatusCodeAdjusted, CI.AgeCategoryIdAdjusted, CI.BreastfeedingAmount, CI.MotherOfMultiplesYN, CI.HasFoodPackageIII, True)
        mFormTitle = formTitle
        mParticipant = participant
    End Sub

    ''' <summary>
    ''' Fills both dictionaries in place with per-category totals in base units. The NoRx totals
    ''' leave out items that carry a special prescription. Example: two Milk items at 2 and 1 base
    ''' units, the second with a special prescription, give All Milk = 3 and NoRx Milk = 2.
    ''' </summary>
    Private Sub LoadCurrentBaseSums(ByRef dicBaseSumsAll As Dictionary(Of String, Decimal), ByRef dicBaseSumsNoRx As Dictionary(Of String, Decimal))
        dicBaseSumsAll.Clear()
        dicBaseSumsNoRx.Clear()

        For Each FPI As FoodPrescriptionItem In mFP.FoodPrescriptionItems
            Dim fi As FoodItem = mFoodInfo.GetFoodItem(FPI.FoodItemId)
            Dim bfc As String = fi.BaseFoodCategoryId
            If Not dicBaseSumsAll.ContainsKey(bfc) Then dicBaseSumsAll.Add(bfc, 0)
            If Not dicBaseSumsNoRx.ContainsKey(bfc) Then dicBaseSumsNoRx.Add(bfc, 0)
            Dim uc As New UomConverter(fi)
            dicBaseSumsAll(bfc) += uc.ConvertFoodItemQtyToBase(FPI.ItemQuantity)
            If Not FPI.HasSpecialRX Then dicBaseSumsNoRx(bfc) += uc.ConvertFoodItemQtyToBase(FPI.ItemQuantity)
        Next

        ' The combined MilkProducts key is added only when the sum is positive, so a zero total
        ' leaves the key absent.
        Dim milk As Decimal = 0

        If dicBaseSumsAll.ContainsKey(Enums.BaseFoodCategory.Milk) Then milk += dicBaseSumsAll(Enums.BaseFoodCategory.Milk)
        If dicBaseSumsAll.ContainsKey(Enums.BaseFoodCategory.Cheese) Then milk += dicBaseSumsAll(Enums.BaseFoodCategory.Cheese)
        If milk > 0 Then dicBaseSumsAll.Add(Enums.BaseFoodCategory.MilkProducts, milk)

        Dim cv_bif As Decimal = 0

        If dicBaseSumsAll.ContainsKey(Enums.BaseFoodCategory.CashValue) Then cv_bif += dicBaseSumsAll(Enums.BaseFoodCategory.CashValue)
        ' InfantFruitAndVeg is converted with MtoL using the adjusted status and breastfeeding
        ' amount before it is added, so both parts are in one unit. The NoRx dictionary never gets
        ' a CVBIFnV entry.
        If dicBaseSumsAll.ContainsKey(Enums.BaseFoodCategory.InfantFruitAndVeg) Then cv_bif += UomConverter.MtoL(mCalcInput.WicStatusCodeAdjusted, mCalcInput.BreastfeedingAmount, dicBaseSumsAll(Enums.BaseFoodCategory.InfantFruitAndVeg))

        If cv_bif > 0 Then dicBaseSumsAll.Add(Enums.BaseFoodCategory.CVBIFnV, cv_bif)

        Dim milk_norx As Decimal = 0
        If dicBaseSumsNoRx.ContainsKey(Enums.BaseFoodCategory.Milk) Then milk_norx += dicBaseSumsNoRx(Enums.BaseFoodCategory.Milk)
        If dicBaseSumsNoRx.ContainsKey(Enums.BaseFoodCategory.Cheese) Then milk_norx += dicBaseSumsNoRx(Enums.BaseFoodCategory.Cheese)
        If milk_norx > 0 Then dicBaseSumsNoRx.Add(Enums.BaseFoodCategory.MilkProducts, milk_norx)

    End Sub

    ''' <summary>
    ''' For each item, FoodItemCalculator2 supplies MaxQty and MaxRX. LimitComparer compares the
    ''' item quantity against them, given a title and prompt text, and yields SRXInfo, OK and
    ''' NewQty.
    ''' </summary>
    Private Sub VerifyFoodItemLimits()
        For Each fpi As FoodPrescriptionItem In mFP.FoodPrescriptionItems
            Dim fi As FoodItem = mFoodInfo.GetFoodItem(fpi.FoodItemId)
            Dim fic As New FoodItemCalculator2(mCalcInput, fi.FoodItemId, mFP.FormulaQty, mFP.HasBabyFood)
            Dim msg As String = "You are over the food limit for " & fi.Description & " (" & fi.FoodItemId & ").  " & _
                                    "Would you like to add a special prescription?"
            Dim lc As New LimitComparer(fpi.ItemQuantity, fic.MaxQty, fic.MaxRX, fpi.HasSpecialRX, mFormTitle, msg, mCertEndDate, mFP.PrescriptionDate, fi.FoodItemId, mParticipant)

            ' The special prescription is applied before the quantity is changed, so an item can
            ' receive both.
            If lc.SRXInfo IsNot Nothing Then
                fpi.UpdateFoodPrescriptionItem(lc.SRXInfo)
            End If
            If Not lc.OK Then
                ' The adjustment is logged with the old quantity before the item is overwritten.
                lstFoodItemAdjustments.Add(New Foodmod(fpi.FoodItemId, fpi.ItemQuantity, lc.NewQty, True, mFoodInfo))
                fpi.ItemQuantity = lc.NewQty
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks each base category total against its limits, applies any special prescription the
    ''' comparer returns, and reduces the category's items when the total is still over.
    ''' </summary>
    Private Sub VerifyBaseLimits2()
        Dim dicBaseSumsAll As New Dictionary(Of String, Decimal)
        Dim dicBaseSumsNoRx As New Dictionary(Of String, Decimal)
        LoadCurrentBaseSums(dicBaseSumsAll, dicBaseSumsNoRx)

        'the order does matter, e.g. Milk > Infant Formula, ...
        Dim BaseCats As New List(Of String)
        BaseCats = dicBaseSumsAll.Keys.ToList

        ' Moving MilkProducts and then CVBIFnV to index 0 puts CVBIFnV first, MilkProducts second,
        ' and the rest in dictionary order. Example: [Milk, Cheese, MilkProducts, CVBIFnV] becomes
        ' [CVBIFnV, MilkProducts, Milk, Cheese].
        If BaseCats.Contains(Enums.BaseFoodCategory.MilkProducts) Then
            BaseCats.Remove(Enums.BaseFoodCategory.MilkProducts)
            BaseCats.Insert(0, Enums.BaseFoodCategory.MilkProducts)
        End If
        If BaseCats.Contains(Enums.BaseFoodCategory.CVBIFnV) Then
            BaseCats.Remove(Enums.BaseFoodCategory.CVBIFnV)
            BaseCats.Insert(0, Enums.BaseFoodCategory.CVBIFnV)
        End If

        ' BaseCats is a snapshot of the keys, so reloading the sums inside the loop does not
        ' change which categories are visited.
        For Each bfc As String In BaseCats
            Dim bOK As Boolean = False
            ' The limit lookup happens before the guards below, so mBaseLimits needs an entry for
            ' every listed category.
            Dim Base_Max_RX As Decimal = mBaseLimits.Item(bfc).BaseMaxRX
            Dim Base_Max_Qty As Decimal = mBaseLimits.Item(bfc).BaseMaxQty
            ' After a reload, a combined key can be missing because its sum dropped to zero, and
            ' NoRx never holds CVBIFnV. These guards default such totals to 0.
            If Not dicBaseSumsAll.ContainsKey(bfc) Then dicBaseSumsAll.Add(bfc, 0)
            If Not dicBaseSumsNoRx.ContainsKey(bfc) Then dicBaseSumsNoRx.Add(bfc, 0)
            Dim Prescriped_Qty As Decimal = dicBaseSumsAll.Item(bfc)
            Dim Prescriped_Qty_NoRx As Decimal = dicBaseSumsNoRx.Item(bfc)

            ' Lists the items whose own category equals bfc. For MilkProducts and CVBIFnV no
            ' item's own category matches, so the table stays empty.
            Dim dt As New DataTable
            dt.Columns.Add("FoodItemId", GetType(Integer))
            dt.Columns.Add("Description", GetType(String))
            dt.Columns.Add("SRXInfo", GetType(SpecialRXInfo))
            dt.Columns.Add("UseCategorySRX", GetType(Boolean))

            For Each fpi As FoodPrescriptionItem In mFP.FoodPrescriptionItems
                Dim fi As FoodItem = mFoodInfo.GetFoodItem(fpi.FoodItemId)
                If fi.BaseFoodCategoryId = bfc Then
                    Dim drx As DataRow = dt.NewRow
                    drx("FoodItemId") = fi.FoodItemId
                    drx("Description") = fi.Description
                    drx("SRXInfo") = Nothing
                    drx("UseCategorySRX") = True
                    dt.Rows.Add(drx)
                End If
            Next
            Dim msg As String = "You are over the limit for base food category " & mFoodInfo.GetBaseCatDesc(bfc) & ".  Would you like to add a special prescription for this category?"
            ' The special-prescription flag is true when the totals with and without special
            ' prescriptions differ. Example: All = 5 and NoRx = 3 gives True. For CVBIFnV the NoRx
            ' total is 0 after the guard, so the flag is true whenever that sum is positive.
            Dim lc As New LimitComparer(Prescriped_Qty, Base_Max_Qty, Base_Max_RX, Prescriped_Qty <> Prescriped_Qty_NoRx, mFormTitle, msg, mCertEndDate, mFP.PrescriptionDate, dt, mParticipant)

            For Each fpi As FoodPrescriptionItem In mFP.FoodPrescriptionItems
                Dim fi As FoodItem = mFoodInfo.GetFoodItem(fpi.FoodItemId)
                If fi.BaseFoodCategoryId = bfc Then
                    ' Each row starts with UseCategorySRX True and no SRXInfo. A row left True
                    ' gets the comparer's category prescription, if any; a row set to False gets
                    ' its own SRXInfo instead.
                    Dim drv As New DataView(dt)
                    drv.RowFilter = "FoodItemId=" & fi.FoodItemId
                    If drv.Count > 0 Then
                        Dim UseCategorySRX As Boolean = CType(drv(0)("UseCategorySRX"), Boolean)
                        If UseCategorySRX Then
                            If lc.SRXInfo IsNot Nothing Then
                                fpi.UpdateFoodPrescriptionItem(lc.SRXInfo)
                            End If
                        Else
                            fpi.UpdateFoodPrescriptionItem(CType(drv(0)("SRXInfo"), SpecialRXInfo))
                        End If
                        drv.Dispose()
                    End If
                End If
            Next

            ' The reduction is in base units. Example: total 10 with comparer NewQty 8 makes
            ' ReduceCategory take 2 off this category's items.
            If Not lc.OK Then
                ReduceCategory(bfc, Prescriped_Qty - lc.NewQty)

                ' String Contains is true when bfc equals the MilkProducts id or is a substring of
                ' it. The sums are then reloaded so categories checked later see the reduced
                ' quantities.
                If Enums.BaseFoodCategory.MilkProducts.Contains(bfc) Then
                    LoadCurrentBaseSums(dicBaseSumsAll, dicBaseSumsNoRx)
                End If

                ' The same reload happens after reducing CVBIFnV or a category whose id is
                ' contained in it.
                If Enums.BaseFoodCategory.CVBIFnV.Contains(bfc) _
                OrElse bfc = Enums.BaseFoodCategory.CVBIFnV Then
                    LoadCurrentBaseSums(dicBaseSumsAll, dicBaseSumsNoRx)
                End If
            End If
        Next
    End Sub

    'Process: Load fooditem, base foodcat sums
    Public Sub VerifyLimits()
        ' Clearing first means each call reports only its own adjustments.
        lstFoodItemAdjustments.Clear()
        lstBaseCatAdjustments.Clear()
        lstZeroAdjustments.Clear()

        ' Item limits run first, so the base-category sums are built from quantities that are
        ' already trimmed.
        VerifyFoodItemLimits()
        VerifyBaseLimits2()

        ' Items that ended at zero are logged with old and new both 0 and then removed by
        ' RemoveItemsZeroQty. Only nonzero items remain in mCurrentFoodQty.
        mCurrentFoodQty.Clear()
        For Each fpi As FoodPrescriptionItem In mFP.FoodPrescriptionItems
            If fpi.ItemQuantity = 0 Then
                lstZeroAdjustments.Add(New Foodmod(fpi.FoodItemId, 0, 0, True, mFoodInfo))
            Else
                mCurrentFoodQty.Add(fpi.FoodItemId, fpi.ItemQuantity)
            End If

        Next
        mFP.RemoveItemsZeroQty()

    End Sub
    ''' <summary>
    ''' Includes zero-quantity items, unlike the rebuild at the end of VerifyLimits.
    ''' </summary>
    Private Sub LoadCurrentFoodQty()
        mCurrentFoodQty.Clear()
        For Each fpi As FoodPrescriptionItem In mFP.FoodPrescriptionItems
            mCurrentFoodQty.Add(fpi.FoodItemId, fpi.ItemQuantity)
        Next

    End Sub
    ''' <summary>
    ''' The item flag is set when the requested item carries a special prescription. The category
    ''' flag is set only when BaseCat is Cheese and some Cheese item carries one; for any other
    ''' category it stays False.
    ''' </summary>
    Private Sub LoadHasSpRx(ByRef bHasItemSRX As Boolean, ByRef bHasCatSRX As Boolean, ByVal fooditemID As Integer, ByVal BaseCat As String)
        bHasItemSRX = False
        bHasCatSRX = False
        Dim fi As FoodItem
        For Each fpi As FoodPrescriptionItem In mFP.FoodPrescriptionItems
            fi = mFoodInfo.GetFoodItem(fpi.FoodItemId)

            If fi.BaseFoodCategoryId = BaseCat _
            AndAlso fpi.HasSpecialRX _
            AndAlso BaseCat = Enums.BaseFoodCategory.Cheese Then
                bHasCatSRX = True
            End If

            If fpi.FoodItemId = fooditemID _
            AndAlso fpi.HasSpecialRX Then
                bHasItemSRX = True
            End If
        Next
    End Sub

    'baseqty sums are the sum of qties of all the fooditems
    Private Sub CheckQtiesAgainstBaseLimits(ByRef NewQty As Decimal, ByRef WithoutSRXReduceTo As Decimal, ByRef FI As FoodItem, ByRef bHasCatSRX As Boolean, ByRef QtyReducedBecause As String, ByRef WithoutSRXReducedBecause As String)

        ' The item's own category is checked first, then its combined group. Milk and Cheese also
        ' check MilkProducts, and CashValue and InfantFruitAndVeg also check CVBIFnV.
        Dim l_cats As New List(Of String)
        l_cats.Add(FI.BaseFoodCategoryId)
        If FI.BaseFoodCategoryId = Enums.BaseFoodCategory.Cheese OrElse FI.BaseFoodCategoryId = Enums.BaseFoodCategory.Milk Then
            l_cats.Add(Enums.BaseFoodCategory.MilkProducts)
        End If
        If FI.BaseFoodCategoryId = Enums.BaseFoodCategory.CashValue OrElse FI.BaseFoodCategoryId = Enums.BaseFoodCategory.InfantFruitAndVeg Then
            l_cats.Add(Enums.BaseFoodCategory.CVBIFnV)
        End If

        ' An item not yet in the snapshot counts as 0, so its whole NewQty is treated as added.
        If Not mCurrentFoodQty.ContainsKey(FI.FoodItemId) Then mCurrentFoodQty.Add(FI.FoodItemId, 0)

        Dim BaseQtiesOff As New Dictionary(Of String, Decimal)
        Dim BaseQtiesOffNoRX As New Dictionary(Of String, Decimal)

        ' The sums already include the item's current quantity, so only the difference between the
        ' requested and current quantity is added below.
        LoadCurrentBaseSums(BaseQtiesOff, BaseQtiesOffNoRX)

        ' NewQty and WithoutSRXReduceTo are ByRef and lowered in place, so each later category
        ' starts from the earlier result. The stricter limit wins, and the reason names the last
        ' category that cut the quantity.
        For Each l_cat As String In l_cats
            If Not BaseQtiesOff.ContainsKey(l_cat) Then BaseQtiesOff.Add(l_cat, 0)
            If Not BaseQtiesOffNoRX.ContainsKey(l_cat) Then BaseQtiesOffNoRX.Add(l_cat, 0)

            Dim newqty_base As Decimal = FI.UomConverter.ConvertFoodItemQtyToBase(NewQty)
            Dim WithoutSRX_Base As Decimal = FI.UomConverter.ConvertFoodItemQtyToBase(WithoutSRXReduceTo)
            ' Example: current quantity 2 and NewQty 5 add 3 item units, converted to base units,
            ' to the category sum.
            Dim newbase As Decimal = FI.UomConverter.ConvertFoodItemQtyToBase(NewQty - mCurrentFoodQty(FI.FoodItemId))  'the diff between the new and original
            Dim newbaseNoRx As Decimal = FI.UomConverter.ConvertFoodItemQtyToBase(WithoutSRXReduceTo - mCurrentFoodQty(FI.FoodItemId))  'the diff between the new and original

            Dim BaseMaxRX As Decimal = mBaseLimits(l_cat).BaseMaxRX
            Dim BaseMaxQty As Decimal = mBaseLimits(l_cat).BaseMaxQty
            'assumes calc input is adjusted for base limit processing
            'If not hasspecrx then reduce the newqty
            'reduce the qty
            Dim sum_base As Decimal = BaseQtiesOff(l_cat) + newbase
            Dim sum_baseWithoutSRX As Decimal = BaseQtiesOffNoRX(l_cat) + newbaseNoRx

            ' When both limits are equal, or the category already has a special prescription,
            ' BaseMaxRX is the single ceiling and the no-special-prescription quantity follows
            ' NewQty.
            If BaseMaxRX = BaseMaxQty OrElse bHasCatSRX Then
                If sum_base.FloorCent > BaseMaxRX Then
                    ' Example: BaseMaxRX 8 and a sum of 9.5 give an excess of 1.5 base units,
                    ' which is converted to item units and subtracted.
                    newbase = sum_base - BaseMaxRX
                    NewQty -= FI.UomConverter.ConvertBaseQtyToFoodItem(newbase)
                    WithoutSRXReduceTo = NewQty   'Set to the same
                    QtyReducedBecause = l_cat
                    WithoutSRXReducedBecause = l_cat
                End If
            Else
                ' Otherwise the two quantities have separate ceilings: NewQty against BaseMaxRX
                ' using all sums, and WithoutSRXReduceTo against BaseMaxQty using the sums without
                ' special prescriptions.
                If sum_base.FloorCent > BaseMaxRX Then
                    newbase = sum_base - BaseMaxRX
                    NewQty -= FI.UomConverter.ConvertBaseQtyToFoodItem(newbase)
                    QtyReducedBecause = l_cat
                End If
                If sum_baseWithoutSRX.FloorCent > BaseMaxQty Then
                    newbaseNoRx = sum_baseWithoutSRX - BaseMaxQty
                    WithoutSRXReduceTo -= FI.UomConverter.ConvertBaseQtyToFoodItem(newbaseNoRx)
                    WithoutSRXReducedBecause = l_cat
                End If


            End If

        Next
    End Sub
    'Enter with the qty that the user entered as originalqty
    'if setting the qty reduces the food item qty to the max qty then no special rx, if their risk factors allow the max for that food item, take it
    'if setting the qty exceeds the max rx , HasSpRX, get prior qty, modify it, reduce it, check for sprx
    Public Function SetItemQty(ByVal fooditemid As Integer, ByVal OriginalQty As Decimal, ByVal RiskFactor As String) As String
        ' Snapshots the current quantities, which the base-limit check uses to compute the
        ' difference being added.
        LoadCurrentFoodQty()
        Dim NewQty As Decimal
        Dim fi = mFoodInfo.GetFoodItem(fooditemid)
        ' Fails loudly when the item cannot be loaded, before any limit lookups.
        If fi Is Nothing Then
            Throw New Exception("Unable to load Risk Factor Food Item: " & CStr(fooditemid))

        End If
        Dim fic As New FoodItemCalculator2(mCalcInput, fooditemid, mFP.FormulaQty, mFP.HasBabyFood)

        'Going with hasSpRx just if same and diff cat
        'Set the fooditem with the original qty
        'If is not possible then set it with the max allowed qty
        'Check the diff between max allowed with max and the original qty
        'If there is room then
        '   reduce the qty by that much
        '   set the SP with max
        '   post and exit
        'If there is no room
        '   set Qty with org
        '   exit

        'if original qty exceeds max then
        '   new qty = max
        'if new qty exceeds max qty then new qty = new qty
        'Check maxrx against new qty
        'reduce qty so new base = base max rx
        'post and exit

        NewQty = OriginalQty
        Dim WithoutSRXReduceTo As Decimal = NewQty
        Dim bHasCatSRX As Boolean = False
        Dim bHasFISRX As Boolean = False
        LoadHasSpRx(bHasFISRX, bHasCatSRX, fooditemid, fi.BaseFoodCategoryId)
        Dim QtyReducedBecause As String = ""
        Dim WithoutSRXReducedBecause As String = ""
        ' MaxRX caps both quantities and makes the item the reason. Example: OriginalQty 6, MaxRX
        ' 4 and MaxQty 3 give NewQty 4, and then WithoutSRXReduceTo 3 if the item has no special
        ' prescription.
        If NewQty > fic.MaxRX Then
            NewQty = fic.MaxRX
            WithoutSRXReduceTo = NewQty
            QtyReducedBecause = fooditemid.ToString
            WithoutSRXReducedBecause = fooditemid.ToString
        End If

        ' MaxQty limits only the quantity without a special prescription, and only when the item
        ' has none.
        If NewQty > fic.MaxQty AndAlso bHasFISRX = False Then
            WithoutSRXReduceTo = fic.MaxQty
            WithoutSRXReducedBecause = fooditemid.ToString
        End If
        CheckQtiesAgainstBaseLimits(NewQty, WithoutSRXReduceTo, fi, bHasCatSRX, QtyReducedBecause, WithoutSRXReducedBecause)

        'Neither item nor base cat reduce qty

        If WithoutSRXReduceTo = OriginalQty OrElse (bHasCatSRX = True AndAlso NewQty = OriginalQty) Then
            Dim pfi As FoodPrescriptionItem = mFP.FindFoodPrescriptionItem(fooditemid, True)
            pfi.ItemQuantity = OriginalQty
            Return ""
        End If

        'NewQty always gets the RX
        'WithoutSRXReduceTo gets if there is room

        Dim newQty_withSRX As Decimal = -1
        Dim NewQty_NoSRX As String = ""
        Dim sprx As SpecialRXInfo
        ' WithoutSRXReduceTo starts at OriginalQty and is never raised above it, so after the
        ' early return this branch covers every remaining case.
        If WithoutSRXReduceTo < OriginalQty Then 'they cant have the original qty, go for a special? and prob reduce the qty to the max rx or max qty
            ' A special prescription would allow the full amount. The user can reuse an existing
            ' one, whose dates and reasons are copied into a new SpecialRXInfo, or enter a new one
            ' in the dialog.
            If NewQty = OriginalQty Then  'sp rx allows them to have the org qty
                sprx = New SpecialRXInfo
                Dim bGetNew As Boolean = False
                ' Looks up an existing special prescription by participant, prescription date and
                ' food item.
                Dim spri As FoodPrescriptionItem = CheckProcess.GetExistingSpecialRxItem(mParticipant, mFP.PrescriptionDate, fooditemid)

                If spri IsNot Nothing Then
                    Dim sMsg As String = "A special prescription exists for " & fi.Description & " (" & fi.FoodItemId & ") valid " & spri.SpecialRxStartDate.ToString("MM/dd/yyyy") & " - " & spri.SpecialRxEndDate.ToString("MM/dd/yyyy") & ".  " & _
                                            "Do you want to use this special prescription?"
                    Dim ms As MsgBoxResult = MsgBox(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, mFormTitle)

                    If ms = MsgBoxResult.Yes Then
                        bGetNew = False
                    Else
                        bGetNew = True
                    End If
                Else
                    bGetNew = True
                End If

                If bGetNew = True Then
                    ' On OK the dialog's SpecRx is applied and the full NewQty is posted.
                    Dim sprxItem As New frmFoodPrescriptionItemSpecRX(sprx, mCertEndDate, mFP.PrescriptionDate)

                    If sprxItem.ShowDialog = DialogResult.OK Then
                        Dim pfi As FoodPrescriptionItem = mFP.FindFoodPrescriptionItem(fooditemid, True)

                        pfi.UpdateFoodPrescriptionItem(sprxItem.SpecRx)
                        pfi.ItemQuantity = NewQty
                        Return ""
                    Else
                        ' On cancel the quantity falls back to the no-special-prescription value
                        ' and reason. sprx still holds the SpecialRXInfo created above, so the
                        ' posting step applies it as well.
                        newQty_withSRX = WithoutSRXReduceTo
                        NewQty_NoSRX = WithoutSRXReducedBecause

                    End If
                Else 'post the sp rx and the reduced qty
                    sprx.StartDate = spri.SpecialRxStartDate
                    sprx.EndDate = spri.SpecialRxEndDate
                    sprx.ReasonCodes = spri.ReasonCodes
                    sprx.ReasonGivenVerbally = spri.ReasonGivenVerbally
                    sprx.PhysicansName = spri.PhysicansName

                    Dim pfi As FoodPrescriptionItem = mFP.FindFoodPrescriptionItem(fooditemid, True)

                    pfi.UpdateFoodPrescriptionItem(sprx)
                    pfi.ItemQuantity = NewQty
                    Return ""
                End If



            ElseIf bHasCatSRX = True OrElse bHasFISRX = True Then 'they cant have the original or reduced qty due to limits, so either get sp rx or give none
                ' The item or category already has a special prescription, so no prompt is shown.
                ' The reduced NewQty is posted and the reason it was cut is reported.
                newQty_withSRX = NewQty
                NewQty_NoSRX = QtyReducedBecause

            ElseIf NewQty = WithoutSRXReduceTo Then   'they cant have the original or reduced qty due to limits, so either get sp rx or give none
                ' Both quantities are equal, so a special prescription would add nothing. NewQty
                ' is posted with its reason.
                newQty_withSRX = NewQty
                NewQty_NoSRX = QtyReducedBecause
            Else
                ' A special prescription would raise the quantity above the
                ' no-special-prescription value, but not to the original. The same reuse-or-enter
                ' prompt follows, with cancel falling back to the lower quantity.
                sprx = New SpecialRXInfo
                Dim bGetNew As Boolean = False
                Dim spri As FoodPrescriptionItem = CheckProcess.GetExistingSpecialRxItem(mParticipant, mFP.PrescriptionDate, fooditemid)

                If spri IsNot Nothing Then

                    Dim sMsg As String = "A special prescription exists for " & fi.Description & " (" & fi.FoodItemId & ") valid " & spri.SpecialRxStartDate.ToString("MM/dd/yyyy") & " - " & spri.SpecialRxEndDate.ToString("MM/dd/yyyy") & ".  " & _
                                            "Do you want to use this special prescription?"
                    Dim ms As MsgBoxResult = MsgBox(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, mFormTitle)

                    If ms = MsgBoxResult.Yes Then
                        bGetNew = False
                    Else
                        bGetNew = True
                    End If
                Else
                    bGetNew = True
                End If

                If bGetNew = True Then
                    Dim sprxItem As New frmFoodPrescriptionItemSpecRX(sprx, mCertEndDate, mFP.PrescriptionDate)

                    If sprxItem.ShowDialog = DialogResult.OK Then
                        ' On OK the NewQty is posted together with sprx, the object passed to the
                        ' dialog.
                        newQty_withSRX = NewQty
                        NewQty_NoSRX = QtyReducedBecause

                    Else
                        newQty_withSRX = WithoutSRXReduceTo
                        NewQty_NoSRX = WithoutSRXReducedBecause

                    End If
                Else

                    sprx.StartDate = spri.SpecialRxStartDate
                    sprx.EndDate = spri.SpecialRxEndDate
                    sprx.ReasonCodes = spri.ReasonCodes
                    sprx.ReasonGivenVerbally = spri.ReasonGivenVerbally
                    sprx.PhysicansName = spri.PhysicansName
                    newQty_withSRX = NewQty
                    NewQty_NoSRX = QtyReducedBecause

                End If
            End If
        End If

        'post qty
        If newQty_withSRX > 0 Then
            ' Only a positive quantity is posted. Zero or the -1 marker leaves the item unchanged.
            Dim pfi As FoodPrescriptionItem = mFP.FindFoodPrescriptionItem(fooditemid, True)
            pfi.ItemQuantity = newQty_withSRX
            ' sprx is Nothing on the two branches that never prompt, so only the quantity changes
            ' there.
            If sprx IsNot Nothing Then
                pfi.UpdateFoodPrescriptionItem(sprx)
            End If
        End If

        Dim msg As String = ""
        ' The reason is either the food item id as text (item limit) or a base category id, and
        ' the message wording follows. Example: a reason equal to the item id text gives the
        ' food-item message.
        If NewQty_NoSRX = fooditemid.ToString Then
            msg &= "The maximum amount of " & fi.Description & " has been reached for this food package." & vbCrLf & vbCrLf

            msg &= "Risk factor " & RiskFactor & " allows this participant to have " & OriginalQty & " - " & fi.Description
            msg &= ", but it will not be added because it would violate the maximum limit for this food item." & vbCrLf & vbCrLf

        Else
            msg &= "The maximum amount of " & mFoodInfo.GetBaseCatDesc(NewQty_NoSRX) & " has been reached for this food package." & vbCrLf & vbCrLf
            msg &= "Risk factor " & RiskFactor & " allows this participant to have " & OriginalQty & " - " & fi.Description
            msg &= ", but it will not be added because it would violate the maximum limit for " & mFoodInfo.GetBaseCatDesc(NewQty_NoSRX) & "." & vbCrLf & vbCrLf

        End If
        Return msg
    End Function
    'both mom and baby cat are reduced by same process
    'You pass in the amount to reduce by
    'go thru the foods, items belonging to the cat anyways:  Check to see if enough qty to change, if so chg + exit
    'else take all of this cat and remove doesnt transfer change to another cat: Keep on till reduce by has been taken off

    Private Sub ReduceCategory(ByVal cat As String, ByVal reduction As Decimal)
        ' Walks the items in list order. Milk and Cheese map to MilkProducts, and CashValue and
        ' InfantFruitAndVeg map to CVBIFnV. An item matches when its group or its own category
        ' equals cat. Example: reducing by 3 over matching items at 2 and 5 base units sets the
        ' first to 0, leaving 1, and the second to 4. If the reduction exceeds all matching items,
        ' they all end at zero.
        For Each fpi As FoodPrescriptionItem In mFP.FoodPrescriptionItems
            Dim fi As FoodItem = mFoodInfo.GetFoodItem(fpi.FoodItemId)
            Dim bfc As String = fi.BaseFoodCategoryId

            If bfc = Enums.BaseFoodCategory.Cheese OrElse bfc = Enums.BaseFoodCategory.Milk Then
                bfc = Enums.BaseFoodCategory.MilkProducts
            End If

            If bfc = Enums.BaseFoodCategory.CashValue OrElse bfc = Enums.BaseFoodCategory.InfantFruitAndVeg Then
                bfc = Enums.BaseFoodCategory.CVBIFnV
            End If

            If bfc = cat OrElse cat = fi.BaseFoodCategoryId Then

                Dim uc As New UomConverter(fi)
                Dim basequty As Decimal = uc.ConvertFoodItemQtyToBase(fpi.ItemQuantity)
                ' For CVBIFnV, infant fruit and vegetable quantities are converted with MtoL so
                ' they are compared in the combined unit, and converted back with LtoM before
                ' becoming an item quantity.
                If cat = Enums.BaseFoodCategory.CVBIFnV AndAlso fi.BaseFoodCategoryId = Enums.BaseFoodCategory.InfantFruitAndVeg Then
                    basequty = UomConverter.MtoL(mCalcInput.WicStatusCodeAdjusted, mCalcInput.BreastfeedingAmount, basequty)
                End If

                If basequty >= reduction Then
                    Dim newBasequty As Decimal = basequty - reduction
                    If cat = Enums.BaseFoodCategory.CVBIFnV AndAlso fi.BaseFoodCategoryId = Enums.BaseFoodCategory.InfantFruitAndVeg Then
                        newBasequty = UomConverter.LtoM(mCalcInput.WicStatusCodeAdjusted, mCalcInput.BreastfeedingAmount, newBasequty)
                    End If

                    ' The new item quantity is rounded to 2 decimals.
                    Dim newqty As Decimal = Math.Round(uc.ConvertBaseQtyToFoodItem(newBasequty), 2)

                    lstBaseCatAdjustments.Add(New Foodmod(fpi.FoodItemId, fpi.ItemQuantity, newqty, True, mFoodInfo))
                    ' reduction is passed ByVal, so this only ends the local count before exiting.
                    reduction = 0
                    fpi.ItemQuantity = newqty
                    Exit Sub
                Else
                    ' An item too small to absorb the rest is zeroed and logged, and its base
                    ' amount is taken off the remaining reduction.
                    lstBaseCatAdjustments.Add(New Foodmod(fpi.FoodItemId, fpi.ItemQuantity, 0, True, mFoodInfo))
                    fpi.ItemQuantity = 0
                    reduction -= basequty
                End If


            End If
        Next
    End Sub

	''' <summary>
	''' Builds one message from up to three sections (item-limit changes, base-category changes,
	''' removed zero items), separated by blank lines. The message is shown once, and only if any
	''' list has entries.
	''' </summary>
	Public Sub DisplayStoredDFPWarningsAsNeeded(ByVal mDefaultFoodPackageId As Integer, ByRef mFoodPackageInfo As FoodPackageInfo)
		Dim sFoodExitMsg As String = ""
		If lstFoodItemAdjustments.Count > 0 Then
			If sFoodExitMsg <> "" Then
				sFoodExitMsg &= vbCrLf & vbCrLf & vbCrLf
			End If
            ' The package description comes from mFoodPackageInfo using mDefaultFoodPackageId.
            sFoodExitMsg &= "The Default Food Package " & CType(mDefaultFoodPackageId, Integer) & "-" & mFoodPackageInfo.GetFoodPackage(mDefaultFoodPackageId).Description & " has quantities that violate the Food Item Limits:" + vbCrLf + vbCrLf
            For Each i As Foodmod In lstFoodItemAdjustments
                sFoodExitMsg &= i.GetMsgFIFoodPackage()
            Next
            sFoodExitMsg &= vbCrLf & "The system will modify the Default Food Prescription to comply with the Food Item and Base Food Category limits.  "
			sFoodExitMsg &= "Please notify the help desk to have the Default Food Prescription modified."
        End If

        If lstBaseCatAdjustments.Count > 0 Then
            If sFoodExitMsg <> "" Then
                sFoodExitMsg &= vbCrLf & vbCrLf & vbCrLf
            End If
            sFoodExitMsg &= "The Default Food Package " & CType(mDefaultFoodPackageId, Integer) & "-" & mFoodPackageInfo.GetFoodPackage(mDefaultFoodPackageId).Description & " has quantities that violate the Base Category Limits:" + vbCrLf + vbCrLf
            For Each i As Foodmod In lstBaseCatAdjustments
                sFoodExitMsg &= i.GetMsgBCFoodPackage()
            Next
            sFoodExitMsg &= vbCrLf & "The system will modify the Default Food Prescription to comply with the Food Item and Base Food Category limits.  "
            sFoodExitMsg &= "Please notify the help desk to have the Default Food Prescription modified."
        End If

        If lstZeroAdjustments.Count > 0 Then
            If sFoodExitMsg <> "" Then
                sFoodExitMsg &= vbCrLf & vbCrLf & vbCrLf
            End If
            sFoodExitMsg &= "The following zero quantity Food Items were removed from the prescription:" + vbCrLf + vbCrLf
            For Each i As Foodmod In lstZeroAdjustments
                sFoodExitMsg &= i.GetMsgZQFoodPackage()
            Next
        End If

        If sFoodExitMsg <> "" Then
			MsgBox(sFoodExitMsg, MsgBoxStyle.OkOnly, mFormTitle)
        End If
    End Sub

    ''' <summary>
    ''' Records one system change to an item's quantity. Its message methods look the item up again
    ''' each time they are called.
    ''' </summary>
    Public Class Foodmod
        'Used to keep track of any changes made by the system to modify foods and foodpackages to meet foodits and bfc limits
        Private mFoodInfo As New FoodInfo
        Private mFoodItemID As Integer
        Private mOldValue, mNewValue As Decimal
        Private mAdjusted As Boolean
        Public Property FoodItemID() As Integer
            Get
                Return mFoodItemID
            End Get
            Set(ByVal Value As Integer)
                mFoodItemID = Value
            End Set
        End Property

        Public Property OldValue() As Decimal
            Get
                Return mOldValue
            End Get
            Set(ByVal Value As Decimal)
                mOldValue = Value
            End Set
        End Property
        Public Property NewValue() As Decimal
            Get
                Return mNewValue
            End Get
            Set(ByVal Value As Decimal)
                mNewValue = Value
            End Set
        End Property
        Public Property Adjusted() As Boolean
            Get
                Return mAdjusted
            End Get
            Set(ByVal Value As Boolean)
                mAdjusted = Value
            End Set
        End Property
        ''' <summary>
        ''' The supplied foodinfo replaces the instance created by the field initializer.
        ''' </summary>
        Sub New(ByVal foodItemID As Integer, ByVal oldValue As Decimal, ByVal newValue As Decimal, ByVal adjusted As Boolean, ByRef foodinfo As FoodInfo)
            mFoodItemID = foodItemID
            mOldValue = oldValue
            mNewValue = newValue
            mAdjusted = adjusted
            mFoodInfo = foodinfo
        End Sub

        Public Function GetMsgFIFoodPackage() As String

            Dim fi As FoodItem = mFoodInfo.GetFoodItem(Me.mFoodItemID)
            ' "0.##" shows up to two decimals and drops trailing zeros, for example 2.50 as 2.5
            ' and 3 as 3.
            Dim s As String = fi.Description & " (" & fi.FoodItemId & ") - Food package quantity adjusted from " & OldValue.ToString("0.##") & " to " & NewValue.ToString("0.##") & vbCrLf
            Return s

        End Function

        ''' <summary>
        ''' Produces the same line format as GetMsgFIFoodPackage, with the item description, id and
        ''' old and new quantities.
        ''' </summary>
        Public Function GetMsgBCFoodPackage() As String

            Dim fi As FoodItem = mFoodInfo.GetFoodItem(Me.mFoodItemID)
            Dim bfc As String = fi.BaseFoodCategoryId

            If bfc = Enums.BaseFoodCategory.Cheese OrElse bfc = Enums.BaseFoodCategory.Milk Then
                bfc = Enums.BaseFoodCategory.MilkProducts
            End If

            If bfc = Enums.BaseFoodCategory.CashValue OrElse bfc = Enums.BaseFoodCategory.InfantFruitAndVeg Then
                bfc = Enums.BaseFoodCategory.CVBIFnV
            End If


            Dim s As String = fi.Description & " (" & fi.FoodItemId & ") - Food package quantity adjusted from " & OldValue.ToString("0.##") & " to " & NewValue.ToString("0.##") & vbCrLf
            Return s

        End Function

        ''' <summary>
        ''' Lists only the description and id, since the item is removed from the prescription.
        ''' </summary>
        Public Function GetMsgZQFoodPackage() As String

            Dim fi As FoodItem = mFoodInfo.GetFoodItem(Me.mFoodItemID)
            Dim s As String = fi.Description & " (" & fi.FoodItemId & ")" & vbCrLf
            Return s

        End Function
    End Class

End Class
