''' <summary>
''' Holds a standalone copy of one set of quantity limits, the distribution value and the active
''' flag, taken either from a FoodItemLimit or from a BaseFoodCategoryLimit, so the same fields can
''' be read whichever of the two supplied them. There is no parameterless constructor, so every
''' instance must be built from one of those sources, and passing Nothing fails on the first
''' property read. Values are copied once at construction, so later changes to the source object are
''' not reflected here, and the setters change only this copy. From a BaseFoodCategoryLimit the
''' Active value is converted to Boolean with CType.
''' </summary>
Public Class FoodLimit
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
    Private mIsActive As Boolean
    Public Sub New(ByVal fil As FoodItemLimit)
        mInitialQty = fil.InitialQty
        mMinQty = fil.MinQty
        mMaxQty = fil.MaxQty
        mMaxRX = fil.MaxRX
        mMaxFPIII = fil.MaxFPIII
        mMaxQtyOnCheck = fil.MaxQtyOnCheck
        mIncrementQty = fil.IncrementQty
        mRetailPkgQty = fil.RetailPkgQty
        mDistribution = fil.Distribution
        mIsActive = fil.IsActive

    End Sub
    Public Sub New(ByVal bfcl As BaseFoodCategoryLimit)
        mInitialQty = bfcl.InitialQty
        mMinQty = bfcl.MinQty
        mMaxQty = bfcl.MaxQty
        mMaxRX = bfcl.MaxRX
        mMaxFPIII = bfcl.MaxFPIII
        mMaxQtyOnCheck = bfcl.MaxQtyOnCheck
        mIncrementQty = bfcl.IncrementQty
        mRetailPkgQty = bfcl.RetailPkgQty
        mDistribution = bfcl.Distribution
        mIsActive = CType(bfcl.Active, Boolean)
    End Sub
End Class
