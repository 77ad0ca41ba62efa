' Describes a single food item: its base food category, packaging, unit of measure, proration and
' distribution settings, and audit stamps. The constructor runs InitObject, which loads the
' FoodItemMapping field mappings and resets all fields. Verify records a broken rule for each
' required text field left blank. GetRecommendedBaseUom and IsBabyFood both branch on
' BaseFoodCategoryId. UomConverter hands out a converter built from this object and keeps it until
' a setter that clears the cache runs.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Imports WIC.Common
Imports WIC.Common.BaseFoodCategoryDescriptions
Imports WIC.FoodInstruments.Mapping
Imports WIC.FoodInstruments.Constants

Public Class FoodItem
    Inherits BusinessObject

#Region " Private Data Members "

    ''' <summary>
    ''' Supplies the required-field message text that Verify fills in for each blank field.
    ''' </summary>
    Private mResourceManager As New ResourceManager()

    Private mFoodItemId As Int32
    Private mBaseFoodCategoryId As String
    Private mDescription As String
    Private mIsActive As Boolean
    Private mEffectiveDate As DateTime
    Private mExpirationDate As DateTime
    Private mIsPack As Boolean
    Private mNumberInPack As Int32
    Private mUnitOfMeasure As String
    Private mContainerUnitOfMeasureQuantity As Decimal
    Private mContainerFormulationUnits As Decimal
    Private mFormulaYield As Decimal
    Private mDistributionRuleCode As String
    Private mCheckNumber As String
    Private mRebateContractCode As String
    Private mCanBeProrated As Boolean
    Private mUseMinimumProrationQty As Boolean
    ''' <summary>
    ''' Kept as text, unlike the container quantity and formula yield, which are Decimal.
    ''' </summary>
    Private mMinimumProrationQty As String
    Private mProrationRule As String
    Private mMilkSubstitutionType As String
    Private mIsEnhancedBreastfeedingOnly As Boolean
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mRequiresMedicalRx As Boolean
    Private mSortOrder As Int32
    ''' <summary>
    ''' Cached converter; Nothing means the next UomConverter read builds a new one from the current
    ''' values.
    ''' </summary>
    Private mUomConverter As UomConverter = Nothing
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Because InitObject runs here, a new FoodItem already has its mappings loaded and empty
    ''' strings instead of Nothing, so Verify can run on it right away.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Public Properties "

    Public Property FoodItemId() As Int32
        Get
            Return mFoodItemId
        End Get
        Set(ByVal Value As Int32)
            mFoodItemId = Value
        End Set
    End Property

    Public Property BaseFoodCategoryId() As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(ByVal Value As String)
            mBaseFoodCategoryId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property
    Public Property RequiresMedicalRx() As Boolean
        Get
            Return mRequiresMedicalRx
        End Get
        Set(ByVal Value As Boolean)
            mRequiresMedicalRx = Value
        End Set
    End Property

    Public Property EffectiveDate() As DateTime
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As DateTime)
            mEffectiveDate = Value
        End Set
    End Property

    Public Property ExpirationDate() As DateTime
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As DateTime)
            mExpirationDate = Value
        End Set
    End Property

    Public Property IsPack() As Boolean
        Get
            Return mIsPack
        End Get
        Set(ByVal Value As Boolean)
            mIsPack = Value
        End Set
    End Property

    Public Property NumberInPack() As Int32
        Get
            Return mNumberInPack
        End Get
        Set(ByVal Value As Int32)
            mNumberInPack = Value
        End Set
    End Property

    Public Property UnitOfMeasure() As String
        Get
            Return mUnitOfMeasure
        End Get
        Set(ByVal Value As String)
            mUnitOfMeasure = Value
        End Set
    End Property

    ''' <summary>
    ''' returns the Unit Of Measure Dictionary Description
    ''' </summary>
    Public ReadOnly Property UnitOfMeasureDescription() As String
        Get
            Dim uomList As New LocalCache.DictionaryListItems
            uomList = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.UnitOfMeasure, False, False)
            ' The description is looked up by the stored unit of measure code within the
            ' UnitOfMeasure dictionary category and returned as a string.
            Return LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.UnitOfMeasure, mUnitOfMeasure, False).ToString()

        End Get
    End Property

    Public Property ContainerUnitOfMeasureQuantity() As Decimal
        Get
            Return mContainerUnitOfMeasureQuantity
        End Get
        Set(ByVal Value As Decimal)
            mContainerUnitOfMeasureQuantity = Value
            ' Clearing the cache makes the next UomConverter read build a converter that sees the
            ' changed container quantity.
            mUomConverter = Nothing
        End Set
    End Property


    Public Property DistributionRuleCode() As String
        Get
            Return mDistributionRuleCode
        End Get
        Set(ByVal Value As String)
            mDistributionRuleCode = Value
        End Set
    End Property

    Public Property CheckNumber() As String
        Get
            Return mCheckNumber
        End Get
        Set(ByVal Value As String)
            mCheckNumber = Value
        End Set
    End Property

    Public Property RebateContractCode() As String
        Get
            Return mRebateContractCode
        End Get
        Set(ByVal Value As String)
            mRebateContractCode = Value
        End Set
    End Property

    Public Property CanBeProrated() As Boolean
        Get
            Return mCanBeProrated
        End Get
        Set(ByVal Value As Boolean)
            mCanBeProrated = Value
        End Set
    End Property

    Public Property UseMinimumProrationQty() As Boolean
        Get
            Return mUseMinimumProrationQty
        End Get
        Set(ByVal Value As Boolean)
            mUseMinimumProrationQty = Value
        End Set
    End Property

    Public Property MinimumProrationQty() As String
        Get
            Return mMinimumProrationQty
        End Get
        Set(ByVal Value As String)
            mMinimumProrationQty = Value
        End Set
    End Property

    Public Property ProrationRule() As String
        Get
            Return mProrationRule
        End Get
        Set(ByVal Value As String)
            mProrationRule = Value
        End Set
    End Property

    Public Property MilkSubstitutionType() As String
        Get
            Return mMilkSubstitutionType
        End Get
        Set(ByVal Value As String)
            mMilkSubstitutionType = Value
            ' Changing the milk substitution type also drops the cached converter.
            mUomConverter = Nothing
        End Set
    End Property

    Public Property IsEnhancedBreastfeedingOnly() As Boolean
        Get
            Return mIsEnhancedBreastfeedingOnly
        End Get
        Set(ByVal Value As Boolean)
            mIsEnhancedBreastfeedingOnly = Value
        End Set
    End Property

