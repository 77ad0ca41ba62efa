''' <summary>
''' Holds one combination maximum record that pairs two base food categories, BaseFoodCategoryId and
''' BaseFoodCategoryIdTwo, for a WIC status code, age category and breastfeeding amount. It also
''' carries initial, maximum and enhanced maximum combined units, a unit of measure, and create and
''' modify audit fields. The constructor runs InitObject, which loads the
''' BaseFoodCombinationMaximumMapping field mappings into FieldValues and then sets every string to
''' empty, every unit total to 0 and both dates to Nothing, which for a DateTime is Date.MinValue.
''' The properties only store and return their fields, and Verify is empty, so nothing ties the unit
''' amounts to one another.
''' </summary>
Public Class BaseFoodCombinationMaximum
    Inherits DRALENIA.BPDS.BusinessObject

    Private mWicStatusCode As String
    Private mAgeCategoryId As String
    Private mAmountBreastfeeding As String
    Private mBaseFoodCategoryId As String
    Private mBaseFoodCategoryIdTwo As String
    Private mDescription As String
    Private mInitialCombinedUnits As Decimal
    Private mMaximumCombinedUnits As Decimal
    Private mMaximumCombinedUnitsEnhanced As Decimal
    Private mUnitOfMeasure As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property WicStatusCode() As String
        Get
            Return (mWicStatusCode)
        End Get

        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set

    End Property

    Public Property AgeCategoryId() As String
        Get
            Return (mAgeCategoryId)
        End Get

        Set(ByVal Value As String)
            mAgeCategoryId = Value
        End Set

    End Property

    Public Property AmountBreastfeeding() As String
        Get
            Return (mAmountBreastfeeding)
        End Get

        Set(ByVal Value As String)
            mAmountBreastfeeding = Value
        End Set

    End Property

    Public Property BaseFoodCategoryId() As String
        Get
            Return (mBaseFoodCategoryId)
        End Get

        Set(ByVal Value As String)
            mBaseFoodCategoryId = Value
        End Set

    End Property

    Public Property BaseFoodCategoryIdTwo() As String
        Get
            Return (mBaseFoodCategoryIdTwo)
        End Get

        Set(ByVal Value As String)
            mBaseFoodCategoryIdTwo = Value
        End Set

    End Property

    Public Property Description() As String
        Get
            Return (mDescription)
        End Get

        Set(ByVal Value As String)
            mDescription = Value
        End Set

    End Property

    Public Property InitialCombinedUnits() As Decimal
        Get
            Return (mInitialCombinedUnits)
        End Get

        Set(ByVal Value As Decimal)
            mInitialCombinedUnits = Value
        End Set

    End Property

    Public Property MaximumCombinedUnits() As Decimal
        Get
            Return (mMaximumCombinedUnits)
        End Get

        Set(ByVal Value As Decimal)
            mMaximumCombinedUnits = Value
        End Set

    End Property

    Public Property MaximumCombinedUnitsEnhanced() As Decimal
        Get
            Return (mMaximumCombinedUnitsEnhanced)
        End Get

        Set(ByVal Value As Decimal)
            mMaximumCombinedUnitsEnhanced = Value
        End Set

    End Property

    Public Property UnitOfMeasure() As String
        Get
            Return (mUnitOfMeasure)
        End Get

        Set(ByVal Value As String)
            mUnitOfMeasure = Value
        End Set

    End Property

    Public Property CreateUserId() As String
        Get
            Return (mCreateUserId)
        End Get

        Set(ByVal Value As String)
            mCreateUserId = Value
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

    Public Property ModifyUserId() As String
        Get
            Return (mModifyUserId)
        End Get

        Set(ByVal Value As String)
            mModifyUserId = Value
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
        FieldMappings = WIC.FoodInstruments.Mapping.BaseFoodCombinationMaximumMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mWicStatusCode = ""
        mAgeCategoryId = ""
        mAmountBreastfeeding = ""
        mBaseFoodCategoryId = ""
        mBaseFoodCategoryIdTwo = ""
        mDescription = ""
        mInitialCombinedUnits = 0
        mMaximumCombinedUnits = 0
        mMaximumCombinedUnitsEnhanced = 0
        mUnitOfMeasure = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()
    End Sub
End Class
