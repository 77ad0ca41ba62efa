' Holds one row of income guideline data: a fiscal year, a household size and four integer values
' named Poverty100, Poverty133, Poverty170 and Poverty185. The constructor runs InitObject, which
' attaches the mappings from Mapping.IncomeGuidelineListItemMapping, loads FieldValues and resets
' the fields. IncomeGuidelineListItems returns stored entries cast to this type.
Imports WIC.CaseloadMgmt.UtilityManager

Public Class IncomeGuidelineListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "

    ''' <summary>
    ''' FiscalYear is text, so it compares as a string rather than as a number.
    ''' </summary>
    Dim mFiscalYear As String
    ''' <summary>
    ''' These level names differ from the 100, 125, 175, 185 and 250 buckets of
    ''' IncomeEligibilityListItem; only 100 and 185 appear in both. As Integers they keep whole
    ''' numbers only.
    ''' </summary>
    Dim mHouseholdSize, mPoverty100, mPoverty133, mPoverty170, mPoverty185 As Integer

#End Region

#Region " Public Properties "

    Public Property FiscalYear() As String
        Get
            Return mFiscalYear
        End Get
        Set(ByVal Value As String)
            mFiscalYear = Value
        End Set
    End Property
    Public Property HouseholdSize() As Integer
        Get
            Return mHouseholdSize
        End Get
        Set(ByVal Value As Integer)
            mHouseholdSize = Value
        End Set
    End Property
    Public Property Poverty100() As Integer
        Get
            Return mPoverty100
        End Get
        Set(ByVal Value As Integer)
            mPoverty100 = Value
        End Set
    End Property
    Public Property Poverty133() As Integer
        Get
            Return mPoverty133
        End Get
        Set(ByVal Value As Integer)
            mPoverty133 = Value
        End Set
    End Property
    Public Property Poverty170() As Integer
        Get
            Return mPoverty170
        End Get
        Set(ByVal Value As Integer)
            mPoverty170 = Value
        End Set
    End Property
    Public Property Poverty185() As Integer
        Get
            Return mPoverty185
        End Get
        Set(ByVal Value As Integer)
            mPoverty185 = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Class Method Declarations "

    Protected Overrides Sub InitObject()

        'set mapping object
        Me.FieldMappings = Mapping.IncomeGuidelineListItemMapping.GetMappings

        ' This comes after the mapping assignment because it reads Me.FieldMappings. The resets
        ' that follow leave a fresh row with an empty year and zeros.
        FieldValues.Load(Me.FieldMappings)

        mFiscalYear = ""
        mHouseholdSize = 0
        mPoverty100 = 0
        mPoverty133 = 0
        mPoverty170 = 0
        mPoverty185 = 0
    End Sub

#End Region

#Region " Public Methods "

    'implements the abstract method of the base definition
    Public Overrides Sub Verify()
    End Sub


#End Region


End Class

Public Class IncomeGuidelineListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Methods "

    Public Overloads ReadOnly Property Item(ByVal index As Integer) As IncomeGuidelineListItem
        Get
            ' CType throws InvalidCastException if the stored entry is not an
            ' IncomeGuidelineListItem.
            Return CType(MyBase.Item(index), IncomeGuidelineListItem)
        End Get
    End Property

#End Region

End Class
