' Holds one vendor record as a serializable business object. Typed private fields cover the Vendor
' columns, and a typed DataSet holds addresses and contacts keyed by TableName, TableKey and a
' type code. The constructor runs InitObject, which installs the mappings from
' VendorMapping.GetMappings, loads the inherited FieldValues from them, resets every field to a
' default and creates an empty address-and-contact dataset. The Get...Address methods, GetContacts
' and GetOwners read that dataset, while the AddOrUpdate methods and AddContact write to it. For
' XML serialization the dataset is skipped and travels as a DiffGram string through
' AddressesAndContactsXML.
Imports DRALENIA.BPDS
Imports WIC.Common.modExtensions
Imports System.Xml.Serialization
Imports System.IO
Imports System.Xml

''' <summary>
''' No property setter in this class validates or converts its value; each one stores the value as
''' given. Starting values come only from InitObject.
''' </summary>
<Serializable()> Public Class Vendor_App
    Inherits DRALENIA.BPDS.BusinessObject

    'VENDOR_ID
    Private mVendorId As String
    'PEER_GROUP_CD
    Private mPeerGroupCode As Integer
    'CORPORATE_PARENT_ID
    Private mCorporateParentId As Integer
    'USER_ID
    Private mUserId As String
    'OTHER_OWNERSHIP_STRUCTURE_ID
    Private mOtherOwnershipStructureId As Integer
    'HEALTH_COUNTRY_CD
    Private mHealthCountryCode As String
    'GROCERY_SUPPL_ID
    Private mGrocerySupplierId As Integer
    'PHARMACY_WHOLESALER_ID
    Private mPharmacyWholesalerId As Integer
    'MILK_WHOLESALER_ID
    Private mMilkWholesalerId As Integer
    'FORMULA_WHOLESALER_ID
    Private mFormulaWholesalerId As Integer
    'TRADE_NAME
    Private mTradeName As String
    'CENSUS_TRACT
    Private mCensusTract As Decimal
    'TELEPHONE
    Private mTelephone As String
    'DIRECTIONS
    Private mDirections As String
    'STORE_TYPE_ID
    Private mStoreTypeId As Integer
    'OPEN_MINIMUM_HRS_CODE
    Private mIsOpenRequiredHours As Boolean
    'FEDERAL_TAX_NUM
    Private mFederalTaxNumber As String
    'SQUARE_FOOTAGE
    Private mSquareFootage As Integer
    'CHECKOUT_REGISTER_COUNT
    Private mCheckoutRegisters As Integer
    'CASHIER_COUNT
    Private mCashiersCount As Integer
    'ELECTRONIC_SCANNER_CODE
    Private mHasElectronicScanners As Boolean
    'ALLOW_WIC_FOODS_CODE
    Private mIsWicFoodRecognizer As Boolean
    'ANNUAL_GROSS_SALES
    Private mAnnualGrossSalesAmount As String
    'ANNUAL_FOOD_SALES
    Private mAnnualFoodSalesAmount As Decimal
    'ANNUAL_NON_FOOD_SALES
    Private mAnnualNonFoodSalesAmount As Decimal
    'FOOD_STAMP_AUTH_NUM
    Private mFoodStampAuthNumber As String
    'SNAP_APP_PEND_CODE
    Private mIsApplicationPending As Boolean
    'AUTH_DATE
    Private mAuthorizationDate As Date
    'KOSHER_FOOD_CODE
    Private mKosherFoodCode As String
    'HEALTH_ID
    Private mHealthId As String
    'ELECTRONIC_PAYMENT_CODE
    Private mHasElectronicBenefitTransfer As Boolean
    'OWNERSHIP_STRUCTURE_CD
    Private mOwnershipStructureCode As String
    'OTHER_OWNERSHIP_SELECTED
    Private mIsOtherOwnershipStructureSelected As String
    'CURRENT_APP_PEND_CODE
    Private mIsCurrentApplicationPending As Boolean
    'STATE_SALES_TAX_NUM
    Private mStateSalesTaxNumber As String
    'BANK_NAME
    Private mBankName As String
    'BANK_TRANSIT_NUM
    Private mBankTransitNumber As String
    'ACCOUNT_NUM
    Private mAccountNumber As String
    'CURRENT_STATUS_CD
    Private mCurrentStatus As String
    'LAST_STATUS_CHANGE_DATE
    Private mLastStatusChangeDate As Date
    'CURRENTLY_ENROLLED_CODE
    Private mIsCurrentlyEnrolled As Boolean
    'INIT_CONTRACT_DATE
    Private mInitialContractDate As Date
    'STAMP_NUM
    Private mStampNumber As String
    'STAMP_CURRENT_PERIOD_FROM
    Private mContractStartDate As Date
    'STAMP_CURRENT_PERIOD_TO
    Private mContractEndDate As Date
    'FY_START_DATE
    Private mFiscalYearStartDate As Date
    'FY_END_DATE
    Private mFiscalYearEndDate As Date
    'DISQUALIFY_PEND_DATE
    Private mDisqualificationPendingDate As Date
    'REINSTATE_AUTH_DATE
    Private mReinstateDate As Date
    'ANNUAL_WIC_FOOD_SALES_AMT
    Private mAnnualWicFoodSales As String
    'ANNUAL_NON_WIC_FOOD_SALES_AMT
    Private mAnnualNonWicFoodSales As String
    'EMAIL_ADDRESS
    Private mEmail As String
    'FAX_NUM
    Private mFaxNumber As String


    'UPDT_REC_CODE
    Private mUpdateRecordCode As String
    'CRT_USER_ID
    Private mCreateUserId As String
    'CRT_DATE
    Private mCreateDate As Date
    'MOD_USER_ID
    Private mModifyUserId As String
    'MOD_DATE
    Private mModifyDate As Date
    'AREA_ID
    Private mAreaID As Integer
    'ANNUAL_SNAP_FOOD_SALES
    Private mAnnualSNAPFoodSales As String
    'CERTIFICATION_DATE
    Private mCertificationDate As Date
    'ANNUAL_ALCOHOL_SALES
    Private mAnnualAlcoholSales As String
    'ANNUAL_TOBACCO_SALES
    Private mAnnualTobaccoSales As String
    'ANNUAL_OTHER_NON_WIC_SALES
    Private mAnnualOtherNonWicSales As String
    'BANK_TELPEHONE
    Private mBankTelephone As String
    'BANK_EMAIL_ADDRESS

    Private mBankEmailAddress As String


    ''' <summary>
    ''' Every address and contact method reads and writes this one dataset. InitObject creates it
    ''' empty, and the public setter can swap it for another instance, which all those methods then
    ''' use.
    ''' </summary>
    Private mAddressesAndContacts As Utilities.dsAddressesAndContacts
    ''' <summary>
    ''' XmlIgnore keeps XmlSerializer from writing the dataset directly; its XML form goes through
    ''' AddressesAndContactsXML instead. If this is set to Nothing, the address, contact and XML
    ''' members fail the next time they touch the dataset.
    ''' </summary>
    <XmlIgnore()> Public Property AddressesAndContacts() As Utilities.dsAddressesAndContacts
        Get
            Return Me.mAddressesAndContacts
        End Get
        Set(ByVal value As Utilities.dsAddressesAndContacts)
            ' The dataset is stored by reference, so later changes made through either the
            ' caller's variable or this object show up in both.
            Me.mAddressesAndContacts = value
        End Set
    End Property

    'XML representation of Addresses And Contacts Dataset
    Public Property AddressesAndContactsXML() As String
        Get
            Try
                Dim sAddressesAndContactsDS As New System.IO.StringWriter
                ' DiffGram mode writes each row's current and original values together with its
                ' row state. Rows added or edited through the AddOrUpdate methods therefore keep
                ' that status after a round trip through this string.
                Me.mAddressesAndContacts.WriteXml(sAddressesAndContactsDS, XmlWriteMode.DiffGram)

                Return sAddressesAndContactsDS.ToString

            Catch ex As Exception
                ' A bare Throw rethrows with the original stack trace, so callers see the
                ' underlying DataSet or XML error unchanged.
                Throw
            End Try
        End Get
        Set(ByVal value As String)
            Try
                Dim sAddressesAndContactsDS As New System.IO.StringReader(value)
                ' ReadXml fills the existing dataset instead of creating one, so InitObject must
                ' already have run. The DiffGram read expects the layout that the getter above
                ' writes for this same dataset type.
                Me.mAddressesAndContacts.ReadXml(sAddressesAndContactsDS, XmlReadMode.DiffGram)
                sAddressesAndContactsDS.Dispose()

            Catch ex As Exception
                Throw
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Neither Above50Percent nor the APLType member below appears in VendorMapping.GetMappings.
    ''' InitObject resets them to False and an empty string.
    ''' </summary>
    Private mAbove50Percent As Boolean
    Public Property Above50Percent() As Boolean
        Get
            Return mAbove50Percent
        End Get

        Set(ByVal Value As Boolean)
            mAbove50Percent = Value
        End Set
    End Property

    'Holds the value for Annual Total Food Value
    Public ReadOnly Property AnnualTotalFoodValue() As Decimal
        Get
            ' In VB, assigning to the property name inside Get sets the return value, so the three
            ' additions accumulate there. Each string is converted by GetSafeDecimalValue first.
            ' If that yields 100, 50.25 and 10 for the SNAP, WIC and non-WIC strings, the property
            ' returns 160.25.
            AnnualTotalFoodValue = 0
            'Calculating and assigning the value to Annual Total Food Value
            AnnualTotalFoodValue += WIC.Common.modExtensions.GetSafeDecimalValue(AnnualSNAPFoodSales)
            AnnualTotalFoodValue += WIC.Common.modExtensions.GetSafeDecimalValue(AnnualWicFoodSales)
            AnnualTotalFoodValue += WIC.Common.modExtensions.GetSafeDecimalValue(AnnualNonWicFoodSales)
            Return AnnualTotalFoodValue
        End Get
    End Property

    'Holds the value for Annual Total Non-Food Value
    Public ReadOnly Property AnnualTotalNonFoodValue() As Decimal
        Get
            ' Uses the same pattern for alcohol, tobacco and other non-WIC sales: results of 20, 5
            ' and 0 give 25. Both totals are recomputed on every read and kept in no field, so
            ' they follow any change to the six String properties at once.
            AnnualTotalNonFoodValue = 0
            'Calculating and assigning the value to Annual Total Non-Food Value
            AnnualTotalNonFoodValue += WIC.Common.modExtensions.GetSafeDecimalValue(AnnualAlcoholSales)
            AnnualTotalNonFoodValue += WIC.Common.modExtensions.GetSafeDecimalValue(AnnualTobaccoSales)
            AnnualTotalNonFoodValue += WIC.Common.modExtensions.GetSafeDecimalValue(AnnualOtherNonWicSales)
            Return AnnualTotalNonFoodValue
        End Get
    End Property
    Private mAPLType As String
    Public Property APLType() As String
        Get
            Return mAPLType
        End Get

        Set(ByVal Value As String)
            mAPLType = Value
        End Set
    End Property
    Private miVendorIDMaxLength As Integer = 0

    ''' <summary>
    ''' GetOwners copies this value into each Owner it builds, so set it before calling that method.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get

        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property
    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get

        Set(ByVal Value As Integer)
            mPeerGroupCode = Value
        End Set
    End Property
    Public Property CorporateParentId() As Integer
        Get
            Return mCorporateParentId
        End Get

        Set(ByVal Value As Integer)
            mCorporateParentId = Value
        End Set
    End Property
    Public Property UserId() As String
        Get
            Return mUserId
        End Get

        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property
    Public Property OtherOwnershipStructureId() As Integer
        Get
            Return mOtherOwnershipStructureId
        End Get

        Set(ByVal Value As Integer)
            mOtherOwnershipStructureId = Value
        End Set
    End Property
    Public Property HealthCountryCode() As String
        Get
            Return mHealthCountryCode
        End Get

        Set(ByVal Value As String)
            mHealthCountryCode = Value
        End Set
    End Property
    Public Property GrocerySupplierId() As Integer
        Get
            Return mGrocerySupplierId
        End Get

        Set(ByVal Value As Integer)
            mGrocerySupplierId = Value
        End Set
    End Property
    Public Property PharmacyWholesalerId() As Integer
        Get
            Return mPharmacyWholesalerId
        End Get

        Set(ByVal Value As Integer)
            mPharmacyWholesalerId = Value
        End Set
    End Property
    Public Property MilkWholesalerId() As Integer
        Get
            Return mMilkWholesalerId
        End Get

        Set(ByVal Value As Integer)
            mMilkWholesalerId = Value
        End Set
    End Property
    Public Property FormulaWholesalerId() As Integer
        Get
            Return mFormulaWholesalerId
        End Get

        Set(ByVal Value As Integer)
            mFormulaWholesalerId = Value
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
    ''' <summary>
    ''' Decimal, unlike most sales figures in this class, and starts at 0.
    ''' </summary>
    Public Property CensusTract() As Decimal
        Get
            Return mCensusTract
        End Get

        Set(ByVal Value As Decimal)
            mCensusTract = Value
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
    Public Property Directions() As String
        Get
            Return mDirections
        End Get

        Set(ByVal Value As String)
            mDirections = Value
        End Set
    End Property
    Public Property StoreTypeId() As Integer
        Get
            Return mStoreTypeId
        End Get

        Set(ByVal Value As Integer)
            mStoreTypeId = Value
        End Set
    End Property
    ''' <summary>
    ''' InitObject resets this flag with the literal 0, which VB converts to False. Every other
    ''' Boolean flag is reset with False directly.
    ''' </summary>
    Public Property IsOpenRequiredHours() As Boolean
        Get
            Return mIsOpenRequiredHours
        End Get

        Set(ByVal Value As Boolean)
            mIsOpenRequiredHours = Value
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
    Public Property SquareFootage() As Integer
        Get
            Return mSquareFootage
        End Get

        Set(ByVal Value As Integer)
            mSquareFootage = Value
        End Set
    End Property
    Public Property CheckoutRegisters() As Integer
        Get
            Return mCheckoutRegisters
        End Get

        Set(ByVal Value As Integer)
            mCheckoutRegisters = Value
        End Set
    End Property
    Public Property CashiersCount() As Integer
        Get
            Return mCashiersCount
        End Get

        Set(ByVal Value As Integer)
            mCashiersCount = Value
        End Set
    End Property
    Public Property HasElectronicScanners() As Boolean
        Get
            Return mHasElectronicScanners
        End Get

        Set(ByVal Value As Boolean)
            mHasElectronicScanners = Value
        End Set
    End Property
    Public Property IsWicFoodRecognizer() As Boolean
        Get
            Return mIsWicFoodRecognizer
        End Get

        Set(ByVal Value As Boolean)
            mIsWicFoodRecognizer = Value
        End Set
    End Property
    ''' <summary>
    ''' A String, while the neighbouring food and non-food amounts are Decimal. InitObject assigns
    ''' the number 0, which VB converts to the string "0", so a new object holds "0" here rather
    ''' than an empty string.
    ''' </summary>
    Public Property AnnualGrossSalesAmount() As String
        Get
            Return mAnnualGrossSalesAmount
        End Get

        Set(ByVal Value As String)
            mAnnualGrossSalesAmount = Value
        End Set
    End Property
    Public Property AnnualFoodSalesAmount() As Decimal
        Get
            Return mAnnualFoodSalesAmount
        End Get

        Set(ByVal Value As Decimal)
            mAnnualFoodSalesAmount = Value
        End Set
    End Property
    Public Property AnnualNonFoodSalesAmount() As Decimal
        Get
            Return mAnnualNonFoodSalesAmount
        End Get

        Set(ByVal Value As Decimal)
            mAnnualNonFoodSalesAmount = Value
        End Set
    End Property
    Public Property FoodStampAuthNumber() As String
        Get
            Return mFoodStampAuthNumber
        End Get

        Set(ByVal Value As String)
            mFoodStampAuthNumber = Value
        End Set
    End Property
    Public Property IsApplicationPending() As Boolean
        Get
            Return mIsApplicationPending
        End Get

        Set(ByVal Value As Boolean)
            mIsApplicationPending = Value
        End Set
    End Property
    ''' <summary>
    ''' Every Date property starts at DateTime.MinValue in InitObject, so a date that was never
    ''' assigned reads back as that value.
    ''' </summary>
    Public Property AuthorizationDate() As Date
        Get
            Return mAuthorizationDate
        End Get

        Set(ByVal Value As Date)
            mAuthorizationDate = Value
        End Set
    End Property
    Public Property KosherFoodCode() As String
        Get
            Return mKosherFoodCode
        End Get

        Set(ByVal Value As String)
            mKosherFoodCode = Value
        End Set
    End Property
    Public Property HealthId() As String
        Get
            Return mHealthId
        End Get

        Set(ByVal Value As String)
            mHealthId = Value
        End Set
    End Property
    Public Property HasElectronicBenefitTransfer() As Boolean
        Get
            Return mHasElectronicBenefitTransfer
        End Get

        Set(ByVal Value As Boolean)
            mHasElectronicBenefitTransfer = Value
        End Set
    End Property
    Public Property OwnershipStructureCode() As String
        Get
            Return mOwnershipStructureCode
        End Get

        Set(ByVal Value As String)
            mOwnershipStructureCode = Value
        End Set
    End Property
    ''' <summary>
    ''' Despite its name, holds a String rather than a Boolean, and starts as an empty string.
    ''' </summary>
    Public Property IsOtherOwnershipStructureSelected() As String
        Get
            Return mIsOtherOwnershipStructureSelected
        End Get

        Set(ByVal Value As String)
            mIsOtherOwnershipStructureSelected = Value
        End Set
    End Property
    Public Property IsCurrentApplicationPending() As Boolean
        Get
            Return mIsCurrentApplicationPending
        End Get

        Set(ByVal Value As Boolean)
            mIsCurrentApplicationPending = Value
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
    Public Property AccountNumber() As String
        Get
            Return mAccountNumber
        End Get

        Set(ByVal Value As String)
            mAccountNumber = Value
        End Set
    End Property
    Public Property CurrentStatus() As String
        Get
            Return mCurrentStatus
        End Get

        Set(ByVal Value As String)
            mCurrentStatus = Value
        End Set
    End Property
    ''' <summary>
    ''' One of three Date properties whose mapping passes True as the last argument; the others are
    ''' CreateDate and ModifyDate.
    ''' </summary>
    Public Property LastStatusChangeDate() As Date
        Get
            Return mLastStatusChangeDate
        End Get

        Set(ByVal Value As Date)
            mLastStatusChangeDate = Value
        End Set
    End Property
    Public Property IsCurrentlyEnrolled() As Boolean
        Get
            Return mIsCurrentlyEnrolled
        End Get

        Set(ByVal Value As Boolean)
            mIsCurrentlyEnrolled = Value
        End Set
    End Property
    Public Property InitialContractDate() As Date
        Get
            Return mInitialContractDate
        End Get

        Set(ByVal Value As Date)
            mInitialContractDate = Value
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
    ''' <summary>
    ''' Backed by the STAMP_CURRENT_PERIOD_FROM column according to the mapping. ContractEndDate
    ''' below pairs with STAMP_CURRENT_PERIOD_TO.
    ''' </summary>
    Public Property ContractStartDate() As Date
        Get
            Return mContractStartDate
        End Get

        Set(ByVal Value As Date)
            mContractStartDate = Value
        End Set
    End Property
    Public Property ContractEndDate() As Date
        Get
            Return mContractEndDate
        End Get

        Set(ByVal Value As Date)
            mContractEndDate = Value
        End Set
    End Property
    Public Property FiscalYearStartDate() As Date
        Get
            Return mFiscalYearStartDate
        End Get

        Set(ByVal Value As Date)
            mFiscalYearStartDate = Value
        End Set
    End Property
    Public Property FiscalYearEndDate() As Date
        Get
            Return mFiscalYearEndDate
        End Get

        Set(ByVal Value As Date)
            mFiscalYearEndDate = Value
        End Set
    End Property
    Public Property DisqualificationPendingDate() As Date
        Get
            Return mDisqualificationPendingDate
        End Get

        Set(ByVal Value As Date)
            mDisqualificationPendingDate = Value
        End Set
    End Property
    Public Property ReinstateDate() As Date
        Get
            Return mReinstateDate
        End Get

        Set(ByVal Value As Date)
            mReinstateDate = Value
        End Set
    End Property
    ''' <summary>
    ''' This and AnnualNonWicFoodSales start as "0" from InitObject's numeric literal. They are two
    ''' of the three inputs to AnnualTotalFoodValue.
    ''' </summary>
    Public Property AnnualWicFoodSales() As String
        Get
            Return mAnnualWicFoodSales
        End Get

        Set(ByVal Value As String)
            mAnnualWicFoodSales = Value
        End Set
    End Property
    Public Property AnnualNonWicFoodSales() As String
        Get
            Return mAnnualNonWicFoodSales
        End Get

        Set(ByVal Value As String)
            mAnnualNonWicFoodSales = Value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return mEmail
        End Get

        Set(ByVal Value As String)
            mEmail = Value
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


    ''' <summary>
    ''' This and the other audit values are plain pass-throughs; nothing in this class stamps users
    ''' or dates on change.
    ''' </summary>
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get

        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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
    ''' The property is spelled AreaId and its field mAreaID. VB names ignore case, so both
    ''' spellings refer to the same field.
    ''' </summary>
    Public Property AreaId() As Integer
        Get
            Return mAreaID
        End Get

        Set(ByVal Value As Integer)
            mAreaID = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as "0" and is the third input to AnnualTotalFoodValue.
    ''' </summary>
    Public Property AnnualSNAPFoodSales() As String
        Get
            Return mAnnualSNAPFoodSales
        End Get

        Set(ByVal Value As String)
            mAnnualSNAPFoodSales = Value
        End Set
    End Property
    Public Property CertificationDate() As Date
        Get
            Return mCertificationDate
        End Get

        Set(ByVal Value As Date)
            mCertificationDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Alcohol, tobacco and other non-WIC sales start from the Double literal 0.0, which VB
    ''' converts to the string "0". Together they make up AnnualTotalNonFoodValue.
    ''' </summary>
    Public Property AnnualAlcoholSales() As String
        Get
            Return mAnnualAlcoholSales
        End Get

        Set(ByVal Value As String)
            mAnnualAlcoholSales = Value
        End Set
    End Property
    Public Property AnnualTobaccoSales() As String
        Get
            Return mAnnualTobaccoSales
        End Get

        Set(ByVal Value As String)
            mAnnualTobaccoSales = Value
        End Set
    End Property
    Public Property AnnualOtherNonWicSales() As String
        Get
            Return mAnnualOtherNonWicSales
        End Get

        Set(ByVal Value As String)
            mAnnualOtherNonWicSales = Value
        End Set
    End Property
    Public Property BankTelephone() As String
        Get
            Return mBankTelephone
        End Get

        Set(ByVal Value As String)
            mBankTelephone = Value
        End Set
    End Property
    ''' <summary>
    ''' The last mapped column; like every other string it starts empty.
    ''' </summary>
    Public Property BankEmailAddress() As String
        Get
            Return mBankEmailAddress
        End Get

        Set(ByVal Value As String)
            mBankEmailAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' Calls the base constructor first, then InitObject, so the mappings, field values and the
    ''' empty dataset exist before any caller touches the object.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitObject()
        miVendorIDMaxLength = 0
    End Sub

    ''' <summary>
    ''' FieldMappings is assigned before FieldValues.Load because Load receives FieldMappings as its
    ''' argument. Swapping the two lines would load from whatever FieldMappings held before.
    ''' </summary>
    Protected Overrides Sub InitObject()
        'Set the FieldMappingCollection for this object
        FieldMappings = Mapping.VendorMapping.GetMappings
        'Load the FieldValues collection with the proper fields
        FieldValues.Load(FieldMappings)
        'Set initial object values
        'VENDOR_ID
        mVendorId = ""
        'PEER_GROUP_CD
        mPeerGroupCode = 0
        'CORPORATE_PARENT_ID
        mCorporateParentId = 0
        'USER_ID
        mUserId = ""
        'OTHER_OWNERSHIP_STRUCTURE_ID
        mOtherOwnershipStructureId = 0
        'HEALTH_COUNTRY_CD
        mHealthCountryCode = ""
        'GROCERY_SUPPL_ID
        mGrocerySupplierId = 0
        'PHARMACY_WHOLESALER_ID
        mPharmacyWholesalerId = 0
        'MILK_WHOLESALER_ID
        mMilkWholesalerId = 0
        'FORMULA_WHOLESALER_ID
        mFormulaWholesalerId = 0
        'TRADE_NAME
        mTradeName = ""
        'CENSUS_TRACT
        mCensusTract = 0
        'TELEPHONE
        mTelephone = ""
        'DIRECTIONS
        mDirections = ""
        'STORE_TYPE_ID
        mStoreTypeId = 0
        'OPEN_MINIMUM_HRS_CODE
        mIsOpenRequiredHours = 0
        'FEDERAL_TAX_NUM
        mFederalTaxNumber = ""
        'SQUARE_FOOTAGE
        mSquareFootage = 0
        'CHECKOUT_REGISTER_COUNT
        mCheckoutRegisters = 0
        'CASHIER_COUNT
        mCashiersCount = 0
        'ELECTRONIC_SCANNER_CODE
        mHasElectronicScanners = False
        'ALLOW_WIC_FOODS_CODE
        mIsWicFoodRecognizer = False
        'ANNUAL_GROSS_SALES
        mAnnualGrossSalesAmount = 0
        'ANNUAL_FOOD_SALES
        mAnnualFoodSalesAmount = 0
        'ANNUAL_NON_FOOD_SALES
        mAnnualNonFoodSalesAmount = 0
        'FOOD_STAMP_AUTH_NUM
        mFoodStampAuthNumber = ""
        'SNAP_APP_PEND_CODE
        mIsApplicationPending = False
        'AUTH_DATE
        mAuthorizationDate = DateTime.MinValue
        'KOSHER_FOOD_CODE
        mKosherFoodCode = ""
        'HEALTH_ID
        mHealthId = ""
        'ELECTRONIC_PAYMENT_CODE
        mHasElectronicBenefitTransfer = False
        'OWNERSHIP_STRUCTURE_CD
        mOwnershipStructureCode = ""
        'OTHER_OWNERSHIP_SELECTED
        mIsOtherOwnershipStructureSelected = ""
        'CURRENT_APP_PEND_CODE
        mIsCurrentApplicationPending = False
        'STATE_SALES_TAX_NUM
        mStateSalesTaxNumber = ""
        'BANK_NAME
        mBankName = ""
        'BANK_TRANSIT_NUM
        mBankTransitNumber = ""
        'ACCOUNT_NUM
        mAccountNumber = ""
        'CURRENT_STATUS_CD
        mCurrentStatus = ""
        'LAST_STATUS_CHANGE_DATE
        mLastStatusChangeDate = DateTime.MinValue
        'CURRENTLY_ENROLLED_CODE
        mIsCurrentlyEnrolled = False
        'INIT_CONTRACT_DATE
        mInitialContractDate = DateTime.MinValue
        'STAMP_NUM
        mStampNumber = ""
        'STAMP_CURRENT_PERIOD_FROM
        mContractStartDate = DateTime.MinValue
        'STAMP_CURRENT_PERIOD_TO
        mContractEndDate = DateTime.MinValue
        'FY_START_DATE
        mFiscalYearStartDate = DateTime.MinValue
        'FY_END_DATE
        mFiscalYearEndDate = DateTime.MinValue
        'DISQUALIFY_PEND_DATE
        mDisqualificationPendingDate = DateTime.MinValue
        'REINSTATE_AUTH_DATE
        mReinstateDate = DateTime.MinValue
        'ANNUAL_WIC_FOOD_SALES_AMT
        mAnnualWicFoodSales = 0
        'ANNUAL_NON_WIC_FOOD_SALES_AMT
        mAnnualNonWicFoodSales = 0
        'EMAIL_ADDRESS
        mEmail = ""
        'FAX_NUM
        mFaxNumber = ""


        'UPDT_REC_CODE
        mUpdateRecordCode = ""
        'CRT_USER_ID
        mCreateUserId = ""
        'CRT_DATE
        mCreateDate = DateTime.MinValue
        'MOD_USER_ID
        mModifyUserId = ""
        'MOD_DATE
        mModifyDate = DateTime.MinValue
        'AREA_ID
        mAreaID = 0
        'ANNUAL_SNAP_FOOD_SALES
        mAnnualSNAPFoodSales = 0
        'CERTIFICATION_DATE
        mCertificationDate = DateTime.MinValue
        'ANNUAL_ALCOHOL_SALES
        mAnnualAlcoholSales = 0.0
        'ANNUAL_TOBACCO_SALES
        mAnnualTobaccoSales = 0.0

        'ANNUAL_OTHER_NON_WIC_SALES
        mAnnualOtherNonWicSales = 0.0
        'BANK_TELEPHONE
        mBankTelephone = ""
        'BANK_EMAIL_ADDRESS
        mBankEmailAddress = ""

        ' A new empty dataset replaces the old one, so calling InitObject again discards all
        ' loaded addresses and contacts.
        mAddressesAndContacts = New Utilities.dsAddressesAndContacts

        Me.mAbove50Percent = False
        mAPLType = ""
    End Sub

    Public Overrides Sub Verify()
        'Verify business rules
    End Sub

    ''' <summary>
    ''' Finds a physical address. When ContactCrossRefID is Nothing or empty, it looks for the
    ''' vendor's own row, with TableName 'Vendor'. Otherwise it looks for the row whose TableName is
    ''' 'ContactXR' and whose TableKey equals the given ID.
    ''' </summary>
    Public Function GetPhysicalAddress(Optional ByVal ContactCrossRefID As String = Nothing) As Utilities.dsAddressesAndContacts.AddressesRow
        Try
            Dim AddressRows As DataRow() = Nothing
            If String.IsNullOrEmpty(ContactCrossRefID) Then
                AddressRows = mAddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Phys'")
            Else
                AddressRows = mAddressesAndContacts.Addresses.Select("TableName = 'ContactXR' AND AddressType = 'Phys' AND TableKey = '" & ContactCrossRefID & "'")
            End If

            ' When several rows qualify, only the first one Select returns is used.
            If (Not AddressRows Is Nothing) AndAlso (AddressRows.Length > 0) Then
                Return CType(AddressRows(0), Utilities.dsAddressesAndContacts.AddressesRow)
            Else
                ' When nothing matches, a new row is created from the Addresses table but not
                ' added to it. Edits to that row are kept only if the caller passes it to
                ' AddOrUpdateAnAddress or adds it to the table.
                Return mAddressesAndContacts.Addresses.NewAddressesRow
            End If
        Catch ex As Exception
            ' Any failure becomes a plain Exception whose message is this fixed text followed
            ' directly by the inner message, with no separator. The original exception is not
            ' attached as InnerException.
            Throw New Exception("An exception occured when getting the Physical address. Please contact the Help Desk" + ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as GetPhysicalAddress, with AddressType 'Mail': returns the first match, or a
    ''' detached new row when none is found.
    ''' </summary>
    Public Function GetMailingAddress(Optional ByVal ContactCrossRefID As String = Nothing) As Utilities.dsAddressesAndContacts.AddressesRow
        Try

            Dim AddressRows As DataRow() = Nothing
            If String.IsNullOrEmpty(ContactCrossRefID) Then
                AddressRows = mAddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Mail'")
            Else
                AddressRows = mAddressesAndContacts.Addresses.Select("TableName = 'ContactXR' AND AddressType = 'Mail' AND TableKey = '" & ContactCrossRefID & "'")
            End If

            If (Not AddressRows Is Nothing) AndAlso (AddressRows.Length > 0) Then
                Return CType(AddressRows(0), Utilities.dsAddressesAndContacts.AddressesRow)
            Else
                Return mAddressesAndContacts.Addresses.NewAddressesRow
            End If
        Catch ex As Exception
            Throw New Exception("An exception occured when getting the Mailing address. Please contact the Help Desk" + ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same pattern with AddressType 'Bank'. For a contact's bank address, pass that contact's
    ''' ContactCrossRefID so the ContactXR branch is taken.
    ''' </summary>
    Public Function GetBankingAddress(Optional ByVal ContactCrossRefID As String = Nothing) As Utilities.dsAddressesAndContacts.AddressesRow
        Try
            Dim AddressRows As DataRow() = Nothing
            If String.IsNullOrEmpty(ContactCrossRefID) Then
                AddressRows = mAddressesAndContacts.Addresses.Select("TableName = 'Vendor' AND AddressType = 'Bank'")
            Else
                AddressRows = mAddressesAndContacts.Addresses.Select("TableName = 'ContactXR' AND AddressType = 'Bank' AND TableKey = '" & ContactCrossRefID & "'")
            End If

            If (Not AddressRows Is Nothing) AndAlso (AddressRows.Length > 0) Then
                Return CType(AddressRows(0), Utilities.dsAddressesAndContacts.AddressesRow)
            Else
                Return mAddressesAndContacts.Addresses.NewAddressesRow
            End If
        Catch ex As Exception
            Throw New Exception("An exception occured when getting the Banking address. Please contact the Help Desk" + ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Unpacks a typed row into the overload below, so a row obtained from a Get...Address method
    ''' can be saved. The row's AddressCrossRefID decides whether the overload updates by ID or
    ''' searches by table name, key and type.
    ''' </summary>
    Public Sub AddOrUpdateAnAddress(ByVal ThisAddressRow As Utilities.dsAddressesAndContacts.AddressesRow)
        AddOrUpdateAnAddress(ThisAddressRow.AddressCrossRefID, ThisAddressRow.TableName, ThisAddressRow.TableKey, ThisAddressRow.AddressType, ThisAddressRow.AddressID, _
                              ThisAddressRow.Address1, ThisAddressRow.Address2, ThisAddressRow.City, ThisAddressRow.StateCd, ThisAddressRow.ZIPCode, _
                              ThisAddressRow.LegalMunicipalityID, ThisAddressRow.CountyCd)
    End Sub

    ''' <summary>
    ''' Adds or updates one address row. A positive AddressCrossRefID looks the row up by that ID;
    ''' zero or a negative value falls back to TableName, TableKey and AddressType. For example, ID
    ''' 0 with 'Vendor', the vendor ID and 'Mail' updates the vendor's mailing row if one exists,
    ''' and otherwise adds one.
    ''' </summary>
    Public Sub AddOrUpdateAnAddress(ByVal AddressCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal AddressType As String, ByVal AddressID As Integer, _
                            ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal StateCd As String, ByVal ZIPCode As String, _
                            Optional ByVal LegalMunicipalityID As String = "", Optional ByVal CountyCd As String = "")
        Dim arrResults() As Utilities.dsAddressesAndContacts.AddressesRow
        Dim ThisAddressRow As Utilities.dsAddressesAndContacts.AddressesRow

        If AddressCrossRefID > 0 Then
            ' DirectCast succeeds only when the array Select returns is of the typed row class.
            arrResults = DirectCast(Me.mAddressesAndContacts.Addresses.Select("AddressCrossRefID = " & AddressCrossRefID.ToString()), Utilities.dsAddressesAndContacts.AddressesRow())
        Else
            arrResults = DirectCast(Me.mAddressesAndContacts.Addresses.Select("TableName = '" & TableName & "' AND TableKey = '" & TableKey & "' AND AddressType = '" & AddressType & "'"), Utilities.dsAddressesAndContacts.AddressesRow())
        End If

        ' When several rows match, only the first is changed.
        If (Not arrResults Is Nothing) AndAlso (arrResults.Count > 0) Then
            ' The update also rewrites TableName, TableKey and AddressType, so an update by ID can
            ' move the row to another owner or type. The row's AddressCrossRefID and AddressID
            ' columns are not written.
            arrResults(0).TableName = TableName
            arrResults(0).TableKey = TableKey
            arrResults(0).AddressType = AddressType
            arrResults(0).Address1 = Address1
            arrResults(0).Address2 = Address2
            arrResults(0).City = City
            arrResults(0).StateCd = StateCd
            arrResults(0).ZIPCode = ZIPCode
            arrResults(0).LegalMunicipalityID = LegalMunicipalityID
            arrResults(0).CountyCd = CountyCd
        Else
            ' The new row is filled before AddAddressesRow attaches it, so it enters the table
            ' with all ten of these columns set. AddressCrossRefID and AddressID are not assigned
            ' here either.
            ThisAddressRow = mAddressesAndContacts.Addresses.NewAddressesRow
            ThisAddressRow.TableName = TableName
            ThisAddressRow.TableKey = TableKey
            ThisAddressRow.AddressType = AddressType
            ThisAddressRow.Address1 = Address1
            ThisAddressRow.Address2 = Address2
            ThisAddressRow.City = City
            ThisAddressRow.StateCd = StateCd
            ThisAddressRow.ZIPCode = ZIPCode
            ThisAddressRow.LegalMunicipalityID = LegalMunicipalityID
            ThisAddressRow.CountyCd = CountyCd
            Me.mAddressesAndContacts.Addresses.AddAddressesRow(ThisAddressRow)
        End If
    End Sub

    ''' <summary>
    ''' Returns every vendor-level contact of the given type, which may be an empty array. Contacts
    ''' attached to other tables are not included, and ContactType is passed ByRef but never
    ''' assigned.
    ''' </summary>
    Public Function GetContacts(ByRef ContactType As String) As Utilities.dsAddressesAndContacts.ContactsRow()
        Dim ContactRows As DataRow() = mAddressesAndContacts.Contacts.Select("TableName = 'Vendor' AND ContactType = '" & ContactType & "'")
        Return CType(ContactRows, Utilities.dsAddressesAndContacts.ContactsRow())
    End Function

    Public Sub AddOrUpdateAContact(ByVal ThisContactRow As Utilities.dsAddressesAndContacts.ContactsRow)
        ' Passes every column of the row to the overload below. The row's ContactCrossRefID
        ' chooses between the ID lookup and the table, key and type search.
        AddOrUpdateAContact(ThisContactRow.ContactCrossRefID, ThisContactRow.TableName, ThisContactRow.TableKey, ThisContactRow.ContactType, ThisContactRow.ContactID, _
                             ThisContactRow.TitleCd, ThisContactRow.Salutation, ThisContactRow.FirstName, ThisContactRow.MiddleInitial, ThisContactRow.LastName, ThisContactRow.Suffix, _
                             ThisContactRow.Telephone, ThisContactRow.CellNumber, ThisContactRow.FaxNumber, ThisContactRow.SSN, ThisContactRow.DateOfBirth, ThisContactRow.EmailAddress1, ThisContactRow.EmailAddress2, _
                          ThisContactRow.WicStores, ThisContactRow.NonWICStores, ThisContactRow.PercentageOfType, ThisContactRow.DateAssociated, ThisContactRow.DateDisassociated)
    End Sub

    ''' <summary>
    ''' Adds or updates one contact, choosing the row the same way AddOrUpdateAnAddress does: by
    ''' ContactCrossRefID when it is above zero, otherwise by TableName, TableKey and ContactType.
    ''' Omitted dates default to 1 January 1900, and omitted counts and percentage default to 0;
    ''' these defaults are written into the row.
    ''' </summary>
    Public Sub AddOrUpdateAContact(ByVal ContactCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal ContactType As String, ByVal ContactID As Integer, _
                            ByVal TitleCd As String, ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal Suffix As String, _
                            Optional ByVal Telephone As String = "", Optional ByVal CellNumber As String = "", Optional ByVal FaxNumber As String = "", Optional ByVal SSN As String = "", Optional ByVal DateOfBirth As Date = #1/1/1900#, _
                            Optional ByVal EmailAddress1 As String = "", Optional ByVal EmailAddress2 As String = "", Optional ByVal WICStores As Integer = 0, Optional ByVal NonWICStores As Integer = 0, Optional ByVal PercentageOfType As Single = 0, Optional ByVal DateAssociated As Date = #1/1/1900#, Optional ByVal DateDisassociated As Date = #1/1/1900#)
        Dim arrResults() As Utilities.dsAddressesAndContacts.ContactsRow
        Dim ThisContactRow As Utilities.dsAddressesAndContacts.ContactsRow

        If ContactCrossRefID > 0 Then
            arrResults = DirectCast(Me.mAddressesAndContacts.Contacts.Select("ContactCrossRefID = " & ContactCrossRefID.ToString()), Utilities.dsAddressesAndContacts.ContactsRow())
        Else
            arrResults = DirectCast(Me.mAddressesAndContacts.Contacts.Select("TableName = '" & TableName & "' AND TableKey = '" & TableKey & "' AND ContactType = '" & ContactType & "'"), Utilities.dsAddressesAndContacts.ContactsRow())
        End If

        If (Not arrResults Is Nothing) AndAlso (arrResults.Count > 0) Then
            ' Unlike the address update, this branch leaves TableName, TableKey and ContactType as
            ' they are but does write ContactID. Every other column is overwritten, including with
            ' the defaults for any optional argument the caller left out.
            arrResults(0).ContactID = ContactID
            arrResults(0).TitleCd = TitleCd
            arrResults(0).Salutation = Salutation
            arrResults(0).FirstName = FirstName
            arrResults(0).MiddleInitial = MiddleInitial
            arrResults(0).LastName = LastName
            arrResults(0).Suffix = Suffix
            arrResults(0).Telephone = Telephone
            arrResults(0).CellNumber = CellNumber
            arrResults(0).FaxNumber = FaxNumber
            arrResults(0).SSN = SSN
            arrResults(0).DateOfBirth = DateOfBirth
            arrResults(0).EmailAddress1 = EmailAddress1
            arrResults(0).EmailAddress2 = EmailAddress2
            arrResults(0).WicStores = WICStores
            arrResults(0).NonWICStores = NonWICStores
            arrResults(0).PercentageOfType = PercentageOfType
            arrResults(0).DateAssociated = DateAssociated
            arrResults(0).DateDisassociated = DateDisassociated
        Else
            ' A new row gets the same columns plus the table name, key and type used for the
            ' search, then joins the Contacts table through AddContactsRow.
            ThisContactRow = mAddressesAndContacts.Contacts.NewContactsRow
            ThisContactRow.TableName = TableName
            ThisContactRow.TableKey = TableKey
            ThisContactRow.ContactType = ContactType
            ThisContactRow.ContactID = ContactID
            ThisContactRow.TitleCd = TitleCd
            ThisContactRow.Salutation = Salutation
            ThisContactRow.FirstName = FirstName
            ThisContactRow.MiddleInitial = MiddleInitial
            ThisContactRow.LastName = LastName
            ThisContactRow.Suffix = Suffix
            ThisContactRow.Telephone = Telephone
            ThisContactRow.CellNumber = CellNumber
            ThisContactRow.FaxNumber = FaxNumber
            ThisContactRow.SSN = SSN
            ThisContactRow.DateOfBirth = DateOfBirth
            ThisContactRow.EmailAddress1 = EmailAddress1
            ThisContactRow.EmailAddress2 = EmailAddress2
            ThisContactRow.WicStores = WICStores
            ThisContactRow.NonWICStores = NonWICStores
            ThisContactRow.PercentageOfType = PercentageOfType
            ThisContactRow.DateAssociated = DateAssociated
            ThisContactRow.DateDisassociated = DateDisassociated
            Me.mAddressesAndContacts.Contacts.AddContactsRow(ThisContactRow)
        End If
    End Sub

    ''' <summary>
    ''' Builds an Owners collection from the vendor's contacts of type 'Owner', one Owner per
    ''' contact row, each joined to that contact's first address. Returns an empty collection when
    ''' there are no owner rows.
    ''' </summary>
    Public Function GetOwners() As Owners
        Dim mOwnersColl As New Owners
        Try
            Dim OwnerContactRows As Utilities.dsAddressesAndContacts.ContactsRow() = DirectCast(mAddressesAndContacts.Contacts.Select("TableName = 'Vendor' AND ContactType = 'Owner'"), Utilities.dsAddressesAndContacts.ContactsRow())
            If (Not OwnerContactRows Is Nothing) AndAlso (OwnerContactRows.Length > 0) Then
                Dim Counter As Int16
                Dim mOwner As Owner
                Dim AddressRows As Utilities.dsAddressesAndContacts.AddressesRow()

                For Counter = 0 To OwnerContactRows.Length - 1
                    ' An owner's addresses are keyed by TableName 'ContactXR' and the contact's
                    ' ContactCrossRefID, sorted by AddressType ascending. With 'Bank', 'Mail' and
                    ' 'Phys' rows present, AddressRows(0) is the 'Bank' row; with only 'Mail' and
                    ' 'Phys', it is 'Mail'.
                    AddressRows = DirectCast(mAddressesAndContacts.Addresses.Select("TableName = 'ContactXR' AND TableKey = '" & OwnerContactRows(Counter)("ContactCrossRefID") & "'", "AddressType ASC"), Utilities.dsAddressesAndContacts.AddressesRow())

                    mOwner = New Owner
                    ' OwnerId and ContactCrossRefID both take the contact's ContactCrossRefID and
                    ' fall back to 0 when it is DBNull.
                    If Not IsDBNull(OwnerContactRows(Counter).ContactCrossRefID) Then
                        mOwner.OwnerId = OwnerContactRows(Counter).ContactCrossRefID
                    Else
                        mOwner.OwnerId = 0
                    End If

                    If Not IsDBNull(OwnerContactRows(Counter).ContactCrossRefID) Then
                        mOwner.ContactCrossRefID = OwnerContactRows(Counter).ContactCrossRefID
                    Else
                        mOwner.ContactCrossRefID = 0
                    End If
                    ' Copies the VendorId value as it stands when GetOwners is called.
                    mOwner.VendorId = mVendorId

                    ' Each text column read from the contact falls back to an empty string when it
                    ' is DBNull.
                    If Not IsDBNull(OwnerContactRows(Counter).Salutation) Then
                        mOwner.Salutation = OwnerContactRows(Counter).Salutation
                    Else
                        mOwner.Salutation = ""
                    End If
                    If Not IsDBNull(OwnerContactRows(Counter).FirstName) Then
                        mOwner.FirstName = OwnerContactRows(Counter).FirstName
                    Else
                        mOwner.FirstName = ""
                    End If
                    If Not IsDBNull(OwnerContactRows(Counter).MiddleInitial) Then
                        mOwner.MiddleInitial = OwnerContactRows(Counter).MiddleInitial
                    Else
                        mOwner.MiddleInitial = ""
                    End If
                    If Not IsDBNull(OwnerContactRows(Counter).LastName) Then
                        mOwner.LastName = OwnerContactRows(Counter).LastName
                    Else
                        mOwner.LastName = ""
                    End If
                    ' A non-blank Suffix is appended to LastName after one space, so LastName
                    ' 'Doe' with Suffix 'Jr' gives 'Doe Jr'. A suffix of only spaces is skipped.
                    If Not IsDBNull(OwnerContactRows(Counter).Suffix) AndAlso OwnerContactRows(Counter).Suffix.Trim.Length > 0 Then
                        mOwner.LastName += " " & OwnerContactRows(Counter).Suffix
                    End If

                    ' When the owner has no address row, the five address fields are left
                    ' unassigned and keep whatever a new Owner starts with.
                    If (Not AddressRows Is Nothing) AndAlso (AddressRows.Length > 0) Then
                        If Not IsDBNull(AddressRows(0).Address1) Then
                            mOwner.Address1 = AddressRows(0).Address1
                        Else
                            mOwner.Address1 = ""
                        End If
                        If Not IsDBNull(AddressRows(0).Address2) Then
                            mOwner.Address2 = AddressRows(0).Address2
                        Else
                            mOwner.Address2 = ""
                        End If
                        If Not IsDBNull(AddressRows(0).City) Then
                            mOwner.City = AddressRows(0).City
                        Else
                            mOwner.City = ""
                        End If
                        If Not IsDBNull(AddressRows(0).StateCd) Then
                            mOwner.StateCode = AddressRows(0).StateCd
                        Else
                            mOwner.StateCode = ""
                        End If
                        If Not IsDBNull(AddressRows(0).ZIPCode) Then
                            mOwner.ZipCode = AddressRows(0).ZIPCode
                        Else
                            mOwner.ZipCode = ""
                        End If
                    End If

                    If Not IsDBNull(OwnerContactRows(Counter).Telephone) Then
                        mOwner.Telephone = OwnerContactRows(Counter).Telephone
                    Else
                        mOwner.Telephone = ""
                    End If
                    If Not IsDBNull(OwnerContactRows(Counter).SSN) Then
                        mOwner.SSN = OwnerContactRows(Counter).SSN
                    Else
                        mOwner.SSN = ""
                    End If
                    ' Store counts fall back to 0 when DBNull.
                    If Not IsDBNull(OwnerContactRows(Counter).NonWICStores) Then
                        mOwner.NonWicStoresCount = OwnerContactRows(Counter).NonWICStores
                    Else
                        mOwner.NonWicStoresCount = 0
                    End If
                    If Not IsDBNull(OwnerContactRows(Counter).WicStores) Then
                        mOwner.WicStoresCount = OwnerContactRows(Counter).WicStores
                    Else
                        mOwner.WicStoresCount = 0
                    End If

                    mOwnersColl.Add(mOwner)
                Next
            End If
        Catch ex As Exception
            ' A failure anywhere in the loop discards the partly built collection; the caller
            ' receives only the wrapped exception.
            Throw New Exception("An exception occured when getting the Owners. Please contact the Help Desk" + ex.Message)
        End Try
        ' Returned outside the Try, so a run without exceptions always returns a collection, which
        ' is empty if no owner rows were found.
        Return mOwnersColl
    End Function

    ''' <summary>
    ''' Always appends a new contact row without looking for an existing one. Calling it twice with
    ''' the same table, key and type leaves two rows; AddOrUpdateAContact is the variant that
    ''' searches first. This method sets the Title column, whereas the update methods set TitleCd,
    ''' and it never assigns any of its ByRef arguments.
    ''' </summary>
    Public Sub AddContact(ByRef TableName As String, ByRef TableKey As String, ByRef ContactType As String, ByRef Title As String, ByRef Salutation As String, ByRef FirstName As String, ByRef MiddleInitial As String, ByRef LastName As String, ByRef Suffix As String)
        Try
            Dim ThisContactRow As Utilities.dsAddressesAndContacts.ContactsRow = mAddressesAndContacts.Contacts.NewContactsRow
            ThisContactRow.TableName = TableName
            ThisContactRow.TableKey = TableKey
            ThisContactRow.ContactType = ContactType
            ThisContactRow.Title = Title
            ThisContactRow.Salutation = Salutation
            ThisContactRow.FirstName = FirstName
            ThisContactRow.MiddleInitial = MiddleInitial
            ThisContactRow.LastName = LastName
            ThisContactRow.Suffix = Suffix
            ' The row is filled before it is added, so it joins the table with these nine columns
            ' set and every other column left at its column default.
            mAddressesAndContacts.Contacts.Rows.Add(ThisContactRow)
        Catch ex As Exception
            Throw New Exception("An exception occured when getting the Owners. Please contact the Help Desk" + ex.Message)
        End Try
    End Sub


End Class
