' Carries one redeemed food item for a service site: the recipient, the food instrument and food
' item it came from, its UPC, quantity, claimed and paid amounts, and agency, site and audit
' values. The values are plain fields behind pass-through properties. One constructor takes nearly
' every value, and another takes mainly names and amounts. The parameterless constructor calls
' InitObject, which loads the field map from ServiceSiteRedemptionMapping and resets every field.
' Verify only clears BrokenRules.
Imports WIC.FoodInstruments.Mapping

''' <summary> 
''' Service Site Redemption Item 
''' </summary> 
Public Class ServiceSiteRedemptionItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Instance Variables "
    ''' <summary>
    ''' Numeric fields start at -1 and text fields at String.Empty. InitObject resets to these same
    ''' values, so a default changed here must be changed there too.
    ''' </summary>
    Private mId As Int32 = -1
    Private mStateWicId As String = String.Empty
    Private mRecipientFirstName As String = String.Empty
    Private mRecipientMiddleInitial As String = String.Empty
    Private mRecipientLastName As String = String.Empty
    ''' <summary>
    ''' FoodInstrumentId, FoodInstrumentSetId, DistributionItemId and FoodItemId are Int32 like mId,
    ''' matching the Integer type of their properties.
    ''' </summary>
    Private mFoodInstrumentId As Int32 = -1
    Private mFoodInstrumentSetId As Int32 = -1
    Private mDistributionItemId As Int32 = -1
    Private mFoodItemId As Int32 = -1
    Private mFoodItemCategory As String = String.Empty
    Private mFoodItemSubcategory As String = String.Empty
    Private mFoodItemCategoryName As String = String.Empty
    Private mFoodItemSubcategoryName As String = String.Empty
    Private mFoodItemDescription As String = String.Empty
    Private mUpc As String = String.Empty
    ''' <summary>
    ''' Amounts and quantities are Decimal with -1 as the reset value, so a real zero paid or
    ''' claimed amount stays distinct from a field that was never filled.
    ''' </summary>
    Private mUpcPackageSizeUnits As Decimal = -1
    Private mQuantity As Decimal = -1
    Private mClaimAmount As Decimal = -1
    Private mPaidAmount As Decimal = -1
    Private mTransactionTypeId As Int16 = -1
    Private mNote As String = String.Empty
    Private mAgencyId As String = String.Empty
    Private mAgencyName As String = String.Empty
    Private mServiceSiteId As String = String.Empty
    Private mServiceSiteName As String = String.Empty
    Private mIssuanceNumber As Int32 = -1
    ''' <summary>
    ''' The two redeemed-item ids are held separately, each with its own -1 reset value, and nothing
    ''' in this class links one to the other.
    ''' </summary>
    Private mFoodInstrumentItemRedeemedId As Int32 = -1
    Private mFoodInstrumentItemRedeemed_AggregatedId As Int32 = -1
    Private mCreateUser As String = String.Empty
    ''' <summary>
    ''' DateTime.MinValue marks an audit date as not filled. No constructor sets ModifyUser or
    ''' ModifyDate; only their properties or InitObject change them.
    ''' </summary>
    Private mCreateDate As DateTime = DateTime.MinValue
    Private mModifyUser As String = String.Empty
    Private mModifyDate As DateTime = DateTime.MinValue

#End Region

#Region " Public Instance Properties "

    ''' <summary>
    ''' Setters in this region store the value as given with no check, so assigning Nothing to a
    ''' text property makes its getter return Nothing rather than String.Empty.
    ''' </summary>
    Public Property Id() As Integer
        Get
            Return (Me.mId)
        End Get

        Set(ByVal Value As Integer)
            Me.mId = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return (Me.mStateWicId)
        End Get

        Set(ByVal Value As String)
            Me.mStateWicId = Value
        End Set
    End Property

    Public Property RecipientFirstName() As String
        Get
            Return (Me.mRecipientFirstName)
        End Get

        Set(ByVal Value As String)
            Me.mRecipientFirstName = Value
        End Set
    End Property

    Public Property RecipientMiddleInitial() As String
        Get
            Return (Me.mRecipientMiddleInitial)
        End Get

        Set(ByVal Value As String)
            Me.mRecipientMiddleInitial = Value
        End Set
    End Property

    Public Property RecipientLastName() As String
        Get
            Return (Me.mRecipientLastName)
        End Get

        Set(ByVal Value As String)
            Me.mRecipientLastName = Value
        End Set
    End Property

    ''' <summary>
    ''' The four ids from FoodInstrumentId to FoodItemId are not filled by the shorter constructor,
    ''' and they stay at -1 when that one is used.
    ''' </summary>
    Public Property FoodInstrumentId() As Integer
        Get
            Return (Me.mFoodInstrumentId)
        End Get

        Set(ByVal Value As Integer)
            Me.mFoodInstrumentId = Value
        End Set
    End Property

    Public Property FoodInstrumentSetId() As Integer
        Get
            Return (Me.mFoodInstrumentSetId)
        End Get

        Set(ByVal Value As Integer)
            Me.mFoodInstrumentSetId = Value
        End Set
    End Property

    Public Property DistributionItemId() As Integer
        Get
            Return (Me.mDistributionItemId)
        End Get

        Set(ByVal Value As Integer)
            Me.mDistributionItemId = Value
        End Set
    End Property

    Public Property FoodItemId() As Integer
        Get
            Return (Me.mFoodItemId)
        End Get

        Set(ByVal Value As Integer)
            Me.mFoodItemId = Value
        End Set
    End Property

    Public Property FoodItemCategory() As String
        Get
            Return (Me.mFoodItemCategory)
        End Get

        Set(ByVal Value As String)
            Me.mFoodItemCategory = Value
        End Set
    End Property

    ''' <summary>
    ''' Each category and subcategory has a code and a name held apart. The shorter constructor
    ''' fills only the names, leaving the codes empty.
    ''' </summary>
    Public Property FoodItemCategoryName() As String
        Get
            Return (Me.mFoodItemCategoryName)
        End Get

        Set(ByVal Value As String)
            Me.mFoodItemCategoryName = Value
        End Set
    End Property

    Public Property FoodItemSubcategory() As String
        Get
            Return (Me.mFoodItemSubcategory)
        End Get

        Set(ByVal Value As String)
            Me.mFoodItemSubcategory = Value
        End Set
    End Property


    Public Property FoodItemSubcategoryName() As String
        Get
            Return (Me.mFoodItemSubcategoryName)
        End Get

        Set(ByVal Value As String)
            Me.mFoodItemSubcategoryName = Value
        End Set
    End Property

    Public Property FoodItemDescription() As String
        Get
            Return (Me.mFoodItemDescription)
        End Get

        Set(ByVal Value As String)
            Me.mFoodItemDescription = Value
        End Set
    End Property

    Public Property Upc() As String
        Get
            Return (Me.mUpc)
        End Get

        Set(ByVal Value As String)
            Me.mUpc = Value
        End Set
    End Property

    ''' <summary>
    ''' No relation between package size, quantity and the amounts is enforced; each is stored as
    ''' set.
    ''' </summary>
    Public Property UpcPackageSizeUnits() As Decimal
        Get
            Return (Me.mUpcPackageSizeUnits)
        End Get

        Set(ByVal Value As Decimal)
            Me.mUpcPackageSizeUnits = Value
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return (Me.mQuantity)
        End Get

        Set(ByVal Value As Decimal)
            Me.mQuantity = Value
        End Set
    End Property

    ''' <summary>
    ''' ClaimAmount and PaidAmount are separate values, and nothing here requires one to equal or
    ''' limit the other.
    ''' </summary>
    Public Property ClaimAmount() As Decimal
        Get
            Return (Me.mClaimAmount)
        End Get

        Set(ByVal Value As Decimal)
            Me.mClaimAmount = Value
        End Set
    End Property

    Public Property PaidAmount() As Decimal
        Get
            Return (Me.mPaidAmount)
        End Get

        Set(ByVal Value As Decimal)
            Me.mPaidAmount = Value
        End Set
    End Property

    ''' <summary>
    ''' The type is Int16, so a transaction type id must fit between -32768 and 32767, and an
    ''' Integer from a caller has to be converted to fit.
    ''' </summary>
    Public Property TransactionTypeId() As Int16
        Get
            Return (Me.mTransactionTypeId)
        End Get

        Set(ByVal Value As Int16)
            Me.mTransactionTypeId = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return (Me.mNote)
        End Get

        Set(ByVal Value As String)
            Me.mNote = Value
        End Set
    End Property

    ''' <summary>
    ''' Agency and service site each have an id and a name. The shorter constructor passes only the
    ''' names, so the ids stay String.Empty.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return (Me.mAgencyId)
        End Get

        Set(ByVal Value As String)
            Me.mAgencyId = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return (Me.mAgencyName)
        End Get

        Set(ByVal Value As String)
            Me.mAgencyName = Value
        End Set
    End Property

    ''' <summary>
    ''' ServiceSiteId is text like AgencyId, unlike the Int32 ids of the food instrument fields.
    ''' </summary>
    Public Property ServiceSiteId() As String
        Get
            Return (Me.mServiceSiteId)
        End Get

        Set(ByVal Value As String)
            Me.mServiceSiteId = Value
        End Set
    End Property

    Public Property ServiceSiteName() As String
        Get
            Return (Me.mServiceSiteName)
        End Get

        Set(ByVal Value As String)
            Me.mServiceSiteName = Value
        End Set
    End Property

    ''' <summary>
    ''' IssuanceNumber is filled only by the full constructor or by this setter.
    ''' </summary>
    Public Property IssuanceNumber() As Integer
        Get
            Return (Me.mIssuanceNumber)
        End Get

        Set(ByVal Value As Integer)
            Me.mIssuanceNumber = Value
        End Set
    End Property

    Public Property FoodInstrumentItemRedeemedId() As Integer
        Get
            Return (Me.mFoodInstrumentItemRedeemedId)
        End Get

        Set(ByVal Value As Integer)
            Me.mFoodInstrumentItemRedeemedId = Value
        End Set
    End Property

    ''' <summary>
    ''' The aggregated id is carried alongside FoodInstrumentItemRedeemedId, and the full
    ''' constructor is the only one that fills either.
    ''' </summary>
    Public Property FoodInstrumentItemRedeemed_AggregatedId() As Integer
        Get
            Return (Me.mFoodInstrumentItemRedeemed_AggregatedId)
        End Get

        Set(ByVal Value As Integer)
            Me.mFoodInstrumentItemRedeemed_AggregatedId = Value
        End Set
    End Property

    Public Property CreateUser() As String
        Get
            Return (Me.mCreateUser)
        End Get

        Set(ByVal Value As String)
            Me.mCreateUser = Value
        End Set
    End Property

    ''' <summary>
    ''' CreateDate stays DateTime.MinValue unless a constructor or this setter supplies a date.
    ''' </summary>
    Public Property CreateDate() As DateTime
        Get
            Return (Me.mCreateDate)
        End Get

        Set(ByVal Value As DateTime)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUser() As String
        Get
            Return (Me.mModifyUser)
        End Get

        Set(ByVal Value As String)
            Me.mModifyUser = Value
        End Set
    End Property

    ''' <summary>
    ''' ModifyUser and ModifyDate have no constructor parameter, so they keep their reset values
    ''' until these setters run.
    ''' </summary>
    Public Property ModifyDate() As DateTime
        Get
            Return (Me.mModifyDate)
        End Get

        Set(ByVal Value As DateTime)
            Me.mModifyDate = Value
        End Set
    End Property


#End Region

#Region " Public Instance Constructors "

    ''' <summary>
    ''' Takes 30 values, covering every field except ModifyUser and ModifyDate. Parameters are
    ''' positional. Their category order is code, name, subcategory code, subcategory name, which
    ''' differs from the field order above, so callers must follow this list.
    ''' </summary>
    Public Sub New(ByVal Id As Integer, ByVal StateWicId As String, ByVal RecipientFirstName As String, ByVal RecipientMiddleInitial As String, _
        ByVal RecipientLastName As String, ByVal FoodInstrumentId As Integer, ByVal FoodInstrumentSetId As Integer, _
        ByVal DistributionItemId As Integer, ByVal FoodItemId As Integer, ByVal FoodItemCategory As String, ByVal FoodItemCategoryName As String, ByVal FoodItemSubcategory As String, ByVal FoodItemSubcategoryName As String, _
        ByVal FoodItemDescription As String, ByVal Upc As String, ByVal UpcPackageSizeUnits As Decimal, ByVal Quantity As Decimal, _
        ByVal ClaimAmount As Decimal, ByVal PaidAmount As Decimal, ByVal TransactionTypeId As Int16, ByVal Note As String, ByVal AgencyId As String, _
        ByVal AgencyName As String, ByVal ServiceSiteId As String, ByVal ServiceSiteName As String, ByVal IssuanceNumber As Integer, ByVal FoodInstrumentItemRedeemedId As Integer, ByVal FoodInstrumentItemRedeemed_AggregatedId As Integer, _
        ByVal CreateUser As String, ByVal CreateDate As DateTime)
        ' Field initializers run after MyBase.New, so the assignments below overwrite the -1 and
        ' String.Empty defaults rather than being overwritten by them.
        MyBase.New()
        mId = Id
        mStateWicId = StateWicId
        mRecipientFirstName = RecipientFirstName
        mRecipientMiddleInitial = RecipientMiddleInitial
        mRecipientLastName = RecipientLastName
        mFoodInstrumentId = FoodInstrumentId
        mFoodInstrumentSetId = FoodInstrumentSetId
        mDistributionItemId = DistributionItemId
        mFoodItemId = FoodItemId
        mFoodItemCategory = FoodItemCategory
        mFoodItemCategoryName = FoodItemCategoryName
        mFoodItemSubcategory = FoodItemSubcategory
        mFoodItemSubcategoryName = FoodItemSubcategoryName
        mFoodItemDescription = FoodItemDescription
        mUpc = Upc
        mUpcPackageSizeUnits = UpcPackageSizeUnits
        mQuantity = Quantity
        mClaimAmount = ClaimAmount
        mPaidAmount = PaidAmount
        mTransactionTypeId = TransactionTypeId
        mNote = Note
        mAgencyId = AgencyId
        mAgencyName = AgencyName
        mServiceSiteId = ServiceSiteId
        mServiceSiteName = ServiceSiteName
        mIssuanceNumber = IssuanceNumber
        mFoodInstrumentItemRedeemedId = FoodInstrumentItemRedeemedId
        mFoodInstrumentItemRedeemed_AggregatedId = FoodInstrumentItemRedeemed_AggregatedId
        ' CreateUser and CreateDate are taken from the caller; no current time is filled in here.
        mCreateUser = CreateUser
        mCreateDate = CreateDate
    End Sub

    ''' <summary>
    ''' Takes 17 values: recipient, names, UPC, amounts and the create audit fields. The 15 fields
    ''' it skips keep their declared defaults; for example, FoodInstrumentId stays -1 and AgencyId
    ''' stays String.Empty.
    ''' </summary>
    Public Sub New(ByVal Id As Integer, ByVal StateWicId As String, ByVal RecipientFirstName As String, ByVal RecipientMiddleInitial As String, _
        ByVal RecipientLastName As String, ByVal FoodItemCategoryName As String, ByVal FoodItemSubcategoryName As String, _
        ByVal FoodItemDescription As String, ByVal Upc As String, ByVal UpcPackageSizeUnits As Decimal, ByVal Quantity As Decimal, _
        ByVal ClaimAmount As Decimal, ByVal PaidAmount As Decimal, _
        ByVal AgencyName As String, ByVal ServiceSiteName As String, _
        ByVal CreateUser As String, ByVal CreateDate As DateTime)
        MyBase.New()
        mId = Id
        mStateWicId = StateWicId
        mRecipientFirstName = RecipientFirstName
        mRecipientMiddleInitial = RecipientMiddleInitial
        mRecipientLastName = RecipientLastName
        mFoodItemCategoryName = FoodItemCategoryName
        mFoodItemSubcategoryName = FoodItemSubcategoryName
        mFoodItemDescription = FoodItemDescription
        ' Upc is kept as text, so leading zeros in a code survive.
        mUpc = Upc
        mUpcPackageSizeUnits = UpcPackageSizeUnits
        mQuantity = Quantity
        mClaimAmount = ClaimAmount
        mPaidAmount = PaidAmount
        mAgencyName = AgencyName
        mServiceSiteName = ServiceSiteName
        mCreateUser = CreateUser
        mCreateDate = CreateDate
    End Sub

    ''' <summary>
    ''' Only this constructor calls InitObject, so only objects built this way get the field map
    ''' that this class loads.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub


