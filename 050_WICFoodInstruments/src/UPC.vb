' Holds one product barcode record as plain fields, with checks only in Verify. The constructor
' runs InitObject, which loads this type's field mappings from UpcMapping into the inherited
' FieldValues and then resets every field to an empty starting value. Callers then read and write
' the data through pass-through properties that neither convert nor check what they store. Verify
' runs later and appends Break-level rules to the inherited BrokenRules collection instead of
' throwing. Its Trim calls rely on InitObject having run first, because that is what makes the
' strings it reads non-Nothing.
Option Explicit On
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.FoodInstruments.Mapping
Imports WIC.LocalCache
''' <summary>
''' Product barcode record. UpcMapping supplies the field mappings, and Verify requires a
''' description and a unit of measure.
''' </summary>
Public Class UPC
    Inherits BusinessObject

#Region "Private Attributes"
    ''' <summary>
    ''' Each field is reached only through its property. InitObject starts the string fields at
    ''' String.Empty, so later Trim and ToUpper calls fail only if a caller assigns Nothing.
    ''' </summary>
    Private mUpcCd As String
    Private mStateCd As String
    Private mUpcDescription As String
    Private mUnitOfMeasureCd As String
    ''' <summary>
    ''' Package size and quantity are Decimal, so fractional amounts such as 1.5 are stored exactly.
    ''' Both start at 0D.
    ''' </summary>
    Private mUpcPackageSizeUnits As Decimal
    Private mQuantity As Decimal
    Private mAllowable As Boolean
    ''' <summary>
    ''' Verify never compares these two dates, so an EndDate earlier than StartDate is accepted.
    ''' Both start at Date.MinValue.
    ''' </summary>
    Private mStartDate As Date
    Private mEndDate As Date
    Private mIsPLU As Boolean
    ''' <summary>
    ''' Integer ID that starts at 0. No code here looks it up or checks that it exists.
    ''' </summary>
    Private mDistributionItemID As Integer
    Private mFoodCategory As String
    Private mFoodSubcategory As String
    Private mBenefitUnit As String
    ''' <summary>
    ''' Price is Decimal and starts at 0D. Nothing here checks its sign or range.
    ''' </summary>
    Private mItemPrice As Decimal
    Private mPriceType As String
    Private mAcceptOrIdentificationCode As String
    ''' <summary>
    ''' Integer indicator that starts at 0. Its values are not interpreted anywhere in this class.
    ''' </summary>
    Private mPurchaseIndicator As Integer
    ''' <summary>
    ''' The length is held as text rather than as a number, and it starts as an empty string.
    ''' </summary>
    Private mUpcLength As String
    Private mIsRebate As String
    Private mShortDescription As String
    Private mProductStatus As String
    Private mIsPrescriptionRequired As Boolean
    Private mIsManuallyAuthorized As Boolean


    ''' <summary>
    ''' The audit fields are set only through their properties. No code here fills in the user or
    ''' the date on its own.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' The ResourceManager is created by its field initializer, before the constructor body runs.
    ''' Only Verify uses it, to fetch message text.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    Private mSelectItems As Boolean
    Private mUpdateRebateItems As Boolean
    Private mUpdatePrescriptionRequired As Boolean
    Private mUpdateBroadband As Boolean
    Private mUpdateManualAuth As Boolean
    Private mUpdatePLU As Boolean
    Private mUpdateAllowable As Boolean
    ''' <summary>
    ''' Starts at False in InitObject. No logic in this class reads it.
    ''' </summary>
    Private mIsIncludeInInventoryAudit As Boolean
    ''' <summary>
    ''' InitObject does not assign this field, unlike the other strings, so it reads Nothing until a
    ''' caller sets it.
    ''' </summary>
    Private mEbtMarCalculationMethod As String
    ''' <summary>
    ''' Starts as an empty string. The text is stored as given and is not split or parsed here.
    ''' </summary>
    Private mAPLTypes As String

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' The setter does no trimming, padding or format check, so a code of any length is stored
    ''' exactly as passed.
    ''' </summary>
    Public Property UpcCd() As String
        Get
            Return mUpcCd
        End Get
        Set(ByVal Value As String)
            mUpcCd = Value
        End Set
    End Property

    Public Property StateCd() As String
        Get
            Return mStateCd
        End Get
        Set(ByVal Value As String)
            mStateCd = Value
        End Set
    End Property

    Public Property UpcDescription() As String
        Get
            Return mUpcDescription
        End Get
        Set(ByVal Value As String)
            mUpcDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' Throws if UpcDescription was set to Nothing. InitObject starts it as an empty string.
    ''' </summary>
    Public ReadOnly Property UpcDescriptionUpper() As String
        Get
            ' ToUpper with no argument follows the current culture, so the same description can
            ' give different upper-case text on machines with different culture settings.
            Return mUpcDescription.ToUpper()
        End Get
    End Property

    Public Property UnitOfMeasureCd() As String
        Get
            Return mUnitOfMeasureCd
        End Get
        Set(ByVal Value As String)
            mUnitOfMeasureCd = Value
        End Set
    End Property

    Public Property UpcPackageSizeUnits() As Decimal
        Get
            Return mUpcPackageSizeUnits
        End Get
        Set(ByVal Value As Decimal)
            mUpcPackageSizeUnits = Value
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Decimal)
            mQuantity = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by mAllowable, not mIsAllowable.
    ''' </summary>
    Public Property IsAllowable() As Boolean
        Get
            Return mAllowable
        End Get
        Set(ByVal Value As Boolean)
            mAllowable = Value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return mStartDate
        End Get
        Set(ByVal Value As Date)
            mStartDate = Value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return mEndDate
        End Get
        Set(ByVal Value As Date)
            mEndDate = Value
        End Set
    End Property

    Public Property IsPLU() As Boolean
        Get
            Return mIsPLU
        End Get
        Set(ByVal Value As Boolean)
            mIsPLU = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain pass-through. Assigning 0 is allowed, and 0 is also the starting value.
    ''' </summary>
    Public Property DistributionItemID() As Integer
        Get
            Return mDistributionItemID
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemID = Value
        End Set
    End Property

    Public Property FoodCategory() As String
        Get
            Return mFoodCategory
        End Get
        Set(ByVal Value As String)
            mFoodCategory = Value
        End Set
    End Property

    Public Property FoodSubcategory() As String
        Get
            Return mFoodSubcategory
        End Get
        Set(ByVal Value As String)
            mFoodSubcategory = Value
        End Set
    End Property

    Public Property BenefitUnit() As String
        Get
            Return mBenefitUnit
        End Get
        Set(ByVal Value As String)
            mBenefitUnit = Value
        End Set
    End Property

    Public Property ItemPrice() As Decimal
        Get
            Return mItemPrice
        End Get
        Set(ByVal Value As Decimal)
            mItemPrice = Value
        End Set
    End Property

    Public Property PriceType() As String
        Get
            Return mPriceType
        End Get
        Set(ByVal Value As String)
            mPriceType = Value
        End Set
    End Property

    Public Property AcceptOrIdentificationCode() As String
        Get
            Return mAcceptOrIdentificationCode
        End Get
        Set(ByVal Value As String)
            mAcceptOrIdentificationCode = Value
        End Set
    End Property

    Public Property PurchaseIndicator() As Integer
        Get
            Return mPurchaseIndicator
        End Get
        Set(ByVal Value As Integer)
            mPurchaseIndicator = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a string, so a caller comparing it with a number must convert the value first.
    ''' </summary>
    Public Property UpcLength() As String
        Get
            Return mUpcLength
        End Get
        Set(ByVal Value As String)
            mUpcLength = Value
        End Set
    End Property

    ''' <summary>
    ''' The rebate flag is held as text, not as a Boolean. Callers compare strings.
    ''' </summary>
    Public Property IsRebateItem() As String
        Get
            Return mIsRebate
        End Get
        Set(ByVal Value As String)
            mIsRebate = Value
        End Set
    End Property

    Public Property ShortDescription() As String
        Get
            Return mShortDescription
        End Get
        Set(ByVal Value As String)
            mShortDescription = Value
        End Set
    End Property

    Public Property ProductStatus() As String
        Get
            Return mProductStatus
        End Get
        Set(ByVal Value As String)
            mProductStatus = Value
        End Set
    End Property

    Public Property IsPrescriptionRequired() As Boolean
        Get
            Return mIsPrescriptionRequired
        End Get
        Set(ByVal Value As Boolean)
            mIsPrescriptionRequired = Value
        End Set
    End Property

    Public Property IsManuallyAuthorized() As Boolean
        Get
            Return mIsManuallyAuthorized
        End Get
        Set(ByVal Value As Boolean)
            mIsManuallyAuthorized = Value
        End Set
    End Property

    ''' <summary>
    ''' No code here sets CreateUserId or CreateDate when the object is built. They keep their empty
    ''' starting values until assigned.
    ''' </summary>
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The Select and Update flags carry no logic in this class. InitObject starts each of them
    ''' at False.
    ''' </summary>
    Public Property SelectItems() As Boolean
        Get
            Return mSelectItems
        End Get
        Set(ByVal Value As Boolean)
            mSelectItems = Value
        End Set
    End Property
    ''' <summary>
    ''' A plain Boolean that starts at False. No method in this class reads it.
    ''' </summary>
    Public Property IsIncludeInInventoryAudit() As Boolean
        Get
            Return mIsIncludeInInventoryAudit
        End Get
        Set(ByVal Value As Boolean)
            mIsIncludeInInventoryAudit = Value
        End Set
    End Property
    Public Property UpdateBroadband() As Boolean
        Get
            Return mUpdateBroadband
        End Get
        Set(ByVal Value As Boolean)
            mUpdateBroadband = Value
        End Set
    End Property

    Public Property UpdateManualAuth() As Boolean
        Get
            Return mUpdateManualAuth
        End Get
        Set(ByVal Value As Boolean)
            mUpdateManualAuth = Value
        End Set
    End Property

    Public Property UpdatePrescriptionRequired() As Boolean
        Get
            Return mUpdatePrescriptionRequired
        End Get
        Set(ByVal Value As Boolean)
            mUpdatePrescriptionRequired = Value
        End Set
    End Property

    Public Property UpdateRebateItems() As Boolean
        Get
            Return mUpdateRebateItems
        End Get
        Set(ByVal Value As Boolean)
            mUpdateRebateItems = Value
        End Set
    End Property

    Public Property UpdateAllowable() As Boolean
        Get
            Return mUpdateAllowable
        End Get
        Set(ByVal Value As Boolean)
            mUpdateAllowable = Value
        End Set
    End Property

    Public Property UpdatePLU() As Boolean
        Get
            Return mUpdatePLU
        End Get
        Set(ByVal Value As Boolean)
            mUpdatePLU = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing on a new instance, because InitObject never assigns the backing field.
    ''' </summary>
    Public Property EbtMarCalculationMethod() As String
        Get
            Return mEbtMarCalculationMethod
        End Get
        Set(ByVal Value As String)
            mEbtMarCalculationMethod = Value
        End Set
    End Property
    ''' <summary>
    ''' Stores the string as given. Nothing here splits it or checks it against a list.
    ''' </summary>
    Public Property APLTypes() As String
        Get
            Return mAPLTypes
        End Get
        Set(value As String)
            mAPLTypes = value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Runs InitObject so the mappings are loaded and every field starts at a defined empty
    ''' value before use.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load reads them. Dates start at
    ''' Date.MinValue because Date is a value type and cannot be Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' GetMappings is called for each new instance. The result has to be in place before the
        ' next line, which passes it to FieldValues.Load.
        Me.FieldMappings = WIC.FoodInstruments.Mapping.UpcMapping.GetMappings()
        ' Loads the inherited FieldValues from the mappings just assigned. Running this line
        ' before the one above would give Load whatever FieldMappings held before the assignment.
        Me.FieldValues.Load(Me.FieldMappings)

        ' Setting strings to String.Empty rather than leaving them Nothing is what lets Verify
        ' call Trim and UpcDescriptionUpper call ToUpper on a new record without throwing.
        mUpcCd = String.Empty
        mStateCd = String.Empty
        mUpcDescription = String.Empty
        mUnitOfMeasureCd = String.Empty
        ' Numeric fields start at zero, so a record that was never filled in has a price, quantity
        ' and package size of 0.
        mUpcPackageSizeUnits = 0D
        mQuantity = 0D
        mAllowable = False
        ' Date.MinValue works as the "not set" value for all four dates. Any check for a missing
        ' date has to compare against it, not against Nothing.
        mStartDate = Date.MinValue
        mEndDate = Date.MinValue
        mIsPLU = False
        mDistributionItemID = 0
        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue
        mFoodCategory = String.Empty
        mIsIncludeInInventoryAudit = False
        mFoodSubcategory = String.Empty
        mBenefitUnit = String.Empty
        mItemPrice = 0D
        mPriceType = String.Empty
        mAcceptOrIdentificationCode = String.Empty
        mPurchaseIndicator = 0
        mUpcLength = String.Empty
        ' This file does not set Option Strict, so the Integer 0 is converted and a new
        ' record's rebate flag reads "0", not "".
        mIsRebate = 0
        mShortDescription = String.Empty
        mIsManuallyAuthorized = False
        mProductStatus = String.Empty
        mIsPrescriptionRequired = False
        ' Every Select and Update flag starts at False, so a new record carries no pending action
        ' flags.
        mSelectItems = False
        mUpdateBroadband = False
        mUpdateManualAuth = False
        mUpdatePrescriptionRequired = False
        mUpdateRebateItems = False
        mUpdateAllowable = False
        mUpdatePLU = False
        ' This is the last reset. mEbtMarCalculationMethod is not in the list and stays Nothing.
        mAPLTypes = String.Empty
    End Sub

    ''' <summary>
    ''' Adds Break-level rules rather than throwing, and a whitespace-only value counts as
    ''' empty. Trim requires non-Nothing strings, which InitObject guarantees until a setter
    ''' assigns Nothing.
    ''' </summary>
    Public Overrides Sub Verify()
        ' A whitespace-only description counts as missing. For example, "   " trims to "" with
        ' length 0, so a rule is added, while " Milk " trims to "Milk" with length 4 and passes.
        If Me.UpcDescription.Trim.Length = 0 Then
            ' Resource 10032 contains "{Control Label}", which is replaced with the field
            ' label. The last argument names the property the rule points at.
            Me.BrokenRules.Add(Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", "Description"), String.Empty, "UpcDescription")
        End If

        ' This check runs on its own, even if the description check already failed. If both fields
        ' are empty, two rules are added, the description rule first.
        If Me.UnitOfMeasureCd.Trim.Length = 0 Then
            ' Uses the same message resource as the description rule, with a different label
            ' replaced in, and the rule points at the UnitOfMeasureCd property.
            Me.BrokenRules.Add(Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", "Unit Of Measure"), String.Empty, "UnitOfMeasureCd")
        End If
    End Sub
End Class
