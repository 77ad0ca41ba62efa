' Holds one base food category limit row. It is keyed by WIC status, age category, base food
' category and breastfeeding amount, and carries quantity limits, multiples, distribution and
' active flags, and audit fields. The constructor runs InitObject, which loads the
' BaseFoodCategoryLimitsMapping field mappings into FieldValues and then sets defaults on every
' field. The properties store and return their values without checks, and Verify does nothing, so
' no relation between the minimum, maximum and increment quantities is enforced here.
Imports DRALENIA.BPDS.Base

''' <summary>
''' Lets instances be serialized by .NET formatters. This works only if the inherited business
''' object types are serializable too.
''' </summary>
<Serializable()> _
Public Class BaseFoodCategoryLimit
    Inherits DRALENIA.BPDS.BusinessObject

    Private mWICSTATUS As String
    Private mAGECATEGORYID As String
    Private mBASEFOODCATEGORYID As String
    Private mBREASTFEEDINGAMOUNT As String
    ''' <summary>
    ''' Stored as text rather than a number. InitObject defaults it to "X".
    ''' </summary>
    Private mMultiples As String
    Private mInitialQty As Decimal
    Private mMinQty As Decimal
    Private mMaxQty As Decimal
    Private mMaxRX As Decimal
    Private mMaxFPIII As Decimal
    Private mMaxQtyOnCheck As Decimal
    Private mIncrementQty As Decimal
    Private mRetailPkgQty As Decimal
    ''' <summary>
    ''' Distribution and Active are strings, so numeric or Boolean defaults assigned in InitObject
    ''' end up stored as their text form.
    ''' </summary>
    Private mDistribution As String
    Private mActive As String
    Private mCREATEUSERID As String
    Private mCreateDate As DateTime
    Private mMODIFYUSERID As String
    Private mModifyDate As DateTime

    Public Property WICSTATUS() As String
        Get
            Return (mWICSTATUS)
        End Get

        Set(ByVal Value As String)
            mWICSTATUS = Value
        End Set

    End Property

    Public Property AGECATEGORYID() As String
        Get
            Return (mAGECATEGORYID)
        End Get

        Set(ByVal Value As String)
            mAGECATEGORYID = Value
        End Set

    End Property

    Public Property BASEFOODCATEGORYID() As String
        Get
            Return (mBASEFOODCATEGORYID)
        End Get

        Set(ByVal Value As String)
            mBASEFOODCATEGORYID = Value
        End Set

    End Property

    Public Property BREASTFEEDINGAMOUNT() As String
        Get
            Return (mBREASTFEEDINGAMOUNT)
        End Get

        Set(ByVal Value As String)
            mBREASTFEEDINGAMOUNT = Value
        End Set

    End Property

    Public Property Multiples() As String
        Get
            Return (mMultiples)
        End Get

        Set(ByVal Value As String)
            mMultiples = Value
        End Set

    End Property

    Public Property InitialQty() As Decimal
        Get
            Return (mInitialQty)
        End Get

        Set(ByVal Value As Decimal)
            mInitialQty = Value
        End Set

    End Property

    Public Property MinQty() As Decimal
        Get
            Return (mMinQty)
        End Get

        Set(ByVal Value As Decimal)
            mMinQty = Value
        End Set

    End Property

    Public Property MaxQty() As Decimal
        Get
            Return (mMaxQty)
        End Get

        Set(ByVal Value As Decimal)
            mMaxQty = Value
        End Set

    End Property

    Public Property MaxRX() As Decimal
        Get
            Return (mMaxRX)
        End Get

        Set(ByVal Value As Decimal)
            mMaxRX = Value
        End Set

    End Property

    Public Property MaxFPIII() As Decimal
        Get
            Return (mMaxFPIII)
        End Get

        Set(ByVal Value As Decimal)
            mMaxFPIII = Value
        End Set

    End Property

    Public Property MaxQtyOnCheck() As Decimal
        Get
            Return (mMaxQtyOnCheck)
        End Get

        Set(ByVal Value As Decimal)
            mMaxQtyOnCheck = Value
        End Set

    End Property

    Public Property IncrementQty() As Decimal
        Get
            Return (mIncrementQty)
        End Get

        Set(ByVal Value As Decimal)
            mIncrementQty = Value
        End Set

    End Property


    Public Property RetailPkgQty() As Decimal
        Get
            Return (mRetailPkgQty)
        End Get

        Set(ByVal Value As Decimal)
            mRetailPkgQty = Value
        End Set

    End Property

    Public Property Distribution() As String
        Get
            Return (mDistribution)
        End Get

        Set(ByVal Value As String)
            mDistribution = Value
        End Set

    End Property

    Public Property Active() As String
        Get
            Return (mActive)
        End Get

        Set(ByVal Value As String)
            mActive = Value
        End Set

    End Property

    Public Property CREATEUSERID() As String
        Get
            Return (mCREATEUSERID)
        End Get

        Set(ByVal Value As String)
            mCREATEUSERID = Value
        End Set

    End Property

    Public Property CreateDate() As DateTime
        Get
            Return (mCreateDate)
        End Get

        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set

    End Property

    Public Property MODIFYUSERID() As String
        Get
            Return (mMODIFYUSERID)
        End Get

        Set(ByVal Value As String)
            mMODIFYUSERID = Value
        End Set

    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return (mModifyDate)
        End Get

        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set

    End Property

    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings have to be loaded into FieldValues before the fields are set, because the
        ' defaults below are applied after them.
        FieldMappings = WIC.FoodInstruments.Mapping.BaseFoodCategoryLimitsMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mWICSTATUS = ""
        mAGECATEGORYID = ""
        mBASEFOODCATEGORYID = ""
        mBREASTFEEDINGAMOUNT = ""
        ' Unlike the other text fields, this one starts as "X" instead of an empty string.
        mMultiples = "X"
        mInitialQty = 0
        mMinQty = 0
        mMaxQty = 0
        mMaxRX = 0
        mMaxFPIII = 0
        mMaxQtyOnCheck = 0
        mIncrementQty = 0
        mRetailPkgQty = 0
        ' Assigning the number 0 to this String field stores the text "0".
        mDistribution = 0
        ' Assigning True to this String field stores the text "True".
        mActive = True
        mCREATEUSERID = ""
        ' Nothing assigned to a DateTime gives Date.MinValue, so both audit dates start at the
        ' earliest possible date.
        mCreateDate = Nothing
        mMODIFYUSERID = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' Performs no validation on the limit values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
