' Holds one risk-factor association record as private fields exposed through get/set properties
' that store and return values with no checks or conversion. The Imports supplies
' RiskFactorAssociationMapping, which InitObject reads during construction. The constructor runs
' the base constructor, and then InitObject loads the field mappings into FieldValues and resets
' every field to its default. Verify is overridden empty, so validation through this type accepts
' any values. The creating and modifying user and date fields change only when a caller sets them;
' no code here stamps them.
Imports WIC.FoodInstruments.Mapping

''' <summary>
''' Food rule tying a food item to a risk factor, with its quantity limits. Marked Serializable, so
''' any field added must also be of a serializable type.
''' </summary>
<Serializable()> _
Public Class RiskFactorAssociation
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Instance Variables "
    ''' <summary>
    ''' Integer key of the food item; InitObject sets it to 0, and the setter accepts any Integer
    ''' including negatives.
    ''' </summary>
    Private mFoodItemID As Integer
    Private mRiskFactorID As String
    Private mWICSTATUS As String
    Private mAGECATEGORYID As String
    Private mBASEFOODCATEGORYID As String
    Private mBREASTFEEDINGAMOUNT As String
    Private mMultiples As String
    ''' <summary>
    ''' Rule text is stored as given; this class never parses or evaluates it.
    ''' </summary>
    Private mRiskFactorAssociationRule As String
    ''' <summary>
    ''' Quantities are Decimal, so fractional amounts are kept exactly.
    ''' </summary>
    Private mInitialQty As Decimal
    Private mMinQty As Decimal
    ''' <summary>
    ''' MaxFPIII, MaxRX, MaxQty and MaxQtyOnCheck are separate ceilings; nothing in this class
    ''' compares them with each other or with MinQty and InitialQty.
    ''' </summary>
    Private mMaxFPIII As Decimal
    Private mMaxRX As Decimal
    Private mMaxQty As Decimal
    Private mMaxQtyOnCheck As Decimal
    ''' <summary>
    ''' IncrementQty and RetailPkgQty are only stored; no code here checks that other quantities are
    ''' whole multiples of them, so a MaxQty of 5 with an IncrementQty of 2 is kept as is.
    ''' </summary>
    Private mIncrementQty As Decimal
    Private mRetailPkgQty As Decimal
    Private mDistribution As String
    Private mCREATEUSERID As String
    ''' <summary>
    ''' DateTime is a value type and cannot hold Nothing, so after InitObject this reads
    ''' DateTime.MinValue until a caller assigns a real date.
    ''' </summary>
    Private mCreateDate As DateTime
    Private mMODIFYUSERID As String
    Private mModifyDate As DateTime

#End Region