#End Region

#Region " Overridden Instance Methods "

    ''' <summary> 
    '''  No verification currently implemented. 
    ''' </summary> 
    Public Overrides Sub Verify()
        ' Rules recorded earlier are removed and none are added, so after Verify the object
        ' reports no broken rules.
        BrokenRules.Clear()
    End Sub

    Protected Overrides Sub InitObject()
        ' The base setup runs first, and the map assigned next replaces whatever it left in
        ' FieldMappings.
        MyBase.InitObject()
        Me.FieldMappings = ServiceSiteRedemptionMapping.GetMappings()
        ' FieldValues is loaded from the map just assigned, so the mapping call must stay before
        ' this line.
        FieldValues.Load(FieldMappings)
        ' Each of the 32 fields goes back to the value its declaration gives it, so an object
        ' reset here matches a freshly constructed one.
        Me.mId = -1
        Me.mStateWicId = String.Empty
        Me.mRecipientFirstName = String.Empty
        Me.mRecipientMiddleInitial = String.Empty
        Me.mRecipientLastName = String.Empty
        Me.mFoodInstrumentId = -1
        Me.mFoodInstrumentSetId = -1
        Me.mDistributionItemId = -1
        Me.mFoodItemId = -1
        Me.mFoodItemCategory = String.Empty
        Me.mFoodItemSubcategory = String.Empty
        Me.mFoodItemCategoryName = String.Empty
        Me.mFoodItemSubcategoryName = String.Empty
        Me.mFoodItemDescription = String.Empty
        Me.mUpc = String.Empty
        Me.mUpcPackageSizeUnits = -1
        Me.mQuantity = -1
        Me.mClaimAmount = -1
        Me.mPaidAmount = -1
        Me.mTransactionTypeId = -1
        Me.mNote = String.Empty
        Me.mAgencyId = String.Empty
        Me.mAgencyName = String.Empty
        Me.mServiceSiteId = String.Empty
        Me.mServiceSiteName = String.Empty
        Me.mIssuanceNumber = -1
        Me.mFoodInstrumentItemRedeemedId = -1
        Me.mFoodInstrumentItemRedeemed_AggregatedId = -1
        Me.mCreateUser = String.Empty
        Me.mCreateDate = DateTime.MinValue
        Me.mModifyUser = String.Empty
        Me.mModifyDate = DateTime.MinValue
    End Sub

#End Region

End Class
