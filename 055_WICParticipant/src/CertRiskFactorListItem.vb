' Holds one certification's risk factor list entry: a certification id, start, end and effective
' dates, a Date used as a sort value, and a nested RiskFactorListItems collection.
' CertRiskFactorListItems gives typed indexed access to a list of these entries. Unlike the other
' list items here, this class sets up no field mappings and loads no field values, so it carries
' data only through its property pairs.
Imports DRALENIA.BPDS

Public Class CertRiskFactorListItem
    Inherits BusinessObject

#Region "Fields"
    Private mCertificationId As Integer
    Private mStartDate As Date
    Private mEndDate As Date
    Private mEffectiveDate As Date
    ''' <summary>
    ''' SortValue is a Date, not a number, so ordering by it is chronological.
    ''' </summary>
    Private mSortValue As Date
    ''' <summary>
    ''' The setter stores the caller's collection reference as given and InitObject sets it to
    ''' Nothing, so readers must check for Nothing before enumerating it.
    ''' </summary>
    Private mRiskFactors As RiskFactorListItems
#End Region

#Region "Properties"

    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal value As Integer)
            mCertificationId = value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return mStartDate
        End Get
        Set(ByVal value As Date)
            mStartDate = value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return mEndDate
        End Get
        Set(ByVal value As Date)
            mEndDate = value
        End Set
    End Property

    Public Property RiskFactors() As RiskFactorListItems
        Get
            Return mRiskFactors
        End Get
        Set(ByVal value As RiskFactorListItems)
            mRiskFactors = value
        End Set
    End Property

    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal value As Date)
            mEffectiveDate = value
        End Set
    End Property

    Public Property SortValue() As Date
        Get
            Return mSortValue
        End Get
        Set(ByVal value As Date)
            mSortValue = value
        End Set
    End Property

#End Region

#Region " Methods "

#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

    ''' <summary>
    ''' Assigning Nothing gives each field its type default: 0 for the id, Date.MinValue for the
    ''' dates and Nothing for the collection.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mCertificationId = Nothing
        mStartDate = Nothing
        mEndDate = Nothing
        mEffectiveDate = Nothing
        mSortValue = Nothing
        mRiskFactors = Nothing
    End Sub

    ''' <summary>
    ''' Empty override, so no rule is enforced on any field.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class

Public Class CertRiskFactorListItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As CertRiskFactorListItem
        Get
            ' CType throws InvalidCastException if the stored element is not a
            ' CertRiskFactorListItem.
            Return CType(MyBase.Item(index), CertRiskFactorListItem)
        End Get
        Set(ByVal Value As CertRiskFactorListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