#Region " Public Instance Properties "
    ''' <summary>
    ''' Every property below is a plain pass-through to its field, so setting a string property to
    ''' Nothing replaces the empty-string default with Nothing.
    ''' </summary>
    Public Property FoodItemID() As Integer
        Get
            Return mFoodItemID
        End Get
        Set(ByVal Value As Integer)
            mFoodItemID = Value
        End Set
    End Property
    Public Property RiskFactorID() As String
        Get
            Return mRiskFactorID
        End Get
        Set(ByVal Value As String)
            mRiskFactorID = Value
        End Set
    End Property
    Public Property WICSTATUS() As String
        Get
            Return mWICSTATUS
        End Get
        Set(ByVal Value As String)
            mWICSTATUS = Value
        End Set
    End Property
    Public Property AGECATEGORYID() As String
        Get
            Return mAGECATEGORYID
        End Get
        Set(ByVal Value As String)
            mAGECATEGORYID = Value
        End Set
    End Property
    Public Property BREASTFEEDINGAMOUNT() As String
        Get
            Return mBREASTFEEDINGAMOUNT
        End Get
        Set(ByVal Value As String)
            mBREASTFEEDINGAMOUNT = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts any value, including an empty string or Nothing, so the default from
    ''' InitObject holds only until a caller overwrites it.
    ''' </summary>
    Public Property Multiples() As String
        Get
            Return mMultiples
        End Get
        Set(ByVal Value As String)
            mMultiples = Value
        End Set
    End Property
    Public Property RiskFactorAssociationRule() As String
        Get
            Return mRiskFactorAssociationRule
        End Get
        Set(ByVal Value As String)
            mRiskFactorAssociationRule = Value
        End Set
    End Property
    Public Property InitialQty() As Decimal
        Get
            Return mInitialQty
        End Get
        Set(ByVal Value As Decimal)
            mInitialQty = Value
        End Set
    End Property
    Public Property MinQty() As Decimal
        Get
            Return mMinQty
        End Get
        Set(ByVal Value As Decimal)
            mMinQty = Value
        End Set
    End Property
    Public Property MaxRX() As Decimal
        Get
            Return mMaxRX
        End Get
        Set(ByVal Value As Decimal)
            mMaxRX = Value
        End Set
    End Property
    Public Property MaxFPIII() As Decimal
        Get
            Return mMaxFPIII
        End Get
        Set(ByVal Value As Decimal)
            mMaxFPIII = Value
        End Set
    End Property
    Public Property MaxQty() As Decimal
        Get
            Return mMaxQty
        End Get
        Set(ByVal Value As Decimal)
            mMaxQty = Value
        End Set
    End Property
    Public Property MaxQtyOnCheck() As Decimal
        Get
            Return mMaxQtyOnCheck
        End Get
        Set(ByVal Value As Decimal)
            mMaxQtyOnCheck = Value
        End Set
    End Property
    Public Property IncrementQty() As Decimal
        Get
            Return mIncrementQty
        End Get
        Set(ByVal Value As Decimal)
            mIncrementQty = Value
        End Set
    End Property
    Public Property RetailPkgQty() As Decimal
        Get
            Return mRetailPkgQty
        End Get
        Set(ByVal Value As Decimal)
            mRetailPkgQty = Value
        End Set
    End Property
    Public Property Distribution() As String
        Get
            Return mDistribution
        End Get
        Set(ByVal Value As String)
            mDistribution = Value
        End Set
    End Property
    Public Property CREATEUSERID() As String
        Get
            Return mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            mCREATEUSERID = Value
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
    Public Property MODIFYUSERID() As String
        Get
            Return mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            mMODIFYUSERID = Value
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
#End Region

#Region " Public Instance Constructors "
    Public Sub New()
        MyBase.New()
        ' InitObject runs after the base constructor, so mappings and defaults are in place before
        ' the object is returned.
        InitObject()
    End Sub

#End Region

#Region " Overridden Instance Methods "
    ''' <summary>
    ''' Sets the mapping-derived field state and the defaults for a fresh object; calling it again
    ''' on a used object puts every field assigned here back to its default.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues.Load, which reads them.
        FieldMappings = RiskFactorAssociationMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' Each field is reset explicitly, so a repeat call clears values a caller set earlier, not
        ' only fields still at their type defaults.
        mFoodItemID = 0
        mRiskFactorID = ""
        mWICSTATUS = ""
        mAGECATEGORYID = ""
        mBASEFOODCATEGORYID = ""
        mBREASTFEEDINGAMOUNT = ""
        ' Multiples starts as "X" while the other text fields start empty, so a new association
        ' never has an empty Multiples.
        mMultiples = "X"
        mRiskFactorAssociationRule = ""
        ' All quantity limits start at zero; the 0.0 literals convert to Decimal zero.
        mInitialQty = 0.0
        mMinQty = 0.0
        mMaxQty = 0.0
        mMaxFPIII = 0.0
        mMaxRX = 0.0
        mMaxQtyOnCheck = 0.0
        mIncrementQty = 0.0
        mRetailPkgQty = 0.0
        mDistribution = ""
        ' CREATEUSERID and MODIFYUSERID start as empty strings and are filled only if a caller
        ' assigns them.
        mCREATEUSERID = ""
        ' Audit dates start at DateTime.MinValue, not the current date.
        mCreateDate = DateTime.MinValue
        mMODIFYUSERID = ""
        mModifyDate = DateTime.MinValue
    End Sub

    ''' <summary>
    ''' No checks are made, so any combination of quantities passes, including a MinQty above
    ''' MaxQty.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