#End Region

#Region " Private Methods "
#End Region

#Region " Protected Methods "
    Protected Overrides Sub InitObject()
        FieldMappings = FoodItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Fields are written directly, bypassing the setters, so a converter already cached is not
        ' cleared if InitObject runs again.
        mFoodItemId = 0
        mBaseFoodCategoryId = String.Empty
        mDescription = String.Empty
        mIsActive = False
        mEffectiveDate = Nothing
        mExpirationDate = Nothing
        mIsPack = False
        mNumberInPack = 0
        mUnitOfMeasure = String.Empty
        ' Nothing becomes 0 for Decimal and Int32 fields and DateTime.MinValue for dates, so the
        ' numeric fields and SortOrder start at zero.
        mContainerUnitOfMeasureQuantity = Nothing
        mDistributionRuleCode = String.Empty
        mCheckNumber = String.Empty
        mRebateContractCode = String.Empty
        mCanBeProrated = False
        mUseMinimumProrationQty = False
        mMinimumProrationQty = ""
        mProrationRule = String.Empty
        mMilkSubstitutionType = String.Empty
        mIsEnhancedBreastfeedingOnly = False
        mCreateUserId = String.Empty
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
        mContainerFormulationUnits = Nothing
        mFormulaYield = Nothing
        mRequiresMedicalRx = False
        mSortOrder = Nothing
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Each required field is checked on its own, so several blank fields produce several Error
    ''' rules at once. Values made only of spaces count as blank because they are trimmed first.
    ''' InitObject starts these fields as String.Empty, so Trim is reached with Nothing only if a
    ''' caller assigns Nothing.
    ''' </summary>
    Public Overrides Sub Verify()
        If BaseFoodCategoryId.Trim.Length = 0 Then
            ' Message 10032 has its {Control Label} token replaced with the field's label. The
            ' last argument names the field the rule belongs to, here BaseFoodCategory rather than
            ' the property name BaseFoodCategoryId.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "BaseFoodCategory"), "", "BaseFoodCategory")
        End If

        If Description.Trim.Length = 0 Then
            BrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "Description"), "", "Description")
        End If

        If UnitOfMeasure.Trim.Length = 0 Then
            ' The label shown is Unit Of Measure, while the rule's field name is UnitOfMeasure.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "Unit Of Measure"), "", "UnitOfMeasure")
        End If

        If DistributionRuleCode.Trim.Length = 0 Then
            ' Likewise, the rule's field name is DistributionRule, not the property name
            ' DistributionRuleCode.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "Distribution Rule"), "", "DistributionRule")
        End If

    End Sub

    ''' <summary>
    ''' Maps the item's base food category to the name of the unit its quantities are counted in;
    ''' for example, Juice gives fluid ounces and CashValue gives cents. The optional flag only
    ''' matters for cheese.
    ''' </summary>
    Public Function GetRecommendedBaseUom(Optional ByVal MilkAsBase As Boolean = False) As String
        Select Case BaseFoodCategoryId
            Case Common.Enums.BaseFoodCategory.Formula
                Return "reconstituted fluid ounces"
            Case Common.Enums.BaseFoodCategory.Milk
                Return "quarts"
            Case Common.Enums.BaseFoodCategory.Beans
                Return "ounces"
            Case Common.Enums.BaseFoodCategory.Eggs
                Return "dozens"
            Case Common.Enums.BaseFoodCategory.Cheese
                ' Cheese with MilkAsBase True returns quarts, the same unit as milk; with the
                ' default False it returns pounds.
                If MilkAsBase Then
                    Return "quarts"
                End If
                Return "pounds"
            Case Common.Enums.BaseFoodCategory.Juice
                Return "fluid ounces"
            Case Common.Enums.BaseFoodCategory.Cereal
                Return "ounces"
            Case Common.Enums.BaseFoodCategory.Vegetables
                Return "ounces"
            Case Common.Enums.BaseFoodCategory.InfantCereal
                Return "ounces"
            Case Common.Enums.BaseFoodCategory.Fish
                Return "ounces"
            Case Common.Enums.BaseFoodCategory.InfantJuice
                Return "ounces"
            Case Common.Enums.BaseFoodCategory.CashValue
                Return "cents"
            Case Common.Enums.BaseFoodCategory.InfantFruitAndVeg
                Return "ounces"
            Case Common.Enums.BaseFoodCategory.WholeGrains
                Return "ounces"
            Case Common.Enums.BaseFoodCategory.InfantMeat
                Return "ounces"
            ' Any category not listed, including an empty BaseFoodCategoryId, returns an empty
            ' string.
            Case Else
                Return ""

        End Select
    End Function

    ''' <summary>
    ''' Checks the category against each case in turn and returns True at the first match: the four
    ''' infant categories or CashValue. Every other category gives False.
    ''' </summary>
    Public Function IsBabyFood() As Boolean

        If Me.BaseFoodCategoryId = Common.Enums.BaseFoodCategory.InfantCereal Then
            Return True
        End If
        If Me.BaseFoodCategoryId = Common.Enums.BaseFoodCategory.InfantFruitAndVeg Then
            Return True
        End If
        If Me.BaseFoodCategoryId = Common.Enums.BaseFoodCategory.InfantJuice Then
            Return True
        End If
        If Me.BaseFoodCategoryId = Common.Enums.BaseFoodCategory.InfantMeat Then
            Return True
        End If
        ' CashValue is grouped with the infant categories here, so a cash value item counts as
        ' baby food for any caller using this check.
        If Me.BaseFoodCategoryId = Common.Enums.BaseFoodCategory.CashValue Then
            Return True
        End If
        Return False
    End Function
#End Region
#Region " Reflection Seed "
#End Region

    ''' <summary>
    ''' Built on first read from this item and reused afterwards. Setting
    ''' ContainerUnitOfMeasureQuantity, MilkSubstitutionType or FormulaYield discards it, while
    ''' changes to other properties, such as UnitOfMeasure or BaseFoodCategoryId, keep the converter
    ''' already built.
    ''' </summary>
    Public ReadOnly Property UomConverter() As UomConverter
        Get

            If mUomConverter Is Nothing Then
                mUomConverter = New UomConverter(Me)
            End If

            Return mUomConverter
        End Get
    End Property

    Public Property FormulaYield() As Decimal
        Get
            Return mFormulaYield
        End Get
        Set(ByVal Value As Decimal)
            mFormulaYield = Value
            ' Changing the yield drops the cached converter, so the next read rebuilds it.
            mUomConverter = Nothing
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


    Public Property SortOrder() As Int32
        Get
            Return mSortOrder
        End Get
        Set(ByVal Value As Int32)
            mSortOrder = Value
        End Set
    End Property

End Class
