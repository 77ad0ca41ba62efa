Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.LocalCache
''' <summary>
''' Works out, for each LastDateToUse period, how much of the replacement food the participant may
''' receive under both the category and item maximums. The limited amounts are written into the
''' caller's NewFood entries.
''' </summary>
Public Class clsVerifyMaxQty

    Private mList As New List(Of clsBenefit)
    Private mParticipant As WIC.Participant.Participant
    Private mReplacementItem As WIC.FoodInstruments.FoodDistributionItem
    Private mReplacementItemPurchaseSize As ItemPurchaseSize
    Private mHeaderText As String = "clsVerifyMaxQty"
    Private mdicNewFood_LDTU As New Dictionary(Of Date, NewFood)

    ''' <summary>
    ''' The dictionary and list are kept by reference, not copied. VerifyMaxQty changes BaseQtyAvail
    ''' on the caller's own NewFood objects.
    ''' </summary>
    Public Sub New(ByVal headertext As String, ByVal participant As WIC.Participant.Participant, ByVal replacementItem As WIC.FoodInstruments.FoodDistributionItem, ByVal replacementItemPurchaseSize As ItemPurchaseSize, ByVal dicNewFood_LDTU As Dictionary(Of Date, NewFood), ByVal list As List(Of clsBenefit))
        mHeaderText = headertext
        mParticipant = participant
        mReplacementItem = replacementItem
        mReplacementItemPurchaseSize = replacementItemPurchaseSize
        mdicNewFood_LDTU = dicNewFood_LDTU
        mList = list
    End Sub
    Public Sub VerifyMaxQty()
        Dim dicAmountsReturnedForwardLDTU As New Dictionary(Of Date, Decimal) 'LastDateToUseAndAmount
        Dim dicNewFoodAmountsLDTU As New Dictionary(Of Date, Decimal) 'LastDateToUseAndAmount
        Dim dicFirstUseDateByLDTU As New Dictionary(Of Date, Date) ' LDTU / FirstUse
        Dim dicPrescriptionDateByLDTU As New Dictionary(Of Date, Date) ' LDTU / PrescriptionDate
        Dim dicWicStatusByLDTU As New Dictionary(Of Date, String) ' LDTU / WicStatus
        Dim FoodCalculator As FoodCalculator = Nothing

        'Set up some variables with totals seperated by Last Date to Use.
        For Each oBenefit As clsBenefit In mList
            'totals for New Food Items
            If oBenefit.Amount_to_Change > 0 Then
                If Not dicAmountsReturnedForwardLDTU.ContainsKey(oBenefit.LastDateToUse) Then
                    dicAmountsReturnedForwardLDTU.Add(oBenefit.LastDateToUse, 0)
                End If
                ' ConvertDispUnitsToBaseUnits needs the benefit's FoodCalculator set and a
                ' non-empty Foodset.
                dicAmountsReturnedForwardLDTU(oBenefit.LastDateToUse) += oBenefit.ConvertDispUnitsToBaseUnits(oBenefit.Amount_to_Change)
                'Take the First Available Use
                If Not dicFirstUseDateByLDTU.ContainsKey(oBenefit.LastDateToUse) Then
                    ' The first benefit met for each LastDateToUse decides that period's first-use
                    ' date, prescription date and status. Later benefits with the same date do not
                    ' override them.
                    dicFirstUseDateByLDTU.Add(oBenefit.LastDateToUse, oBenefit.Foodset(0).FIRSTUSEDATE)
                End If
                If Not dicPrescriptionDateByLDTU.ContainsKey(oBenefit.LastDateToUse) Then
                    dicPrescriptionDateByLDTU.Add(oBenefit.LastDateToUse, oBenefit.Foodset(0).PrescriptionDate)
                End If
                If Not dicWicStatusByLDTU.ContainsKey(oBenefit.LastDateToUse) Then
                    dicWicStatusByLDTU.Add(oBenefit.LastDateToUse, oBenefit.Foodset(0).RxWicStatus)
                End If
            End If
            'totals for amount already issued
            If Not dicNewFoodAmountsLDTU.ContainsKey(oBenefit.LastDateToUse) Then
                dicNewFoodAmountsLDTU.Add(oBenefit.LastDateToUse, 0)
            End If
            ' Only benefits in the replacement's category and subcategory count as already held.
            ' What they keep is Amount_Issued minus Amount_to_Change. Every period gets a zero
            ' entry first, so the lookups in the loop below always succeed.
            If oBenefit.Foodset(0).FoodCatSubCat = mReplacementItem.FoodCategoryCd & mReplacementItem.FoodSubcategoryCd Then
                Dim Amount_RetainedForward As Decimal = oBenefit.Amount_Issued - oBenefit.Amount_to_Change
                dicNewFoodAmountsLDTU(oBenefit.LastDateToUse) += oBenefit.ConvertDispUnitsToBaseUnits(Amount_RetainedForward)
            End If
        Next

        Dim dicPrescriptions As New Dictionary(Of Date, FoodPrescription) 'AvailDate/FoodPrescription
        Dim QuantityReducedToMax As Boolean = False
        Dim SpecialPrescriptionNeeded As Boolean = False
        Dim amtAvailAllNewFood As Decimal = 0
        Dim maxAmount As Decimal = 0

        'Determine the amount of each new food to receive
        For Each eachDate As Date In dicAmountsReturnedForwardLDTU.Keys
            Dim oNewFoodRx As New FoodPrescription

            'Create a second prescription to run running totals on the second one
            oNewFoodRx.PrescriptionDate = dicPrescriptionDateByLDTU(eachDate)
            oNewFoodRx.StateWicId = mParticipant.StateWicId
            oNewFoodRx.WicStatusCode = dicWicStatusByLDTU(eachDate)
            FoodCalculator = New FoodCalculator(mParticipant, oNewFoodRx)
            FoodCalculator.CheckItem(mReplacementItemPurchaseSize.FoodItemId)

            'Initial Quantities
            Dim baseItemAmount As Decimal = dicAmountsReturnedForwardLDTU(eachDate)
            Dim baseCategoryAmount As Decimal = baseItemAmount + dicNewFoodAmountsLDTU(eachDate)
            FoodCalculator.GetResults(dicFirstUseDateByLDTU(eachDate))
            Dim cMaxQty As Decimal = FoodCalculator.Results.CategoryMaxQty

            'Adjust item amount to the max possible
            If baseCategoryAmount > cMaxQty Then
                'New Food Exceeds Limit.  Adjust Line Item amount. 
                QuantityReducedToMax = True
                ' Give the item only what the category maximum leaves after the retained amount.
                ' With cMaxQty 10 and 6 retained, the item gets 4; with 12 retained, the result is
                ' -2 and is clamped to 0.
                baseItemAmount = cMaxQty - dicNewFoodAmountsLDTU(eachDate)
                If baseItemAmount < 0 Then
                    baseItemAmount = 0
                End If
                baseCategoryAmount = baseItemAmount + dicNewFoodAmountsLDTU(eachDate)
                ' mdicNewFood_LDTU must already hold an entry for every LastDateToUse being
                ' changed, or this throws KeyNotFoundException. The caller's NewFood objects are
                ' updated in place.
                mdicNewFood_LDTU(eachDate).BaseQtyAvail = FoodCalculator.ConvertFromCategoryUnitsToItemUnits(baseItemAmount, mReplacementItemPurchaseSize.FoodItemId)
            End If

            'Get the max quantity available for this item (each items is different, each person is different) 
            Dim iMaxQty As Decimal = FoodCalculator.Results.MaximumQty

            'Adjust item amount to the max possible
            If FoodCalculator.ConvertFromCategoryUnitsToItemUnits(baseCategoryAmount, mReplacementItemPurchaseSize.FoodItemId) > iMaxQty Then
                'New Food Exceeds Limit.  Adjust Line Item amount.
                QuantityReducedToMax = True
                ' Here iMaxQty, an item limit, has the period's retained amount subtracted from
                ' it. baseCategoryAmount is not recalculated after this cut, so the special
                ' prescription test and maxAmount below still see the total left by the category
                ' step.
                baseItemAmount = iMaxQty - dicNewFoodAmountsLDTU(eachDate)
                If baseItemAmount < 0 Then
                    baseItemAmount = 0
                End If
                mdicNewFood_LDTU(eachDate).BaseQtyAvail = FoodCalculator.ConvertFromCategoryUnitsToItemUnits(baseItemAmount, mReplacementItemPurchaseSize.FoodItemId)
            End If

            ' If the base item qauntity (the smallest unit of measurement) is LEES than the QtyPerPoundAndUnit than set this to zero 
            ' otherwise the calculation will result in less than the Fractional unit.  
            If (FoodCalculator.ConvertFromCategoryUnitsToItemUnits(baseItemAmount, mReplacementItemPurchaseSize.FoodItemId) / mReplacementItemPurchaseSize.Quantity) < FoodCalculator.Results.IncrementQty Then
                QuantityReducedToMax = True
                baseItemAmount = 0
                mdicNewFood_LDTU(eachDate).BaseQtyAvail = 0
            End If

            ' A negative SpecialPrescriptionRequiredQty turns this check off for the period.
            If (FoodCalculator.Results.SpecialPrescriptionRequiredQty >= 0 AndAlso FoodCalculator.ConvertFromCategoryUnitsToItemUnits(baseCategoryAmount, mReplacementItemPurchaseSize.FoodItemId) > FoodCalculator.Results.SpecialPrescriptionRequiredQty) Then
                SpecialPrescriptionNeeded = True
            End If

            amtAvailAllNewFood += baseItemAmount
            maxAmount = Math.Max(baseCategoryAmount, maxAmount)
            dicPrescriptions.Add(eachDate, oNewFoodRx)
        Next

        'If there are no new food items then throw an error
        If amtAvailAllNewFood = 0 Then
            ' This is thrown when every period ends at zero, and also when no benefit had
            ' Amount_to_Change above zero, since the loop then never runs.
            Throw New Exception("Unable to add new food.")
        End If

        'Give users the warning that max quantities are adjusted
        If QuantityReducedToMax Then
            ' The warning is shown once, after every period is checked and before any special
            ' prescription prompt.
            MsgBox("Some quantities have been reduced to the maximum limit.", , mHeaderText)
        End If

        'Add a special prescription for each food item if needed.
        If SpecialPrescriptionNeeded Then

            Dim UseExistingRxItem As Boolean = False
            ' The special item goes only on the first stored period's prescription, dated with the
            ' first stored first-use date. Its quantity comes from maxAmount, the largest category
            ' total over all periods.
            Dim oNewFoodRx As FoodPrescription = dicPrescriptions.Values(0)
            Dim applyToPrescription As Date = dicFirstUseDateByLDTU.Values(0)
            Dim newFoodItem As New FoodPrescriptionItem
            newFoodItem.StateWicId = oNewFoodRx.StateWicId
            newFoodItem.PrescriptionDate = applyToPrescription
            newFoodItem.FoodItemId = mReplacementItemPurchaseSize.FoodItemId
            ' FoodCalculator is the one left from the last period processed. It cannot be Nothing
            ' here, because an empty loop leaves amtAvailAllNewFood at zero and throws above.
            newFoodItem.ItemQuantity = FoodCalculator.ConvertFromCategoryUnitsToItemUnits(maxAmount, mReplacementItemPurchaseSize.FoodItemId)

            'attach the new food item to the prescription so the user can add the correct quantity at the time of loading the prescription item.
            oNewFoodRx.FoodPrescriptionItems = New FoodPrescriptionItems
            ' Any items already on this prescription are replaced, leaving only the new special
            ' item.
            oNewFoodRx.FoodPrescriptionItems.Add(newFoodItem)

            'Though a special Rx may have been issued for this participant under the prescription date for foodItemId say '0445', we need to check if it still
            'exists under the same prescription date. When a special Rx item is expired at the same time when a special prescription is issued for a 
            'second time under same prescription date, the first expired special Rx item will be merged with the late special Rx item under the original
            'prescription date in DB. So we need to check if the special Rx item still exists for the same prescription date and prompt user accordingly. (Refer to defect#IMS00000095)
            Dim existingSpecialRxItem As FoodPrescriptionItem
            existingSpecialRxItem = WIC.Windows.FoodInstruments.CheckProcess.GetExistingSpecialRxItem(Me.mParticipant, oNewFoodRx.PrescriptionDate, mReplacementItemPurchaseSize.FoodItemId)
            If (Not existingSpecialRxItem Is Nothing) Then

                ' In these custom formats the "/" is replaced by the current culture's date
                ' separator.
                Dim strMsg As String = "A special prescription exists for this food item valid " & existingSpecialRxItem.SpecialRxStartDate.ToString("MM/dd/yyyy") & " - " & existingSpecialRxItem.SpecialRxEndDate.ToString("MM/dd/yyyy") & ".  Do you want to use this special prescription?"
                Dim result As MsgBoxResult = MsgBox(strMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, mHeaderText)
                If (result = MsgBoxResult.Yes) Then
                    UseExistingRxItem = False
                Else
                    UseExistingRxItem = True
                End If
            Else
                ' True here means the dialog must be shown to enter a new special prescription.
                ' Answering Yes to the question above leaves it False, and the existing item's
                ' dates, reasons and physician are copied in the Else branch instead.
                UseExistingRxItem = True
            End If

            If UseExistingRxItem Then
                ' creates a window that shows the special prescription requested. 
                Dim frm As New WIC.Windows.FoodInstruments.frmSpecialPrescriptionItem
                frm.FoodPrescriptionItem = newFoodItem
                frm.Participant = mParticipant

                If (mReplacementItem.BaseFoodCategoryId = "E") Then
                    frm.CheeseMode = True
                End If

                ' Cancelling throws, so the caller has to handle the exception. No quantities are
                ' applied in that case.
                If frm.ShowDialog() = DialogResult.OK Then
                    'Always use the Prescription returned after saving to preserve data integrity with "NewRx"  (Ticket #7233)
                    newFoodItem = CType(frm.FoodPrescriptionItem.Copy(), FoodPrescriptionItem)
                Else
                    Throw New Exception("Special Prescription dialog was cancelled.")
                End If
            Else
                newFoodItem.SpecialRxStartDate = existingSpecialRxItem.SpecialRxStartDate
                newFoodItem.SpecialRxEndDate = existingSpecialRxItem.SpecialRxEndDate
                newFoodItem.ReasonCodes = existingSpecialRxItem.ReasonCodes
                newFoodItem.ReasonGivenVerbally = existingSpecialRxItem.ReasonGivenVerbally
                newFoodItem.PhysicansName = existingSpecialRxItem.PhysicansName
            End If
        End If
    End Sub
End Class
Public Class NewFood
    Public LastDateToUse As Date
    Public FirstDateToUse As Date
    Public BaseQtyAvail As Decimal
End Class
''' <summary>
''' One benefit line per food item and benefit period. Quantities are in display units until they
''' are converted with ConvertDispUnitsToBaseUnits.
''' </summary>
Public Class clsBenefit
    Private mBenefit_Period As String
    Private mAmount_To_Change As Decimal = 0
    Private mMax_Qty As Decimal
    Private mMin_Qty As Decimal
    Private mInc_Qty As Decimal
    Private mCategoryMax_Qty As Decimal

    Private mPrescription_Date As Date
    Private mSpecialPrescription_Qty As Decimal
    Private mTotal_Avail As Decimal
    Private mAmount_Remaining As Decimal
    Private mAmount_Issued As Decimal
    Private mFood_Item As String
    Private mEBT_Qty As Decimal
    Private mLastDateToUse As Date
    Private mFoodSet As New List(Of WIC.FoodInstruments.EBTFoodSet)
    Dim mDistributionItemID As Integer
    Public FoodItemID As Integer
    Public FoodCalculator As FoodCalculator

    Public Property Benefit_Period() As String
        Get
            Return mBenefit_Period
        End Get
        Set(ByVal value As String)
            mBenefit_Period = value
        End Set
    End Property
    Public Property Food_Item() As String
        Get
            Return mFood_Item
        End Get
        Set(ByVal value As String)
            mFood_Item = value
        End Set
    End Property
    Public Property Amount_Issued() As Decimal
        Get
            Return mAmount_Issued
        End Get
        Set(ByVal value As Decimal)
            mAmount_Issued = value
        End Set
    End Property
    Public Property Amount_Remaining() As Decimal
        Get
            Return mAmount_Remaining
        End Get
        Set(ByVal value As Decimal)
            mAmount_Remaining = value
        End Set
    End Property
    Public Property Total_Avail() As Decimal
        Get
            ' The getter always returns Amount_Issued minus Amount_to_Change, so assigning
            ' Total_Avail does not change what it returns.
            Return Amount_Issued - Amount_to_Change
        End Get
        Set(ByVal value As Decimal)
            mTotal_Avail = value
        End Set
    End Property
    Public Property Amount_to_Change() As Decimal
        Get
            Return mAmount_To_Change
        End Get
        Set(ByVal value As Decimal)
            mAmount_To_Change = value
            'Determine IncQty 
            Dim iDivisionResult As Decimal = value / Inc_Qty
            Dim bHasDecimalData As Boolean = iDivisionResult <> Math.Round(iDivisionResult, 0)
            ' Take out any decimals values.  For a non even number the client should not see a decimal even if the value is over Max and between INCREMENTS.
            If bHasDecimalData Then
                mAmount_To_Change = Math.Floor(iDivisionResult) * Inc_Qty
            End If
        End Set
    End Property
    Public Property Max_Qty() As Decimal
        Get
            Return mMax_Qty
        End Get
        Set(ByVal value As Decimal)
            mMax_Qty = value
        End Set
    End Property
    Public Property Min_Qty() As Decimal
        Get
            Return mMin_Qty
        End Get
        Set(ByVal value As Decimal)
            mMin_Qty = value
        End Set
    End Property
    Public Property Inc_Qty() As Decimal
        Get
            Return mInc_Qty
        End Get
        Set(ByVal value As Decimal)
            mInc_Qty = value
        End Set
    End Property
    Public Property SpecialPrescription_Qty() As Decimal
        Get
            Return mSpecialPrescription_Qty
        End Get
        Set(ByVal value As Decimal)
            mSpecialPrescription_Qty = value
        End Set
    End Property
    Public Property CategoryMax_Qty() As Decimal
        Get
            Return mCategoryMax_Qty
        End Get
        Set(ByVal value As Decimal)
            mCategoryMax_Qty = value
        End Set
    End Property
    Public Property Prescription_Date() As Date
        Get
            Return mPrescription_Date
        End Get
        Set(ByVal value As Date)
            mPrescription_Date = value
        End Set
    End Property
    Public Property EBT_Qty() As Decimal
        Get
            Return mEBT_Qty
        End Get
        Set(ByVal value As Decimal)
            mEBT_Qty = value
        End Set
    End Property
    Public Property LastDateToUse() As Date
        Get
            Return mLastDateToUse
        End Get
        Set(ByVal value As Date)
            mLastDateToUse = value
        End Set
    End Property
    Public Property Foodset() As List(Of WIC.FoodInstruments.EBTFoodSet)
        Get
            Return mFoodSet
        End Get
        Set(ByVal value As List(Of WIC.FoodInstruments.EBTFoodSet))
            mFoodSet = value
        End Set
    End Property
    Public Property DistributionItemID() As Integer
        Get
            Return mDistributionItemID
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemID = Value
        End Set
    End Property
    Public Function ConvertDispUnitsToBaseUnits(ByVal Qty As Decimal) As Decimal
        Qty = Qty * If(Foodset(0).FOODCATEGORYCD = "19", 100, 1) 'Convert to Dollars/Cents ONLY for FoodcatNum=19
        Qty = Qty * Foodset(0).ConversionQty
        If Foodset(0).BASEFOODCATEGORYID = "B" Then
            ' adding condition to check milk
            'Defect#15629 - Email to compare weight eights in cereal and juce and Verify Max Quantity Functionality 
            If AggregateMilkToGallons(Foodset(0).FOODITEMID) Then
                ' This divides out the ConversionQty applied above, leaving the display quantity
                ' times 4. For example, 2 with ConversionQty 128 becomes 256, then 8.
                Qty = ((Qty * 4) / Foodset(0).ConversionQty)
            End If
        End If
        Qty = Me.FoodCalculator.ConvertFromItemUnitsToCategoryUnits(Qty, Foodset(0).FOODITEMID)
        Return Qty
    End Function
    ''' <summary>
    '''  Checks if the given food item id will accept quarts as if they were gallons
    ''' </summary>
    ''' <param name="FoodItemId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AggregateMilkToGallons(ByVal FoodItemId As Integer) As Boolean
        Dim psGallon As ItemPurchaseSize
        Dim psrecordList As ItemPurchaseSizes = Nothing
        psGallon = Nothing
        'Get item PurchaseSize
        psrecordList = GetItemPurchaseSizes(FoodItemId)

        ' An item with no purchase sizes, or none with Quantity 4, returns False.
        If psrecordList.Count > 0 Then
            'get Gallons purchase size
            Dim oFilters As New DRALENIA.BPDS.DataAccess.Filters
            oFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Quantity", DRALENIA.BPDS.DataAccess.OperatorType.Equal, 4), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            If psrecordList.Contains(oFilters) Then
                psGallon = psrecordList.Search(oFilters)(0)
            End If
            oFilters = Nothing
        End If
        Return psGallon IsNot Nothing
    End Function
    Public Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As ItemPurchaseSizes
        Dim oList As New ItemPurchaseSizes
        Dim oLocalRefData As New LocalReferenceData

        ' The whole ItemPurchaseSizes table is loaded from the local cache on every call and then
        ' filtered. This happens on each conversion of a "B" item.
        oLocalRefData.GetData(LocalReferenceData.TableEnum.ItemPurchaseSizes, WIC.FoodInstruments.Mapping.ItemPurchaseSizeMapping.GetMappings(), oList, Nothing, False)

        Dim oResult As New ItemPurchaseSizes
        Dim oFilters As New DRALENIA.BPDS.DataAccess.Filters
        oFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodItemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodItemId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        oResult = oList.Search(oFilters)

        Return oResult
    End Function


End Class
