' Works out quantity limits, proration and unit conversions for the food items on one
' participant's food prescription. Construction requires a prescription, builds the calculator
' input from the participant and the prescription date, fills the reference tables from the local
' cache and fetches the base category limits. A caller then picks the current item with CheckItem,
' which sets mFoodItem. The conversion methods, GetAdjustedMax and GetResults all read mFoodItem,
' though only the two conversion methods call CheckItem themselves when the requested id differs.
' GetResults writes its figures into the shared Results object rather than returning them.
Imports WIC.Windows.FoodInstruments

Public Class FoodCalculator


#Region "Declarations"

    ''' <summary>
    ''' Set once by the constructor. It supplies the participant passed to the calculator input in
    ''' Init.
    ''' </summary>
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Never Nothing after construction, because both constructors throw before Init runs.
    ''' PrescriptionStartDate and the item scans read it.
    ''' </summary>
    Private mFoodPrescription As WIC.FoodInstruments.FoodPrescription
    ''' <summary>
    ''' The current item, set only through CheckItem and LoadValues. It stays Nothing until the
    ''' first CheckItem or conversion call.
    ''' </summary>
    Private mFoodItem As WIC.FoodInstruments.FoodItem
    ''' <summary>
    ''' Built in Init from the participant and the prescription date. Its adjusted status, age
    ''' category and breastfeeding values feed the base limits, the milk unit conversions, package
    ''' sizing and FoodItemCalculator2.
    ''' </summary>
    Public mcalcinput As FoodInstruments.CalculatorInputData

    Private mMonths As Integer

    ''' <summary>
    ''' Reference tables shared with any calculator built by the copying constructor.
    ''' LoadReferenceData fills each one only when it is still Nothing.
    ''' </summary>
    Public mAllFoodItems As WIC.FoodInstruments.FoodItems
    Public mAllItemPurchaseSizes As WIC.FoodInstruments.ItemPurchaseSizes
    Public mMilkSubstitutionTypes As WIC.FoodInstruments.MilkSubstitutionTypes
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Replaced in Init by the service agent's result. GetResults looks up category maxima in it by
    ''' base food category.
    ''' </summary>
    Private mdicBaseLimits As New WIC.FoodInstruments.BaseQtyLimits
#End Region


#Region "Properties"
    Private ReadOnly Property PrescriptionStartDate() As DateTime
        Get
            ' Read during Init, so mFoodPrescription must already be assigned when Init runs.
            Return mFoodPrescription.PrescriptionDate
        End Get
    End Property
#End Region

#Region "Constructor"


    ''' <summary>
    ''' Reuses another calculator's food item and milk substitution tables, so LoadReferenceData
    ''' skips reloading them. Purchase sizes are not copied and are still loaded from the cache.
    ''' </summary>
    Public Sub New(ByVal _participant As WIC.Participant.Participant, ByVal _FoodPrescription As WIC.FoodInstruments.FoodPrescription, ByRef _FoodCalculator As FoodCalculator)
        mAllFoodItems = _FoodCalculator.mAllFoodItems
        mMilkSubstitutionTypes = _FoodCalculator.mMilkSubstitutionTypes
        mParticipant = _participant
        mFoodPrescription = _FoodPrescription
        ' The check comes after the fields are assigned but before Init, which would otherwise
        ' read PrescriptionDate through a null prescription.
        If (mFoodPrescription Is Nothing) Then
            Throw New Exception("Food Prescription is required for Food Calculator.")
        End If
        Init()
    End Sub

    Public Sub New(ByVal _participant As WIC.Participant.Participant, ByVal _FoodPrescription As WIC.FoodInstruments.FoodPrescription)

        mParticipant = _participant
        mFoodPrescription = _FoodPrescription
        If (mFoodPrescription Is Nothing) Then
            Throw New Exception("Food Prescription is required for Food Calculator.")
        End If
        Init()
    End Sub

    Private Sub Init()
        ' The input must exist before the service call below, which takes its adjusted status, age
        ' category, breastfeeding amount and multiples flags as arguments.
        mcalcinput = New CalculatorInputData(mParticipant, PrescriptionStartDate, Nothing, Nothing)
        LoadReferenceData()

        mdicBaseLimits = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetBaseCatLimitInfo(mcalcinput.WicStatusCodeAdjusted, mcalcinput.AgeCategoryIdAdjusted, mcalcinput.BreastfeedingAmount, mcalcinput.MotherOfMultiplesYN, mcalcinput.HasFoodPackageIII, True)

    End Sub


    ''' <summary>
    ''' Each table is loaded only if it is still Nothing, so tables handed over by the copying
    ''' constructor are kept. Each load uses a fresh cache reader and the table's own column
    ''' mapping.
    ''' </summary>
    Private Sub LoadReferenceData()
        If (mAllFoodItems Is Nothing) Then
            mAllFoodItems = New WIC.FoodInstruments.FoodItems
            Dim dpt As New WIC.LocalCache.LocalReferenceData
            dpt.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodItem, WIC.FoodInstruments.Mapping.FoodItemMapping.GetMappings(), mAllFoodItems, Nothing, False)
        End If
        If (mAllItemPurchaseSizes Is Nothing) Then
            mAllItemPurchaseSizes = New WIC.FoodInstruments.ItemPurchaseSizes
            Dim dpt As New WIC.LocalCache.LocalReferenceData
            dpt.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ItemPurchaseSize, WIC.FoodInstruments.Mapping.ItemPurchaseSizeMapping.GetMappings(), mAllItemPurchaseSizes, Nothing, False)
        End If
        If (mMilkSubstitutionTypes Is Nothing) Then
            mMilkSubstitutionTypes = New WIC.FoodInstruments.MilkSubstitutionTypes
            Dim dpt As New WIC.LocalCache.LocalReferenceData
            dpt.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.MilkSubstitutionType, WIC.FoodInstruments.Mapping.MilkSubstitutionTypeMapping.GetMappings(), mMilkSubstitutionTypes, Nothing, False)
        End If
    End Sub

    ''' <summary>
    ''' Filters the purchase-size table down to the rows for one item. ProrateFoodItem and
    ''' CanAggregateMilkToGallons use the result.
    ''' </summary>
    Private Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As WIC.FoodInstruments.ItemPurchaseSizes
        Dim result As New WIC.FoodInstruments.ItemPurchaseSizes
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodItemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodItemId), DRALENIA.BPDS.DataAccess.ComparerType.And)
        result = CType(mAllItemPurchaseSizes.Search(filters), WIC.FoodInstruments.ItemPurchaseSizes)
        Return result
    End Function

    ''' <summary>
    ''' Compares ids only and returns on the first matching prescription line.
    ''' </summary>
    Private Function FoodItemIsOnPrescription(ByVal _FoodItem As WIC.FoodInstruments.FoodItem) As Boolean
        For Each _FoodPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem In mFoodPrescription.FoodPrescriptionItems
            If (_FoodPrescriptionItem.FoodItemId = _FoodItem.FoodItemId) Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Looks up each prescription line's item in the reference table and stops at the first formula
    ''' category. If an id is not in the table, LoadFoodItem returns Nothing and reading its
    ''' category raises a NullReferenceException.
    ''' </summary>
    Private Function HasFormulaFoodItem() As Boolean
        Dim fi As WIC.FoodInstruments.FoodItem
        If (Not mFoodPrescription.FoodPrescriptionItems Is Nothing) Then
            For Each _FoodPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem In mFoodPrescription.FoodPrescriptionItems
                fi = LoadFoodItem(_FoodPrescriptionItem.FoodItemId)
                If (fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Searches the in-memory table from LoadReferenceData rather than the cache. It returns the
    ''' first match, or Nothing when the id is absent.
    ''' </summary>
    Private Function LoadFoodItem(ByVal foodItemId As Integer) As WIC.FoodInstruments.FoodItem
        Try
            Dim fis As New WIC.FoodInstruments.FoodItems
            Dim fs As New DRALENIA.BPDS.DataAccess.Filters
            fs.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodItemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodItemId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            fis = DirectCast(mAllFoodItems.Search(fs), WIC.FoodInstruments.FoodItems)
            If fis.Count > 0 Then
                Return fis(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns True as soon as one line falls outside the four juice and cereal categories. No
    ''' lines, or a Nothing collection, gives False.
    ''' </summary>
    Private Function HasFoodItemsOtherThanJuiceAndCereal() As Boolean
        If Not mFoodPrescription.FoodPrescriptionItems Is Nothing Then

            For Each _FoodPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem In mFoodPrescription.FoodPrescriptionItems
                If (IsJuiceOrCereal(CStr(_FoodPrescriptionItem.FoodItemId)) = False) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' The id arrives as a string and is turned back into an integer with CInt. Adult and infant
    ''' juice and cereal all count.
    ''' </summary>
    Private Function IsJuiceOrCereal(ByVal FoodItemId As String) As Boolean
        Dim fi As WIC.FoodInstruments.FoodItem

        fi = LoadFoodItem(CInt(FoodItemId))
        Select Case fi.BaseFoodCategoryId
            Case WIC.Common.Enums.BaseFoodCategory.Juice
                Return True
            Case WIC.Common.Enums.BaseFoodCategory.Cereal
                Return True
            Case WIC.Common.Enums.BaseFoodCategory.InfantJuice
                Return True
            Case WIC.Common.Enums.BaseFoodCategory.InfantCereal
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Reads the whole formula table from the local cache on every call, without keeping it. It
    ''' returns the first row for the item, or Nothing.
    ''' </summary>
    Private Function LoadFoodItemFormula(ByVal foodItemId As Integer) As WIC.FoodInstruments.FoodItemFormula
        Try
            Dim dpt As New WIC.LocalCache.LocalReferenceData
            Dim allFoodFormulas As New WIC.FoodInstruments.FoodItemFormulas
            Dim fis As New WIC.FoodInstruments.FoodItemFormulas
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodItemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodItemId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            dpt.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodItemFormula, WIC.FoodInstruments.Mapping.FoodItemFormulaMapping.GetMappings(), allFoodFormulas, Nothing, False)
            fis = CType(allFoodFormulas.Search(filters), WIC.FoodInstruments.FoodItemFormulas)
            If fis.Count > 0 Then
                Return fis(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Category to item units. A milk-substitution item divides by its conversion factor, while
    ''' formula and every other item pass through unchanged. For base category "M", the result is
    ''' replaced by UomConverter.LtoM applied to the original dValue.
    ''' </summary>
    Public Function ConvertFromCategoryUnitsToItemUnits(ByVal dValue As Decimal, ByVal foodItemID As Integer) As Decimal

        ' Reloads the current item only when none is set or the id differs, so repeated calls for
        ' one item do no lookups.
        If mFoodItem Is Nothing OrElse foodItemID <> mFoodItem.FoodItemId Then
            CheckItem(foodItemID)
        End If
        Dim converted As Decimal = 0
        If (mFoodItem.MilkSubstitutionType <> "") Then
            converted = GetQtyFromMilkSubstitutionEquivalence(mFoodItem.MilkSubstitutionType, dValue)
        ElseIf (mFoodItem.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula) Then
            converted = dValue
        Else
            converted = dValue
        End If
        If mFoodItem.BaseFoodCategoryId = "M" Then
            converted = WIC.FoodInstruments.UomConverter.LtoM(mcalcinput.WicStatusCodeAdjusted, mcalcinput.BreastfeedingAmount, dValue)
        End If
        Return converted
    End Function

    ''' <summary>
    ''' The inverse of ConvertFromCategoryUnitsToItemUnits: a substitution item multiplies by its
    ''' factor, and category "M" is replaced by UomConverter.MtoL on the original value.
    ''' </summary>
    Public Function ConvertFromItemUnitsToCategoryUnits(ByVal dValue As Decimal, ByVal foodItemID As Integer) As Decimal

        If mFoodItem Is Nothing OrElse foodItemID <> mFoodItem.FoodItemId Then

            'Looks like mFoodItem is not the required one
            CheckItem(foodItemID)
        End If
        Dim converted As Decimal = 0
        If (mFoodItem.MilkSubstitutionType <> "") Then
            converted = GetMilkSubstitutionEquivalence(mFoodItem.MilkSubstitutionType, dValue)
        ElseIf (mFoodItem.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula) Then
            converted = dValue
        Else
            converted = dValue
        End If
        If mFoodItem.BaseFoodCategoryId = "M" Then
            converted = WIC.FoodInstruments.UomConverter.MtoL(mcalcinput.WicStatusCodeAdjusted, mcalcinput.BreastfeedingAmount, dValue)
        End If
        Return converted
    End Function

    ''' <summary>
    ''' Resolves the id against the food item table. An unknown id leaves mFoodItem as Nothing, and
    ''' later reads of its members then fail.
    ''' </summary>
    Public Sub CheckItem(ByVal [FoodItemID] As Integer)

        CheckItem(LoadFoodItem([FoodItemID]))
    End Sub
    Public Sub CheckItem(ByVal _FoodItem As WIC.FoodInstruments.FoodItem)
        LoadValues(_FoodItem)
    End Sub

    Private Sub LoadValues(ByVal fI As WIC.FoodInstruments.FoodItem)
        mFoodItem = fI
    End Sub

    ''' <summary>
    ''' Turns the span between the two dates into a package fraction code, then scales qty through
    ''' ProrateFoodItem for the current item.
    ''' </summary>
    Public Function GetAdjustedMax(ByVal fdtu As Date, ByVal ldtu As Date, ByVal qty As Decimal) As Decimal
        'this can only get called after a base qty routine has been called, either initial or supplemental
        Dim FoodItemPackage As String

        FoodItemPackage = GetPackageSize(fdtu, ldtu)
        GetAdjustedMax = ProrateFoodItem(FoodItemPackage, qty)
    End Function
    ''' <summary>
    ''' Maps the day count to a code: "0" for the full package, "1" for three quarters, "2" for half
    ''' and "3" for a quarter. The day limits come from business rules. Infants never get "3". A
    ''' negative span, where ldtu is before fdtu, matches no case and keeps the default "0".
    ''' </summary>
    Private Function GetPackageSize(ByVal fdtu As Date, ByVal ldtu As Date) As String
        Dim NumDays As Integer
        Dim FoodPackageSize As String = "0"
        NumDays = CInt(DateDiff(DateInterval.Day, fdtu, ldtu))
        If mcalcinput.WicStatusCodeAdjusted = WIC.Common.Enums.WicStatusCode.Infant Then
            Select Case NumDays
                Case 0 To WIC.LocalCache.BusinessRules.GetMaxDaysHalfPackageForInfant()
                    FoodPackageSize = "2"
                Case WIC.LocalCache.BusinessRules.GetMaxDaysHalfPackageForInfant() + 1 To WIC.LocalCache.BusinessRules.GetMaxDaysThreeQuarterPackageForInfant()
                    FoodPackageSize = "1"
                Case Is > WIC.LocalCache.BusinessRules.GetMaxDaysThreeQuarterPackageForInfant()
                    FoodPackageSize = "0"
            End Select


        Else 'this is the default (pregnant, partial, postpartum, breastfeeding...)
            Select Case NumDays
                Case 0 To WIC.LocalCache.BusinessRules.GetMaxDaysQuarterPackageForPregnant()
                    FoodPackageSize = "3"
                Case WIC.LocalCache.BusinessRules.GetMaxDaysQuarterPackageForPregnant() + 1 To WIC.LocalCache.BusinessRules.GetMaxDaysHalfPackageForPregnant()
                    FoodPackageSize = "2"
                Case WIC.LocalCache.BusinessRules.GetMaxDaysHalfPackageForPregnant() + 1 To WIC.LocalCache.BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant()
                    FoodPackageSize = "1"
                Case Is > WIC.LocalCache.BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant()
                    FoodPackageSize = "0"
            End Select
        End If

        Return FoodPackageSize
    End Function
    ''' <summary>
    ''' Scales the prescribed quantity down, rounding up, then takes the smallest whole quantity
    ''' from that base up to the floor of the prescription that the item's purchase sizes can make
    ''' up. For example, 10 with code "2" gives a base of 5, and the loop tries 5 through 10. With
    ''' code "1" the base is ceiling(7.5) = 8. If no quantity can be made up, the full prescribed
    ''' quantity comes back.
    ''' </summary>
    Private Function ProrateFoodItem(ByVal PackageSize As String, ByVal PrescribedQty As Decimal) As Decimal

        Dim BaseQty As Decimal
        Dim items As WIC.FoodInstruments.ItemPurchaseSizes
        Dim bestQty As Decimal
        Dim qty As Decimal

        ' A quantity of -1 passes straight through unchanged.
        If (PrescribedQty = -1) Then
            Return -1
        End If

        ' Items that cannot be prorated keep their full quantity whatever the package code.
        If (Not mFoodItem.CanBeProrated) Then
            Return PrescribedQty
        End If

        Select Case PackageSize
            Case "0"
                Return PrescribedQty
            Case "1"
                BaseQty = CType(Math.Ceiling(CType(PrescribedQty, System.Double) * 0.75), Decimal)
            Case "2"
                BaseQty = CType(CType(PrescribedQty, System.Double) * 0.5, Decimal)
                BaseQty = Math.Ceiling(BaseQty)
            Case "3"
                BaseQty = CType(CType(PrescribedQty, System.Double) * 0.25, Decimal)
                BaseQty = Math.Ceiling(BaseQty)
            Case Else
                Throw New Exception("Invalid Package Size: " & PackageSize)
        End Select

        items = GetItemPurchaseSizes(mFoodItem.FoodItemId)

        bestQty = PrescribedQty
        For qty = BaseQty To Math.Floor(PrescribedQty)
            If (items.CanDistribute(CType(qty, System.Int32))) Then
                bestQty = qty
                Exit For
            End If
        Next
        Return bestQty
    End Function
    ''' <summary>
    ''' Requires CheckItem first, because every figure is read from mFoodItem. Min, max and
    ''' increment come from FoodItemCalculator2, using the prescription's formula quantity and baby
    ''' food flag. The category maximum comes from the base limits fetched in Init.
    ''' </summary>
    Public Sub GetResults(ByVal startdate As Date)
        Dim decFoodItemMax As Decimal = -1
        Dim FoodItemQty As Decimal = 0

        'Have to add all Qty for current FoodItem
        If (Not mFoodPrescription.FoodPrescriptionItems Is Nothing) Then
            For Each _FoodPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem In mFoodPrescription.FoodPrescriptionItems
                If (_FoodPrescriptionItem.FoodItemId = mFoodItem.FoodItemId) Then
                    FoodItemQty += _FoodPrescriptionItem.ItemQuantity
                End If
            Next
        End If

        Dim loader As New FoodInstruments.FoodItemCalculator2(mcalcinput, mFoodItem.FoodItemId, mFoodPrescription.FormulaQty(), mFoodPrescription.HasBabyFood())

        decFoodItemMax = loader.MaxRX

        Results.MinimumQty = loader.MinQty
        Results.MaximumQty = loader.MaxRX
        Results.SpecialPrescriptionRequiredQty = loader.MaxQty
        Results.CategoryMaxQty = mdicBaseLimits.Item(mFoodItem.BaseFoodCategoryId).BaseMaxRX
        ' Cheese and milk share the combined milk products limit instead of their own category
        ' limits.
        If mFoodItem.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Cheese OrElse mFoodItem.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Milk Then
            Results.CategoryMaxQty = mdicBaseLimits.Item(WIC.Common.Enums.BaseFoodCategory.MilkProducts).BaseMaxRX
        End If
        ' Infant fruit and vegetables and cash value share the CVBIFnV limit.
        If mFoodItem.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg OrElse mFoodItem.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.CashValue Then
            Results.CategoryMaxQty = mdicBaseLimits.Item(WIC.Common.Enums.BaseFoodCategory.CVBIFnV).BaseMaxRX
        End If
        Results.IncrementQty = loader.IncrementQty

        ' A zero increment from the calculator is raised to 1, so the reported step is never zero.
        If Results.IncrementQty = 0 Then
            Results.IncrementQty = 1
        End If

        Select Case mFoodItem.BaseFoodCategoryId
            Case WIC.Common.Enums.BaseFoodCategory.Cheese
            Case WIC.Common.Enums.BaseFoodCategory.Milk
                ' When the milk item has a purchase size of quantity 4, the step drops to a
                ' quarter, so an increment of 1 becomes 0.25.
                If CanAggregateMilkToGallons(mFoodItem.FoodItemId) Then
                    Results.IncrementQty /= 4
                End If
            Case WIC.Common.Enums.BaseFoodCategory.CashValue
        End Select
    End Sub

    ''' <summary>
    ''' True only when the item has at least one purchase size whose Quantity equals 4.
    ''' </summary>
    Private Function CanAggregateMilkToGallons(ByVal foodItemId As Integer) As Boolean
        Dim purchaseSizes As WIC.FoodInstruments.ItemPurchaseSizes = Nothing
        Dim purchaseSize As WIC.FoodInstruments.ItemPurchaseSize = Nothing
        purchaseSizes = GetItemPurchaseSizes(foodItemId)
        If purchaseSizes.Count > 0 Then
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Quantity", DRALENIA.BPDS.DataAccess.OperatorType.Equal, 4), DRALENIA.BPDS.DataAccess.ComparerType.And)
            If purchaseSizes.Contains(filters) Then
                purchaseSize = CType(purchaseSizes.Search(filters)(0), WIC.FoodInstruments.ItemPurchaseSize)
            End If
            filters = Nothing
        End If
        Return (Not purchaseSize Is Nothing)
    End Function

    ''' <summary>
    ''' Item to category units: the quantity times the matching type's QtsConversionFactor, so 2 at
    ''' a factor of 1.5 gives 3. It loads the substitution table lazily if it is still unset, and
    ''' returns 0 when no type id matches.
    ''' </summary>
    Private Function GetMilkSubstitutionEquivalence(ByVal milkSubstitutionType As String, ByVal quantity As Decimal) As Decimal
        If mMilkSubstitutionTypes Is Nothing Then
            Dim dpt As New WIC.LocalCache.LocalReferenceData
            mMilkSubstitutionTypes = New WIC.FoodInstruments.MilkSubstitutionTypes
            dpt.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.MilkSubstitution, WIC.FoodInstruments.Mapping.MilkSubstitutionTypeMapping.GetMappings(), mMilkSubstitutionTypes, Nothing, False)
        End If
        For Each t As WIC.FoodInstruments.MilkSubstitutionType In mMilkSubstitutionTypes
            If t.MilkSubstitutionTypeId = milkSubstitutionType Then
                Return quantity * t.QtsConversionFactor
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Category to item units: divides by the matching factor, so 3 at a factor of 1.5 gives 2. It
    ''' returns 0 when no type id matches.
    ''' </summary>
    Private Function GetQtyFromMilkSubstitutionEquivalence(ByVal milkSubstitutionType As String, ByVal equQuantity As Decimal) As Decimal
        If mMilkSubstitutionTypes Is Nothing Then
            Dim dpt As New WIC.LocalCache.LocalReferenceData
            mMilkSubstitutionTypes = New WIC.FoodInstruments.MilkSubstitutionTypes
            dpt.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.MilkSubstitution, WIC.FoodInstruments.Mapping.MilkSubstitutionTypeMapping.GetMappings(), mMilkSubstitutionTypes, Nothing, False)
        End If
        For Each t As WIC.FoodInstruments.MilkSubstitutionType In mMilkSubstitutionTypes
            If t.MilkSubstitutionTypeId = milkSubstitutionType Then
                Return equQuantity / t.QtsConversionFactor
            End If
        Next
        Return 0
    End Function
#End Region

#Region "Class clsResults"
    ''' <summary>
    ''' Holds the output of GetResults. The -1 defaults on the category and special-prescription
    ''' fields remain until GetResults assigns them. InitialQty and ConversionFactor are not
    ''' assigned anywhere in this class.
    ''' </summary>
    Public Class clsResults
        Public MinimumQty As Decimal
        Public InitialQty As Decimal
        Public IncrementQty As Decimal
        Public MaximumQty As Decimal
        Public CategoryMaxQty As Decimal = -1
        Public SpecialPrescriptionRequiredQty As Decimal = -1
        Public ConversionFactor As Decimal
    End Class
    ''' <summary>
    ''' There is one instance per calculator, and each GetResults call overwrites its fields for the
    ''' current item.
    ''' </summary>
    Public Results As New clsResults

#End Region

End Class

Public Class FoodItemValues

End Class
