' Holds one row of quantity limits for a food item, keyed by WIC status, age category,
' breastfeeding amount and multiples, with a distribution value, an active flag and audit user ids
' and dates. Creating an instance runs InitObject. InitObject first binds the field mappings from
' FoodItemLimitsMapping, then loads FieldValues from them, and only then sets every private field
' to its default. FoodLimit has a constructor that copies the limit values and active flag out of
' an instance of this class, so changes made here after that copy are not seen by the FoodLimit.
Imports DRALENIA.BPDS.Base
Imports WIC.FoodInstruments.Mapping


''' <summary>
''' This class is used to describe Food Item Limit.
''' </summary>
''' <remarks>Food can have different limit based on a different combination
'''          of WIC status and age category and Breastfeeding Amount.
'''          For example, C and G / N and  P / Y  and Y/N has a set of limit
'''          which allowed for this food.
''' </remarks>

<Serializable()> _
Public Class FoodItemLimit
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Integer id with no nullable form; InitObject sets it to 0, which callers see until a real id
    ''' is assigned.
    ''' </summary>
    Private mFoodItemID As Integer
    Public Property FoodItemID() As Integer
        Get
            Return mFoodItemID
        End Get
        Set(ByVal Value As Integer)
            mFoodItemID = Value
        End Set
    End Property
    Private mWICSTATUS As String
    Public Property WICSTATUS() As String
        Get
            Return mWICSTATUS
        End Get
        Set(ByVal Value As String)
            mWICSTATUS = Value
        End Set
    End Property
    Private mAGECATEGORYID As String
    Public Property AGECATEGORYID() As String
        Get
            Return mAGECATEGORYID
        End Get
        Set(ByVal Value As String)
            mAGECATEGORYID = Value
        End Set
    End Property
    Private mBREASTFEEDINGAMOUNT As String
    Public Property BREASTFEEDINGAMOUNT() As String
        Get
            Return mBREASTFEEDINGAMOUNT
        End Get
        Set(ByVal Value As String)
            mBREASTFEEDINGAMOUNT = Value
        End Set
    End Property
    Private mMultiples As String
    Public Property Multiples() As String
        Get
            Return mMultiples
        End Get
        Set(ByVal Value As String)
            mMultiples = Value
        End Set
    End Property
    ''' <summary>
    ''' All quantity limits are Decimal, so fractional amounts such as 1.5 keep their exact value;
    ''' InitObject sets each of them to 0.
    ''' </summary>
    Private mInitialQty As Decimal
    Public Property InitialQty() As Decimal
        Get
            Return mInitialQty
        End Get
        Set(ByVal Value As Decimal)
            mInitialQty = Value
        End Set
    End Property
    Private mMinQty As Decimal
    Public Property MinQty() As Decimal
        Get
            Return mMinQty
        End Get
        Set(ByVal Value As Decimal)
            mMinQty = Value
        End Set
    End Property
    Private mMaxQty As Decimal
    Public Property MaxQty() As Decimal
        Get
            Return mMaxQty
        End Get
        Set(ByVal Value As Decimal)
            mMaxQty = Value
        End Set
    End Property
    Private mMaxRX As Decimal
    Public Property MaxRX() As Decimal
        Get
            Return mMaxRX
        End Get
        Set(ByVal Value As Decimal)
            mMaxRX = Value
        End Set
    End Property
    'we add MaxFPIII for VB 44410
    Private mMaxFPIII As Decimal
    ''' <summary>
    ''' Copied into FoodLimit along with the other maximums by FoodLimit's FoodItemLimit
    ''' constructor.
    ''' </summary>
    Public Property MaxFPIII() As Decimal
        Get
            Return mMaxFPIII
        End Get
        Set(ByVal Value As Decimal)
            mMaxFPIII = Value
        End Set
    End Property
    'VB 53822
    Private mMaxQtyOnCheck As Decimal
    Public Property MaxQtyOnCheck() As Decimal
        Get
            Return mMaxQtyOnCheck
        End Get
        Set(ByVal Value As Decimal)
            mMaxQtyOnCheck = Value
        End Set
    End Property
    Private mIncrementQty As Decimal
    Public Property IncrementQty() As Decimal
        Get
            Return mIncrementQty
        End Get
        Set(ByVal Value As Decimal)
            mIncrementQty = Value
        End Set
    End Property
    Private mRetailPkgQty As Decimal
    Public Property RetailPkgQty() As Decimal
        Get
            Return mRetailPkgQty
        End Get
        Set(ByVal Value As Decimal)
            mRetailPkgQty = Value
        End Set
    End Property
    Private mDistribution As String
    Public Property Distribution() As String
        Get
            Return mDistribution
        End Get
        Set(ByVal Value As String)
            mDistribution = Value
        End Set
    End Property
    ''' <summary>
    ''' A new limit is active by default, since InitObject sets this to True while every numeric
    ''' field starts at 0.
    ''' </summary>
    Private mIsActive As Boolean
    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property
    Private mCREATEUSERID As String
    Public Property CREATEUSERID() As String
        Get
            Return mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            mCREATEUSERID = Value
        End Set
    End Property
    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Private mMODIFYUSERID As String
    Public Property MODIFYUSERID() As String
        Get
            Return mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            mMODIFYUSERID = Value
        End Set
    End Property
    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The constructor does nothing but call InitObject, so all defaults come from there.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub
    ''' <summary>
    ''' Assigns FieldMappings before calling FieldValues.Load, because Load is passed that mapping
    ''' set; the private fields are reset afterward, so the defaults below hold once the constructor
    ''' returns.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = FoodItemLimitsMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mFoodItemID = 0

        mWICSTATUS = ""
        mAGECATEGORYID = ""
        mBREASTFEEDINGAMOUNT = ""
        ' Multiples is the only string field not defaulted to an empty string; a new limit carries
        ' "X" until a caller sets another value.
        mMultiples = "X"
        mInitialQty = 0
        mMinQty = 0
        mMaxQty = 0
        mMaxRX = 0
        mMaxFPIII = 0
        mMaxQtyOnCheck = 0
        mIncrementQty = 0
        mRetailPkgQty = 0
        mDistribution = ""
        mIsActive = True
        mCREATEUSERID = ""
        ' Dates begin at Date.MinValue rather than Nothing, since Date is a value type; compare
        ' against Date.MinValue to tell whether a date was assigned.
        mCreateDate = Date.MinValue
        mMODIFYUSERID = ""
        mModifyDate = Date.MinValue
    End Sub
    Public Overrides Sub Verify()
    End Sub
End Class
