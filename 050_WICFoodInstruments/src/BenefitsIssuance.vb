Option Strict On
Option Explicit On

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC
''' I need to have the indivdual packages within the benefit issuance object. This will make it easy to alter the business rules for the indivdual 
''' item issuance and packages 
Public Class BenefitsIssuance
    Inherits DRALENIA.BPDS.BusinessObject
    Private mFDTU As Date
    Private mLDTU As Date
    Private mPrescriptionDate As Date
    Private mWicStatusCode As String
    Private mIssueDate As Date
    Private mParticipationDate As String
    Private mPackageSize As String
    Private mOrigPackageSize As String
    Private mOverrideReason As String
    Private mComplianceBuy As Boolean
    Private mMultiItemCheckCount As Integer
    Private mSingleItemCheckCount As Integer
    Private mBenefitsIssuanceItems As BenefitsIssuanceItems
    Private mPrintedFDTU As Date
    Private mSuggested As Boolean           ' Mark that this was a suggested food package.
    Private mToDelete As Boolean            ' Mark that this food package is to be deleted.
    Private mCycleAdjust As Boolean
    Private mAdded As Boolean
    Private mReplacement As Boolean


    Private mFoodDistributionItems As FooddistributionItems
	Private mItemPurchaseSizes As ItemPurchaseSizes

	Private mLocalReferenceData As WIC.LocalCache.LocalReferenceData

    Public mProrateErrFoodItems As ArrayList
    Private strStateWicId As String = ""

	Public Property FDTU() As Date
		Get
			Return mFDTU
		End Get
		Set(ByVal Value As Date)
			mFDTU = Value
		End Set
	End Property

	Public Property LDTU() As Date
		Get
			Return mLDTU
		End Get
		Set(ByVal Value As Date)
			mLDTU = Value
		End Set
	End Property

	Public Property PrescriptionDate() As Date
		Get
			Return mPrescriptionDate
		End Get
		Set(ByVal Value As Date)
			mPrescriptionDate = Value
		End Set
	End Property

	Public Property IssueDate() As Date
		Get
			Return mIssueDate
		End Get
		Set(ByVal Value As Date)
			mIssueDate = Value
		End Set
	End Property

	Public Property ParticipationDate() As String
		Get
			Return mParticipationDate
		End Get
		Set(ByVal Value As String)
			mParticipationDate = Value
		End Set
	End Property

	Public Property WicStatusCode() As String
		Get
			Return mWicStatusCode
		End Get
		Set(ByVal Value As String)
			mWicStatusCode = Value
		End Set
	End Property

	Public Property PackageSize() As String
		Get
			Return mPackageSize
		End Get
		Set(ByVal Value As String)
			mPackageSize = Value
		End Set
	End Property


	Public Property OrigPackageSize() As String
		Get
			Return mOrigPackageSize
		End Get
		Set(ByVal Value As String)
			mOrigPackageSize = Value
		End Set
	End Property


	Public Property OverrideReason() As String
		Get
			Return mOverrideReason
		End Get
		Set(ByVal Value As String)
			mOverrideReason = Value
		End Set
	End Property

	Public Property ComplianceBuy() As Boolean
		Get
			Return mComplianceBuy
		End Get
		Set(ByVal Value As Boolean)
			mComplianceBuy = Value
		End Set
	End Property

	Public Property MultiItemCheckCount() As Int32
		Get
			Return mMultiItemCheckCount
		End Get
		Set(ByVal Value As Int32)
			mMultiItemCheckCount = Value
		End Set
	End Property


	Public Property SingleItemCheckCount() As Int32
		Get
			Return mSingleItemCheckCount
		End Get
		Set(ByVal Value As Int32)
			mSingleItemCheckCount = Value
		End Set
	End Property


	Public Property BenefitsIssuanceItems() As BenefitsIssuanceItems
		Get
			Return mBenefitsIssuanceItems
		End Get
		Set(ByVal Value As BenefitsIssuanceItems)
			mBenefitsIssuanceItems = Value
		End Set
	End Property

	Public Property PrintedFDTU() As Date
		Get
			Return mPrintedFDTU
		End Get
		Set(ByVal Value As Date)
			mPrintedFDTU = Value
		End Set
	End Property

	Public Property Suggested() As Boolean
		Get
			Return mSuggested
		End Get
		Set(ByVal Value As Boolean)
			mSuggested = Value
		End Set
	End Property

	Public Property ToDelete() As Boolean
		Get
			Return mToDelete
		End Get
		Set(ByVal Value As Boolean)
			mToDelete = Value
		End Set
	End Property

	Public Property CycleAdjust() As Boolean
		Get
			Return mCycleAdjust
		End Get
		Set(ByVal Value As Boolean)
			mCycleAdjust = Value
		End Set
	End Property

	Public Property Added() As Boolean
		Get
			Return mAdded
		End Get
		Set(ByVal Value As Boolean)
			mAdded = Value
		End Set
	End Property

	Public Property Replacement() As Boolean
		Get
			Return mReplacement
		End Get
		Set(ByVal Value As Boolean)
			mReplacement = Value
		End Set
	End Property

	Protected Overrides Sub InitObject()
		' Date.MinValue marks an unset date; GetFoodInstrumentSet copies FDTU and PrintedFDTU
		' across as they are.
		mFDTU = Date.MinValue
		mLDTU = Date.MinValue
		mPrescriptionDate = Date.MinValue
		mWicStatusCode = ""
		mIssueDate = Date.MinValue
		mParticipationDate = ""
		mPackageSize = ""
		mOverrideReason = ""
		mComplianceBuy = False
		mMultiItemCheckCount = 0
		mSingleItemCheckCount = 0
		mBenefitsIssuanceItems = New BenefitsIssuanceItems
		mPrintedFDTU = Date.MinValue
		mSuggested = False
		mToDelete = False
		mCycleAdjust = False
		mAdded = False
		mReplacement = False
	End Sub

    Public Overrides Sub Verify()
    End Sub

    Public Function CreateFoodInstrumentSetForIssuance(ByVal issuanceType As Integer, ByVal vouchersPerPeriod As Integer, _
                                                        Optional ByVal stateWicId As String = "") As FoodInstrumentSet
        'This method decides which algorithm to use for generating the FIS based on the Issuance Type of
        'the Benefit Issuance object
        strStateWicId = stateWicId
        ' Must run before any placement. It sets the prorated quantities that placement and the
        ' check estimate read, and it blanks the rule of items with no purchase size so that no
        ' placement or instrument pass picks them up.
        SetItemQuanties()
        ' Types 2 and 3 place only Rule3 items. Type 1 with a positive count uses that fixed
        ' count; otherwise it estimates the count, like type 0. Any other type places nothing, yet
        ' an instrument set is still returned.
        Select Case issuanceType
            Case 2, 3
                CreateFISforIssEBTorDirect()
            Case 1
                If vouchersPerPeriod > 0 Then
                    CreateFISforIssSetCheckNum(vouchersPerPeriod)
                Else
                    CreateFISforIssVariableCheckNum()
                End If
            Case 0
                CreateFISforIssVariableCheckNum()
        End Select
        Return GetFoodInstrumentSet()
    End Function

    Private Sub CreateFISforIssEBTorDirect()
        'This method executes the steps for spreading food items into food instruments
        'for EBT or Direct issuance
        'this piece of code <PlaceTargetedItems> appears only in the BPDS VB6 application in BenefitsIssuance.CustomizeItems 
        'and not in the suggest method. However since the logic flow is the same in both the methods, I assume this to be
        'a code bug
        PlaceTargetedItems()
    End Sub

    Private Sub CreateFISforIssSetCheckNum(ByVal CheckCount As Integer)
        'This method executes the steps for spreading food items into food instruments
        'for Set Check Number issuance
        PlaceFrontLoadComboItems(CheckCount)
        ' The same fixed count bounds both the front-load and the even-spread passes; Rule4 items
        ' get no placement on this path.
        PlaceEvenlyDistributedItems(CheckCount)
        PlaceTargetedItems()
    End Sub

    Private Sub CreateFISforIssVariableCheckNum()
        'This method executes the steps for spreading food items into food instruments
        'for Variable Check Number issuance
        PlaceFrontLoadComboItems()
        ' The estimate reads the check count of Rule1 items, so it only holds after the front-load
        ' pass has run.
        Dim NumChecks As Integer = EstimateNumberOfMultiItemChecks()
        PlaceEvenlyDistributedItems(NumChecks)
        PlaceTargetedItems()
        ' Rule4 items are placed last, through the front-load call with no check limit.
        PlaceSingleCheckItems()
    End Sub

    Private Function EstimateNumberOfMultiItemChecks() As Integer
        ' use the sub to estimate the number
        ' the number of checks will be the 3x front load/item + the largest number of
        ' checks for 1x/item and > 1x/item 
        ' Note that target items will fit on the packages from the 3x and 1x/item processes
        ' by definition
        Dim benefitsIssuanceItem As BenefitsIssuanceItem
        Dim NumChecksForItem As Integer
        Dim NumChecks As Integer = 0

        ' The result depends on item order: a Rule1 item with checks sets the count outright,
        ' while Rule2 and Rule3 only raise it. Zero comes back when no item sets it.
        For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
            Select Case benefitsIssuanceItem.DistributionRule
                Case WIC.Common.Enums.DistRule.Rule1
                    If benefitsIssuanceItem.Checks.Count > 0 Then
                        NumChecks = benefitsIssuanceItem.Checks.Count
                    End If
                Case WIC.Common.Enums.DistRule.Rule2
                    ' for item allowance greater than one check, spread the quantity
                    ' over the maximum quantity allowed on a check
                    NumChecksForItem = Convert.ToInt32(System.Math.Ceiling(benefitsIssuanceItem.ItemQuantity / benefitsIssuanceItem.MaxQtyOnCheck))
                    If NumChecksForItem > NumChecks Then
                        NumChecks = NumChecksForItem
                    End If
                Case WIC.Common.Enums.DistRule.Rule3
                    'Carrot and bananas
                    If NumChecks < 1 Then
                        ' A Rule3 item needs at least one check to land on.
                        NumChecks = 1
                    End If
                Case WIC.Common.Enums.DistRule.Rule4
                    ' for item allowance of one check
            End Select
        Next
        Return NumChecks
    End Function

    Public Sub SetItemQuanties()
        'This method resets the food item quantities after initial
        'application of the new package size and then determines if the
        'quantities have been prorated to zero.
        'It collects the fooditem ids whose food items have been
        'prorated to zero, used to display a message on the UI  
        Dim benefitsIssuanceItem As BenefitsIssuanceItem
        Dim temp As ItemPurchaseSizes
        Dim message As String
        For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
            temp = GetItemPurchaseSizes(benefitsIssuanceItem.FooditemID)
            ' Each food item without a purchase size raises its own modal box, and the loop
            ' carries on with the rest.
            If temp Is Nothing OrElse temp.Count = 0 Then
                message = "The system cannot find the Item Purchase Size for Fooditem ID: " _
                    & CStr(benefitsIssuanceItem.FooditemID) & " in the Food Prescription"
                If strStateWicId <> "" Then
                    message = message & " for participant with StateWicID: " & strStateWicId
                End If
                message = message & ".  Please ensure that the Food Items on the Food Prescription have an Item Purchase Size setup in the Reference Utility."
                MsgBox(message, MsgBoxStyle.OkOnly, "Issue Benefits")
                benefitsIssuanceItem.DistributionRule = "" 'This will cause the fooditem to not be issued
            Else
                benefitsIssuanceItem.SetAndProrateItemQty(Me.PackageSize, temp)
                ' A quantity prorated to zero is only recorded for the UI message; the item keeps
                ' its rule and still goes through placement.
                If benefitsIssuanceItem.ItemQuantity = 0 Then
                    mProrateErrFoodItems.Add(benefitsIssuanceItem.FooditemID)
                End If
            End If

        Next
    End Sub

    Private Sub PlaceFrontLoadComboItems(ByVal MaxCheckCount As Integer)
        Dim benefitsIssuanceItem As BenefitsIssuanceItem
        For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
            ' Each item has its own Try, so a failure shows a box and the remaining items are
            ' still placed. The same holds for the three passes below.
            Try
                If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule1 Then
                    benefitsIssuanceItem.PlaceFrontLoadItem(MaxCheckCount)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Issue Benefits")
            End Try
        Next
    End Sub


    Private Sub PlaceFrontLoadComboItems()
        Dim benefitsIssuanceItem As BenefitsIssuanceItem
        For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
            Try
                If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule1 Then
                    benefitsIssuanceItem.PlaceFrontLoadItem()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Issue Benefits")
            End Try
        Next
    End Sub

    Private Sub PlaceEvenlyDistributedItems(ByVal NumChecks As Integer)
        Dim benefitsIssuanceItem As BenefitsIssuanceItem
        For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
            Try
                If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule2 Then
                    benefitsIssuanceItem.PlaceEvenlyDistributedItem(NumChecks)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Issue Benefits")
            End Try
        Next
    End Sub

    Private Sub PlaceSingleCheckItems()
        Dim benefitsIssuanceItem As BenefitsIssuanceItem
        For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
            Try
                If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule4 Then
                    benefitsIssuanceItem.PlaceFrontLoadItem()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Issue Benefits")
            End Try
        Next
    End Sub
    Private Sub PlaceTargetedItems()
        Dim benefitsIssuanceItem As BenefitsIssuanceItem
        For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
            Try
                If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule3 Then
                    benefitsIssuanceItem.PlaceTargetedItem()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Issue Benefits")
            End Try
        Next
    End Sub

    Public Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As ItemPurchaseSizes
		' Purchase sizes are read from the local cache once per object and reused for every food
		' item, so later cache changes are not seen by this instance.
		If mItemPurchaseSizes Is Nothing Then
			mItemPurchaseSizes = New ItemPurchaseSizes()
			CurrentLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ITEM_PURCHASE_SIZE, WIC.FoodInstruments.Mapping.ItemPurchaseSizeMapping.GetMappings, mItemPurchaseSizes, Nothing, False)
		End If
		Dim returnItems As New ItemPurchaseSizes
        Dim filters As New Filters
        filters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.[And])
		' Only the rows for this food item come back; an empty result is what makes
		' SetItemQuanties blank the item's rule.
		returnItems = DirectCast(mItemPurchaseSizes.Search(filters), ItemPurchaseSizes)
		Return returnItems
	End Function

	''' <summary>
	''' Created on first use and shared by both lazy loads in this class.
	''' </summary>
	Private Function CurrentLocalReferenceData() As WIC.LocalCache.LocalReferenceData
		If mLocalReferenceData Is Nothing Then
			mLocalReferenceData = New WIC.LocalCache.LocalReferenceData
		End If
		Return mLocalReferenceData
	End Function

	' The idea is to take the processed benefits issuance and expand the items and package
	' and create a foodinstrumentset so the fis class can be used robustly throughout
	' WIC

	Private Function GetFoodInstrumentSet() As FoodInstrumentSet
		Dim foodInsts As FoodInstruments

		'Create a food Instrumentset
		Dim fis As New FoodInstrumentSet

		'populate the food Instruments() array
		foodInsts = New FoodInstruments
		fis.FoodInstruments = foodInsts

		fis.FirstUseDate = Me.FDTU
		fis.PrintedFDTU = Me.PrintedFDTU
		fis.OverrideReasonCode = Me.OverrideReason


		' Loop through the BenefitsIssuanceitems, create a foodInstrument
		Dim benefitsIssuanceItem As BenefitsIssuanceItem


		Dim toggleFoodPackage As Boolean
		' True in even months of the printed first date. For example, April (4) gives True and May
		' gives False; an unset PrintedFDTU (Date.MinValue, January) gives False.
		toggleFoodPackage = (Month(Me.PrintedFDTU) Mod 2) = 0

		' First add the front load items, these don't care
		For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
			If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule1 Then
				benefitsIssuanceItem.AddFoodInsts(foodInsts, Me.FoodDistributionItems(), toggleFoodPackage)
			End If
		Next

		' Add the drip items if any
		For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
			If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule2 Then
				benefitsIssuanceItem.AddFoodInsts(foodInsts, Me.FoodDistributionItems(), toggleFoodPackage)
			End If
		Next

		' Add the target food items
		For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
			If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule3 Then
				benefitsIssuanceItem.AddFoodInsts(foodInsts, Me.FoodDistributionItems(), toggleFoodPackage)
			End If
		Next

		' Add the single Checks
		For Each benefitsIssuanceItem In Me.BenefitsIssuanceItems
			If benefitsIssuanceItem.DistributionRule = WIC.Common.Enums.DistRule.Rule4 Then
				benefitsIssuanceItem.AddFoodInsts(foodInsts, Me.FoodDistributionItems(), toggleFoodPackage)
			End If
		Next

		' Make sure that the checks are mostly compressed
		fis.CompressCheckItems()
		Return fis
	End Function

	Private Function FoodDistributionItems() As FooddistributionItems
		If mFoodDistributionItems Is Nothing Then
			mFoodDistributionItems = New FooddistributionItems()
			' Loaded once on first use and shared by every AddFoodInsts call in the build.
			CurrentLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FOOD_DISTRIBUTION_ITEM, WIC.FoodInstruments.Mapping.FoodDistributionItemMapping.GetMappings, mFoodDistributionItems, Nothing, False)
		End If
		Return mFoodDistributionItems
	End Function

End Class
