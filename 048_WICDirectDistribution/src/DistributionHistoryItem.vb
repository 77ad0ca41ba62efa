' Holds one distribution history record as a business object: the brand or food item, the
' distribution date, a unit count, a distributed quantity, and unit and total prices. Each value
' sits in a private field behind a plain get/set property. The constructor runs InitObject, which
' sets every field to an empty string or zero.
Imports DRALENIA.BPDS

Public Class DistributionHistoryItem
    Inherits DRALENIA.BPDS.BusinessObject


#Region " Instance Public Properties "

#Region " Instance Public Properties - General "

    Private mBrandFoodItem As String
    Public Property BrandFoodItem() As String
        Get
            Return mBrandFoodItem
        End Get
        Set(ByVal value As String)
            mBrandFoodItem = value
        End Set
    End Property

    Private mDistributionDate As DateTime
    Public Property DistributionDate() As DateTime
        Get
            Return mDistributionDate
        End Get
        Set(ByVal value As DateTime)
            mDistributionDate = value
        End Set
    End Property

    ''' <summary>
    ''' Int16 caps Units at 32767; a larger value fails when assigned.
    ''' </summary>
    Private mUnits As Int16
    Public Property Units() As Int16
        Get
            Return mUnits
        End Get
        Set(ByVal value As Int16)
            mUnits = value
        End Set
    End Property

    Private mDistQty As Decimal
    Public Property DistQty() As Decimal
        Get
            Return mDistQty
        End Get
        Set(ByVal value As Decimal)
            mDistQty = value
        End Set
    End Property

    Private mUnitPrice As Decimal
    Public Property UnitPrice() As Decimal
        Get
            Return mUnitPrice
        End Get
        Set(ByVal value As Decimal)
            mUnitPrice = value
        End Set
    End Property

    ''' <summary>
    ''' TotalPrice is stored as given; no code here derives it from UnitPrice and Units or DistQty.
    ''' </summary>
    Private mTotalPrice As Decimal
    Public Property TotalPrice() As Decimal
        Get
            Return mTotalPrice
        End Get
        Set(ByVal value As Decimal)
            mTotalPrice = value
        End Set
    End Property
   

#End Region

#End Region


    Public Sub New()
        InitObject()
    End Sub
 
    Protected Sub InitObject()


        mBrandFoodItem = ""
        ' Nothing for a DateTime yields DateTime.MinValue, so an unset date reads as that value
        ' rather than null.
        mDistributionDate = Nothing
        mUnits = 0
        mUnitPrice = 0
        mTotalPrice = 0
        mDistQty = 0

    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
