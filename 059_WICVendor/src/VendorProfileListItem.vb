' Holds one store's profile for list display as a BusinessObject subclass, with no loading or
' saving of its own here. Construction calls InitObject, which takes the mapping set from
' VendorProfileListItemMapping, passes it to FieldValues.Load and then gives the scalar fields
' their defaults. Each property is a plain get and set over one private field, with no checks,
' conversions or side effects. The four child collections are shared references with whoever
' assigns them. Verify is overridden with an empty body.
Imports System.Xml.Serialization
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS


''' <summary>
''' One store's profile as shown in list views: contact, addresses, bank, sales, weekly hours and
''' sanction counts, plus child lists of owners, redemptions, notes and event logs. InitObject gives
''' every scalar field a non-null default. The four child lists get none.
''' </summary>
Public Class VendorProfileListItem
    Inherits BusinessObject

#Region " Property Declarations "

    ''' <summary>
    ''' Account, tax, transit, stamp and ZIP values are strings, so leading zeros are kept and no
    ''' arithmetic is implied.
    ''' </summary>
    Private mAccountNumber As String
    ''' <summary>
    ''' Food, non-food and gross sales are stored separately. Nothing here derives gross from the
    ''' other two, so the three can disagree.
    ''' </summary>
    Private mAnnualFoodSales As Decimal
    ''' <summary>
    ''' A worked case: after InitObject all three sales fields are 0. Setting AnnualFoodSales to
    ''' 1200 and AnnualNonFoodSales to 300 still leaves AnnualGrossSales at 0, not 1500, until it is
    ''' set on its own.
    ''' </summary>
    Private mAnnualGrossSales As Decimal
    Private mAnnualNonFoodSales As Decimal
    ''' <summary>
    ''' The agent's first and last names are stored apart and nothing here joins them, so either
    ''' half can be "" while the other is filled.
    ''' </summary>
    Private mAuthorizedAgentFirstName As String
    Private mAuthorizedAgentLastName As String
    Private mBankName As String
    Private mBankTransitNumber As String
    ''' <summary>
    ''' A default of 0 reads the same as a store with no cashiers. Nothing here rejects a negative
    ''' count.
    ''' </summary>
    Private mCashiers As Int32
    ''' <summary>
    ''' CensusTractNumber is a Decimal, not a string, so it can hold a fractional part but loses any
    ''' leading zeros or original formatting.
    ''' </summary>
    Private mCensusTractNumber As Decimal
    ''' <summary>
    ''' Register and cashier counts are independent, and no relation between them is enforced.
    ''' </summary>
    Private mCheckOutRegisters As Int32
    ''' <summary>
    ''' Date fields cannot be Nothing. Date.MinValue, the InitObject default, is the only sign that
    ''' a date was never set, so test for it before showing or comparing.
    ''' </summary>
    Private mContractStartDate As Date
    ''' <summary>
    ''' This single County value sits beside two separate address sets, each with its own city,
    ''' state and ZIP.
    ''' </summary>
    Private mCounty As String
    ''' <summary>
    ''' Start and enrolled dates are not ordered against each other. If only ContractEnrolledDate is
    ''' set, ContractStartDate &lt; ContractEnrolledDate is True only because the start date is
    ''' still Date.MinValue.
    ''' </summary>
    Private mContractEnrolledDate As Date
    Private mDirectionsToStore As String
    ''' <summary>
    ''' A Boolean has no unknown state, so an item that was never loaded reads as having no scanner.
    ''' </summary>
    Private mHasElectronicScanner As Boolean
    Private mFederalTaxNumber As String
    ''' <summary>
    ''' Mailing and physical addresses are two full sets, and nothing copies one into the other. A
    ''' store whose two addresses are the same needs both sets filled.
    ''' </summary>
    Private mMailingAddress1 As String
    Private mMailingAddress2 As String
    Private mMailingCity As String
    Private mMailingStateCode As String
    Private mMailingZipCode As String
    Private mPhysicalAddress1 As String
    Private mPhysicalAddress2 As String
    Private mPhysicalCity As String
    Private mPhysicalStateCode As String
    Private mPhysicalZipCode As String
    Private mEmailAddress As String
    Private mFaxNumber As String
    ''' <summary>
    ''' SquareFootage is a Decimal, so fractional values are kept. The default of 0 looks the same
    ''' as a real zero.
    ''' </summary>
    Private mSquareFootage As Decimal
    Private mStampNumber As String
    Private mStateSalesTaxNumber As String
    Private mTelephone As String
    Private mTradeName As String
    ''' <summary>
    ''' VendorId starts as "" on a new item, and nothing in this class requires it to be set before
    ''' the item is used.
    ''' </summary>
    Private mVendorId As String
    Private mWicContactFirstName As String
    Private mWicContactLastName As String
    ''' <summary>
    ''' Store hours are free text, one open and one close value per weekday. Nothing here parses
    ''' them or checks that open comes before close. A day that was never loaded reads as "".
    ''' </summary>
    Private mFridayClose As String
    Private mFridayOpen As String
    ''' <summary>
    ''' StoreHoursCreateDate is a third Date field sitting among the weekday hour strings. It
    ''' follows the same Date.MinValue rule for unset.
    ''' </summary>
    Private mStoreHoursCreateDate As Date
    Private mUserId As String
    Private mMondayClose As String
    Private mMondayOpen As String
    Private mSaturdayClose As String
    Private mSaturdayOpen As String
    Private mSundayClose As String
    Private mSundayOpen As String
    Private mThursdayClose As String
    Private mThursdayOpen As String
    Private mTuesdayClose As String
    Private mTuesdayOpen As String
    ''' <summary>
    ''' UpdateRecordCode is plain text. No list of allowed values is checked here.
    ''' </summary>
    Private mUpdateRecordCode As String
    Private mWednesdayClose As String
    Private mWednesdayOpen As String
    ''' <summary>
    ''' These descriptive fields hold whatever text is assigned. No lookup or code table is
    ''' consulted in this class.
    ''' </summary>
    Private mVendorStatus As String
    Private mPeerGroupDescription As String
    Private mStoreTypeName As String
    Private mOwnerTypeDesc As String
    ''' <summary>
    ''' KosherFoods is a String rather than a Boolean, so any text can be stored, and "" is its
    ''' unset value.
    ''' </summary>
    Private mKosherFoods As String
    Private mGrocerySupplierName As String
    Private mUserName As String
    ''' <summary>
    ''' These are counts, not lists. They default to 0 and are set apart from EventFALogListItems,
    ''' so a count and the length of that list need not match.
    ''' </summary>
    Private mEventSanctions As Int32
    Private mFASanctions As Int32
    ''' <summary>
    ''' The three wholesaler names are separate strings, and any of them may stay "" while the
    ''' others are filled.
    ''' </summary>
    Private mMilkWholesalerName As String
    Private mPharmacyWholesalerName As String
    Private mFormulaWholesalerName As String
    ''' <summary>
    ''' SharedClinics and OtherWicPrograms are one string each. Nothing here splits them into
    ''' separate entries.
    ''' </summary>
    Private mSharedClinics As String
    Private mOtherWicPrograms As String
    ''' <summary>
    ''' InitObject does not create the child collections, so they stay Nothing until assigned. Check
    ''' for Nothing before iterating or adding.
    ''' </summary>
    Private mVendorOwnerListItems As VendorOwnerListItems
    ''' <summary>
    ''' These three collections follow the same rule as VendorOwnerListItems: each is Nothing until
    ''' a setter assigns it.
    ''' </summary>
    Private mRedemptionItems As VendorProfileRedemptionListItems
    Private mNotes As VendorNotes
    Private mEventFALogListItems As EventFALogListItems
