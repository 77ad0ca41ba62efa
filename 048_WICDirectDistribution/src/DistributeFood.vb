' Holds one food line for direct distribution: a brand item and its detail, base category, unit
' count, unit and total price, serial number, and inventory and location ids. All of these are
' plain get/set properties with no checks. The constructor resets every field through InitObject,
' and Verify adds no validation.
Imports DRALENIA.BPDS

Public Class DistributeFood
    Inherits BusinessObject

#Region " private member variables "

    Private mBrandFoodItem As String
    Private mBaseFoodCategoryID As String
    ''' <summary>
    ''' Int16 holds values from -32768 to 32767, so assigning a larger count through a wider type
    ''' overflows at conversion.
    ''' </summary>
    Private mUnits As Int16
    Private mUnitPrice As Decimal
    ''' <summary>
    ''' Stored on its own and never derived. Setting Units to 3 and UnitPrice to 2.50 leaves
    ''' TotalPrice at 0 unless the caller sets 7.50.
    ''' </summary>
    Private mTotalPrice As Decimal
    Private mSerialNo As String
    Private mInventoryID As Integer
    Private mWICEquivalentPKGUnits As Decimal
    Private mBrandFoodItemDetail As String
    Private mInventoryLocationID As Integer

#End Region

#Region " public properties "

    Public Property BrandFoodItem() As String
        Get
            Return mBrandFoodItem
        End Get
        Set(ByVal Value As String)
            mBrandFoodItem = Value
        End Set
    End Property


    Public Property BaseFoodCategoryID() As String
        Get
            Return mBaseFoodCategoryID
        End Get
        Set(ByVal Value As String)
            mBaseFoodCategoryID = Value
        End Set
    End Property

    Public Property Units() As Int16
        Get
            Return mUnits
        End Get
        Set(ByVal Value As Int16)
            mUnits = Value
        End Set
    End Property

    Public Property UnitPrice() As Decimal
        Get
            Return mUnitPrice
        End Get
        Set(ByVal Value As Decimal)
            mUnitPrice = Value
        End Set
    End Property

    Public Property TotalPrice() As Decimal
        Get
            Return mTotalPrice
        End Get
        Set(ByVal Value As Decimal)
            mTotalPrice = Value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property InventoryID() As Integer
        Get
            Return mInventoryID
        End Get
        Set(ByVal Value As Integer)
            mInventoryID = Value
        End Set
    End Property

    Public Property InventoryLocationID() As Integer
        Get
            Return mInventoryLocationID
        End Get
        Set(ByVal Value As Integer)
            mInventoryLocationID = Value
        End Set
    End Property

    Public Property WICEquivalentPKGUnits() As Decimal
        Get
            Return mWICEquivalentPKGUnits
        End Get
        Set(ByVal Value As Decimal)
            mWICEquivalentPKGUnits = Value
        End Set
    End Property

    Public Property BrandFoodItemDetail() As String
        Get
            Return mBrandFoodItemDetail
        End Get
        Set(ByVal Value As String)
            mBrandFoodItemDetail = Value
        End Set
    End Property


#End Region


#Region " constructors "
    ''' <summary>
    ''' Calling InitObject means the string properties start as empty strings rather than Nothing.
    ''' </summary>
    Public Sub New()
        Me.InitObject()
    End Sub


#End Region

#Region " private methods "

    ''' <summary>
    ''' Protected, so a subclass can call it to reset an object to empty strings and zero numbers.
    ''' </summary>
    Protected Sub InitObject()
        mBrandFoodItem = ""
        mBaseFoodCategoryID = ""
        mSerialNo = ""
        mUnits = 0
        mUnitPrice = 0
        mTotalPrice = 0
        mInventoryID = 0
        mWICEquivalentPKGUnits = 0
        mInventoryLocationID = 0
        mBrandFoodItemDetail = ""
    End Sub


#End Region

#Region " public methods"
    ''' <summary>
    ''' The override is empty, so verifying a DistributeFood always succeeds whatever its field
    ''' values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