#End Region

#Region " Property Accessors "

    ''' <summary>
    ''' Every string setter stores its value unchanged, Nothing included. Assigning Nothing undoes
    ''' the "" default from InitObject, so the never-null promise only lasts until a caller writes
    ''' Nothing.
    ''' </summary>
    Public Property AccountNumber() As String
        Get
            Return mAccountNumber
        End Get
        Set(ByVal Value As String)
            mAccountNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' The Decimal sales setters accept any value, negatives included, with no rounding to cents.
    ''' </summary>
    Public Property AnnualFoodSales() As Decimal
        Get
            Return mAnnualFoodSales
        End Get
        Set(ByVal Value As Decimal)
            mAnnualFoodSales = Value
        End Set
    End Property
    Public Property AnnualGrossSales() As Decimal
        Get
            Return mAnnualGrossSales
        End Get
        Set(ByVal Value As Decimal)
            mAnnualGrossSales = Value
        End Set
    End Property

    Public Property AnnualNonFoodSales() As Decimal
        Get
            Return mAnnualNonFoodSales
        End Get
        Set(ByVal Value As Decimal)
            mAnnualNonFoodSales = Value
        End Set
    End Property

    Public Property AuthorizedAgentFirstName() As String
        Get
            Return mAuthorizedAgentFirstName
        End Get
        Set(ByVal Value As String)
            mAuthorizedAgentFirstName = Value
        End Set
    End Property
    Public Property AuthorizedAgentLastName() As String
        Get
            Return mAuthorizedAgentLastName
        End Get
        Set(ByVal Value As String)
            mAuthorizedAgentLastName = Value
        End Set
    End Property

    Public Property BankName() As String
        Get
            Return mBankName
        End Get
        Set(ByVal Value As String)
            mBankName = Value
        End Set
    End Property

    Public Property BankTransitNumber() As String
        Get
            Return mBankTransitNumber
        End Get
        Set(ByVal Value As String)
            mBankTransitNumber = Value
        End Set
    End Property

    Public Property Cashiers() As Int32
        Get
            Return mCashiers
        End Get
        Set(ByVal Value As Int32)
            mCashiers = Value
        End Set
    End Property

    Public Property CensusTractNumber() As Decimal
        Get
            Return mCensusTractNumber
        End Get
        Set(ByVal Value As Decimal)
            mCensusTractNumber = Value
        End Set
    End Property

    Public Property CheckOutRegisters() As Int32
        Get
            Return mCheckOutRegisters
        End Get
        Set(ByVal Value As Int32)
            mCheckOutRegisters = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter takes any Date. Assigning Date.MinValue puts the field back into the unset state
    ''' that callers test for.
    ''' </summary>
    Public Property ContractStartDate() As Date
        Get
            Return mContractStartDate
        End Get
        Set(ByVal Value As Date)
            mContractStartDate = Value
        End Set
    End Property
    Public Property County() As String
        Get
            Return mCounty
        End Get
        Set(ByVal Value As String)
            mCounty = Value
        End Set
    End Property
    Public Property ContractEnrolledDate() As Date
        Get
            Return mContractEnrolledDate
        End Get
        Set(ByVal Value As Date)
            mContractEnrolledDate = Value
        End Set
    End Property


    Public Property DirectionsToStore() As String
        Get
            Return mDirectionsToStore
        End Get
        Set(ByVal Value As String)
            mDirectionsToStore = Value
        End Set
    End Property

    Public Property HasElectronicScanner() As Boolean
        Get
            Return mHasElectronicScanner
        End Get
        Set(ByVal Value As Boolean)
            mHasElectronicScanner = Value
        End Set
    End Property

    Public Property FederalTaxNumber() As String
        Get
            Return mFederalTaxNumber
        End Get
        Set(ByVal Value As String)
            mFederalTaxNumber = Value
        End Set
    End Property

    Public Property MailingAddress1() As String
        Get
            Return mMailingAddress1
        End Get
        Set(ByVal Value As String)
            mMailingAddress1 = Value
        End Set
    End Property

    Public Property MailingAddress2() As String
        Get
            Return mMailingAddress2
        End Get
        Set(ByVal Value As String)
            mMailingAddress2 = Value
        End Set
    End Property

    Public Property MailingCity() As String
        Get
            Return mMailingCity
        End Get
        Set(ByVal Value As String)
            mMailingCity = Value
        End Set
    End Property

    Public Property MailingStateCode() As String
        Get
            Return mMailingStateCode
        End Get
        Set(ByVal Value As String)
            mMailingStateCode = Value
        End Set
    End Property
    Public Property MailingZipCode() As String
        Get
            Return mMailingZipCode
        End Get
        Set(ByVal Value As String)
            mMailingZipCode = Value
        End Set
    End Property
    Public Property PhysicalAddress1() As String
        Get
            Return mPhysicalAddress1
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress1 = Value
        End Set
    End Property
    Public Property PhysicalAddress2() As String
        Get
            Return mPhysicalAddress2
        End Get
        Set(ByVal Value As String)
            mPhysicalAddress2 = Value
        End Set
    End Property
    Public Property PhysicalCity() As String
        Get
            Return mPhysicalCity
        End Get
        Set(ByVal Value As String)
            mPhysicalCity = Value
        End Set
    End Property
    Public Property PhysicalStateCode() As String
        Get
            Return mPhysicalStateCode
        End Get
        Set(ByVal Value As String)
            mPhysicalStateCode = Value
        End Set
    End Property
    Public Property PhysicalZipCode() As String
        Get
            Return mPhysicalZipCode
        End Get
        Set(ByVal Value As String)
            mPhysicalZipCode = Value
        End Set
    End Property
    Public Property EmailAddress() As String
        Get
            Return mEmailAddress
        End Get
        Set(ByVal Value As String)
            mEmailAddress = Value
        End Set
    End Property
    Public Property FaxNumber() As String
        Get
            Return mFaxNumber
        End Get
        Set(ByVal Value As String)
            mFaxNumber = Value
        End Set
    End Property

    Public Property SquareFootage() As Decimal
        Get
            Return mSquareFootage
        End Get
        Set(ByVal Value As Decimal)
            mSquareFootage = Value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property

    Public Property StateSalesTaxNumber() As String
        Get
            Return mStateSalesTaxNumber
        End Get
        Set(ByVal Value As String)
            mStateSalesTaxNumber = Value
        End Set
    End Property
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property
    Public Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set(ByVal Value As String)
            mTradeName = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property WicContactFirstName() As String
        Get
            Return mWicContactFirstName
        End Get
        Set(ByVal Value As String)
            mWicContactFirstName = Value
        End Set
    End Property

    Public Property WicContactLastName() As String
        Get
            Return mWicContactLastName
        End Get
        Set(ByVal Value As String)
            mWicContactLastName = Value
        End Set
    End Property

    ''' <summary>
    ''' Hour strings pass through unchanged, so "9:00" and "09:00 AM" are both kept exactly as
    ''' given. Comparing them as text misorders times: "10:00" &lt; "9:00" is True as strings.
    ''' </summary>
    Public Property FridayClose() As String
        Get
            Return mFridayClose
        End Get
        Set(ByVal Value As String)
            mFridayClose = Value
        End Set
    End Property

    Public Property FridayOpen() As String
        Get
            Return mFridayOpen
        End Get
        Set(ByVal Value As String)
            mFridayOpen = Value
        End Set
    End Property
    ''' <summary>
    ''' A never-set value reads as Date.MinValue, just like the contract dates.
    ''' </summary>
    Public Property StoreHoursCreateDate() As Date
        Get
            Return mStoreHoursCreateDate
        End Get
        Set(ByVal Value As Date)
            mStoreHoursCreateDate = Value
        End Set
    End Property

    ''' <summary>
    ''' UserId and UserName are separate fields with separate setters, and nothing here keeps them
    ''' in step.
    ''' </summary>
    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property


    Public Property MondayClose() As String
        Get
            Return mMondayClose
        End Get
        Set(ByVal Value As String)
            mMondayClose = Value
        End Set
    End Property

    Public Property MondayOpen() As String
        Get
            Return mMondayOpen
        End Get
        Set(ByVal Value As String)
            mMondayOpen = Value
        End Set
    End Property

    Public Property SaturdayClose() As String
        Get
            Return mSaturdayClose
        End Get
        Set(ByVal Value As String)
            mSaturdayClose = Value
        End Set
    End Property

    Public Property SaturdayOpen() As String
        Get
            Return mSaturdayOpen
        End Get
        Set(ByVal Value As String)
            mSaturdayOpen = Value
        End Set
    End Property

    Public Property SundayClose() As String
        Get
            Return mSundayClose
        End Get
        Set(ByVal Value As String)
            mSundayClose = Value
        End Set
    End Property

    Public Property SundayOpen() As String
        Get
            Return mSundayOpen
        End Get
        Set(ByVal Value As String)
            mSundayOpen = Value
        End Set
    End Property

    Public Property ThursdayClose() As String
        Get
            Return mThursdayClose
        End Get
        Set(ByVal Value As String)
            mThursdayClose = Value
        End Set
    End Property

    Public Property ThursdayOpen() As String
        Get
            Return mThursdayOpen
        End Get
        Set(ByVal Value As String)
            mThursdayOpen = Value
        End Set
    End Property

    Public Property TuesdayClose() As String
        Get
            Return mTuesdayClose
        End Get
        Set(ByVal Value As String)
            mTuesdayClose = Value
        End Set
    End Property

    Public Property TuesdayOpen() As String
        Get
            Return mTuesdayOpen
        End Get
        Set(ByVal Value As String)
            mTuesdayOpen = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Public Property WednesdayClose() As String
        Get
            Return mWednesdayClose
        End Get
        Set(ByVal Value As String)
            mWednesdayClose = Value
        End Set
    End Property

    Public Property WednesdayOpen() As String
        Get
            Return mWednesdayOpen
        End Get
        Set(ByVal Value As String)
            mWednesdayOpen = Value
        End Set
    End Property
    Public Property VendorStatus() As String
        Get
            Return mVendorStatus
        End Get
        Set(ByVal Value As String)
            mVendorStatus = Value
        End Set
    End Property
    Public Property PeerGroupDescription() As String
        Get
            Return mPeerGroupDescription
        End Get
        Set(ByVal Value As String)
            mPeerGroupDescription = Value
        End Set
    End Property
    Public Property StoreTypeName() As String
        Get
            Return mStoreTypeName
        End Get
        Set(ByVal Value As String)
            mStoreTypeName = Value
        End Set
    End Property
    Public Property OwnerTypeDesc() As String
        Get
            Return mOwnerTypeDesc
        End Get
        Set(ByVal Value As String)
            mOwnerTypeDesc = Value
        End Set
    End Property
    Public Property KosherFoods() As String
        Get
            Return mKosherFoods
        End Get
        Set(ByVal Value As String)
            mKosherFoods = Value
        End Set
    End Property
    Public Property GrocerySupplierName() As String
        Get
            Return mGrocerySupplierName
        End Get
        Set(ByVal Value As String)
            mGrocerySupplierName = Value
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return mUserName
        End Get
        Set(ByVal Value As String)
            mUserName = Value
        End Set
    End Property
    ''' <summary>
    ''' Any Int32 is accepted, negatives included. Setting this count does not add to or check
    ''' EventFALogListItems.
    ''' </summary>
    Public Property EventSanctions() As Int32
        Get
            Return mEventSanctions
        End Get
        Set(ByVal Value As Int32)
            mEventSanctions = Value
        End Set
    End Property
    Public Property FASanctions() As Int32
        Get
            Return mFASanctions
        End Get
        Set(ByVal Value As Int32)
            mFASanctions = Value
        End Set
    End Property
    Public Property MilkWholesalerName() As String
        Get
            Return mMilkWholesalerName
        End Get
        Set(ByVal Value As String)
            mMilkWholesalerName = Value
        End Set
    End Property
    Public Property PharmacyWholesalerName() As String
        Get
            Return mPharmacyWholesalerName
        End Get
        Set(ByVal Value As String)
            mPharmacyWholesalerName = Value
        End Set
    End Property
    Public Property FormulaWholesalerName() As String
        Get
            Return mFormulaWholesalerName
        End Get
        Set(ByVal Value As String)
            mFormulaWholesalerName = Value
        End Set
    End Property
    Public Property SharedClinics() As String
        Get
            Return mSharedClinics
        End Get
        Set(ByVal Value As String)
            mSharedClinics = Value
        End Set
    End Property
    Public Property OtherWicPrograms() As String
        Get
            Return mOtherWicPrograms
        End Get
        Set(ByVal Value As String)
            mOtherWicPrograms = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the reference it is given, so this property and the caller's collection are
    ''' one object and changes to either show in both.
    ''' </summary>
    Public Property VendorOwnerListItems() As VendorOwnerListItems
        Get
            Return mVendorOwnerListItems
        End Get
        Set(ByVal Value As VendorOwnerListItems)
            mVendorOwnerListItems = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter keeps the given reference and can also put Nothing back, so a caller holding the
    ''' old collection keeps editing an object this item no longer points to.
    ''' </summary>
    Public Property RedemptionItems() As VendorProfileRedemptionListItems
        Get
            Return mRedemptionItems
        End Get
        Set(ByVal Value As VendorProfileRedemptionListItems)
            mRedemptionItems = Value
        End Set
    End Property
    Public Property Notes() As VendorNotes
        Get
            Return mNotes
        End Get
        Set(ByVal value As VendorNotes)
            mNotes = value
        End Set
    End Property
    ''' <summary>
    ''' On a fresh item the getter returns Nothing. Reading a member such as Count on the result
    ''' fails until a collection is assigned.
    ''' </summary>
    Public Property EventFALogListItems() As EventFALogListItems
        Get
            Return mEventFALogListItems
        End Get
        Set(ByVal value As EventFALogListItems)
            mEventFALogListItems = value
        End Set
    End Property

#End Region

#Region " Constructor "

    ''' <summary>
    ''' InitObject runs on construction, so the mappings are in place and every scalar holds its
    ''' default before any load.
    ''' </summary>
    Sub New()

        ' Nothing else in this constructor touches the child collections, so a new item has all
        ' four still Nothing.
        InitObject()

    End Sub

#End Region

#Region " Business Object Implementation "

    ''' <summary>
    ''' Order matters here: mappings first, then field values, then defaults.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' FieldValues.Load is passed Me.FieldMappings, so the mappings must be assigned before
        ' that call.
        Me.FieldMappings = VendorProfileListItemMapping.GetMappings
        ' InitObject reassigns FieldMappings on every call. A second call therefore loads the
        ' mappings again before the scalars are reset.
        Me.FieldValues.Load(Me.FieldMappings)

        ' Strings default to "" and numbers to 0, so an item that is never loaded reads as empty
        ' rather than Nothing. Only the four child collections are left unset.
        mAccountNumber = ""
        ' The defaults go straight into the private fields, not through FieldValues. In this class
        ' only the property accessors read these fields, and none of them reads FieldValues.
        mAnnualFoodSales = 0
        mAnnualGrossSales = 0
        mAnnualNonFoodSales = 0
        mAuthorizedAgentFirstName = ""
        mAuthorizedAgentLastName = ""
        mBankName = ""
        mBankTransitNumber = ""
        mCashiers = 0
        mCensusTractNumber = 0
        mCheckOutRegisters = 0
        ' Date.MinValue is the "no date" marker used for all three date fields.
        mContractStartDate = Date.MinValue
        mCounty = ""
        mContractEnrolledDate = Date.MinValue
        mDirectionsToStore = ""
        mHasElectronicScanner = False
        mFederalTaxNumber = ""
        mMailingAddress1 = ""
        mMailingAddress2 = ""
        mMailingCity = ""
        mMailingStateCode = ""
        mMailingZipCode = ""
        mPhysicalAddress1 = ""
        mPhysicalAddress2 = ""
        mPhysicalCity = ""
        mPhysicalStateCode = ""
        mPhysicalZipCode = ""
        mEmailAddress = ""
        mFaxNumber = ""
        mSquareFootage = 0
        mStampNumber = ""
        mStateSalesTaxNumber = ""
        mTelephone = ""
        mTradeName = ""
        mVendorId = ""
        mWicContactFirstName = ""
        mWicContactLastName = ""
        mFridayClose = ""
        mFridayOpen = ""
        mStoreHoursCreateDate = Date.MinValue
        mUserId = ""
        mMondayClose = ""
        mMondayOpen = ""
        mSaturdayClose = ""
        mSaturdayOpen = ""
        mSundayClose = ""
        mSundayOpen = ""
        mThursdayClose = ""
        mThursdayOpen = ""
        mTuesdayClose = ""
        mTuesdayOpen = ""
        mUpdateRecordCode = ""
        mWednesdayClose = ""
        mWednesdayOpen = ""
        mVendorStatus = ""
        mPeerGroupDescription = ""
        mStoreTypeName = ""
        mOwnerTypeDesc = ""
        mKosherFoods = ""
        mGrocerySupplierName = ""
        mUserName = ""
        ' Resetting both sanction counts to 0 leaves EventFALogListItems untouched, so after a
        ' second InitObject the counts can read 0 while that list still has entries.
        mEventSanctions = 0
        mFASanctions = 0
        mPharmacyWholesalerName = ""
        mMilkWholesalerName = ""
        mFormulaWholesalerName = ""
        mSharedClinics = ""
        ' The child collections are not assigned here. A later InitObject call resets every scalar
        ' but keeps any lists that were already assigned.
        mOtherWicPrograms = ""
    End Sub

    ''' <summary>
    ''' The body is empty, so calling Verify on this item checks no field and leaves every value as
    ''' it was.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
