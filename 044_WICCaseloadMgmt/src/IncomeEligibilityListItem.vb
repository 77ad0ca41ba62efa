' Holds one row of an income eligibility listing. It covers agency, service site, WIC status and
' substatus, race and ethnicity, income type and priority, each as a code with a matching
' description. It also has six integer counts under poverty-level names from 100 up to above 250.
' The constructor runs InitObject, which attaches the mappings from
' Mapping.IncomeEligibilityListItemMapping and loads FieldValues from them. It then resets all
' fourteen strings to String.Empty and all six counts to zero. Properties are plain get/set pairs
' and Verify checks nothing, so the counts are never compared or summed here.
' IncomeEligibilityListItems returns stored entries cast to this type.
Imports WIC.CaseloadMgmt.UtilityManager

Public Class IncomeEligibilityListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Codes and descriptions are kept as separate fields, so changing a code does not update its
    ''' description.
    ''' </summary>
    Dim mAgencyId, mAgencyDesc, mServiceSiteId, mServiceSiteDesc As String
    Dim mWicStatus, mWicStatusDesc As String
    ''' <summary>
    ''' The description field is spelled RaceEthenicDesc, unlike RaceEthnic, and its property uses
    ''' the same spelling.
    ''' </summary>
    Dim mRaceEthnic, mRaceEthenicDesc, mIncomeType, mIncomeTypeDesc As String
    Dim mWicSubStatus, mWicSubStatusDesc As String
    ''' <summary>
    ''' Priority is a String, not a number, so values sort as text: "10" comes before "2".
    ''' </summary>
    Dim mPriorityDesc As String
    Dim mPriority As String
    ''' <summary>
    ''' These are six separate count buckets, Poverty100 to Poverty250 plus PovertyAbove250. Nothing
    ''' here makes them add up to any total.
    ''' </summary>
    Dim mPoverty100, mPoverty125, mPoverty175, mPoverty185, mPoverty250, mPovertyAbove250 As Integer
#End Region

#Region " Public Properties "

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property AgencyDesc() As String
        Get
            Return mAgencyDesc
        End Get
        Set(ByVal Value As String)
            mAgencyDesc = Value
        End Set
    End Property
    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property
    Public Property ServiceSiteDesc() As String
        Get
            Return mServiceSiteDesc
        End Get
        Set(ByVal Value As String)
            mServiceSiteDesc = Value
        End Set
    End Property
    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property
    Public Property WicStatusDesc() As String
        Get
            Return mWicStatusDesc
        End Get
        Set(ByVal Value As String)
            mWicStatusDesc = Value
        End Set
    End Property
    Public Property RaceEthnic() As String
        Get
            Return mRaceEthnic
        End Get
        Set(ByVal Value As String)
            mRaceEthnic = Value
        End Set
    End Property
    Public Property RaceEthenicDesc() As String
        Get
            Return mRaceEthenicDesc
        End Get
        Set(ByVal Value As String)
            mRaceEthenicDesc = Value
        End Set
    End Property
    Public Property IncomeType() As String
        Get
            Return mIncomeType
        End Get
        Set(ByVal Value As String)
            mIncomeType = Value
        End Set
    End Property
    Public Property IncomeTypeDesc() As String
        Get
            Return mIncomeTypeDesc
        End Get
        Set(ByVal Value As String)
            mIncomeTypeDesc = Value
        End Set
    End Property
    Public Property WicSubStatus() As String
        Get
            Return mWicSubStatus
        End Get
        Set(ByVal Value As String)
            mWicSubStatus = Value
        End Set
    End Property
    Public Property WicSubStatusDesc() As String
        Get
            Return mWicSubStatusDesc
        End Get
        Set(ByVal Value As String)
            mWicSubStatusDesc = Value
        End Set
    End Property
    Public Property PriorityDesc() As String
        Get
            Return mPriorityDesc
        End Get
        Set(ByVal Value As String)
            mPriorityDesc = Value
        End Set
    End Property
    Public Property Priority() As String
        Get
            Return mPriority
        End Get
        Set(ByVal Value As String)
            mPriority = Value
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
    Public Property Poverty125() As Integer
        Get
            Return mPoverty125
        End Get
        Set(ByVal Value As Integer)
            mPoverty125 = Value
        End Set
    End Property
    Public Property Poverty175() As Integer
        Get
            Return mPoverty175
        End Get
        Set(ByVal Value As Integer)
            mPoverty175 = Value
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
    Public Property Poverty250() As Integer
        Get
            Return mPoverty250
        End Get
        Set(ByVal Value As Integer)
            mPoverty250 = Value
        End Set
    End Property
    Public Property PovertyAbove250() As Integer
        Get
            Return mPovertyAbove250
        End Get
        Set(ByVal Value As Integer)
            mPovertyAbove250 = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
        ' Runs the override below, so a new item already has its mappings and reset fields.
        InitObject()
    End Sub

#End Region

#Region " Class Method Declarations "

    Protected Overrides Sub InitObject()
        ' This is set before the load, since FieldValues.Load reads Me.FieldMappings.
        Me.FieldMappings = Mapping.IncomeEligibilityListItemMapping.GetMappings

        FieldValues.Load(Me.FieldMappings)

        ' String.Empty is the same value as the "" used by the other list items. The resets come
        ' in a different order from the declarations but cover every field.
        mAgencyId = String.Empty
        mAgencyDesc = String.Empty
        mServiceSiteId = String.Empty
        mServiceSiteDesc = String.Empty
        mWicStatus = String.Empty
        mWicStatusDesc = String.Empty
        mWicSubStatus = String.Empty
        mWicSubStatusDesc = String.Empty
        mRaceEthenicDesc = String.Empty
        mRaceEthnic = String.Empty
        mPriority = String.Empty
        mPriorityDesc = String.Empty
        mIncomeType = String.Empty
        mIncomeTypeDesc = String.Empty
        mPoverty100 = 0
        mPoverty125 = 0
        mPoverty175 = 0
        mPoverty185 = 0
        mPoverty250 = 0
        mPovertyAbove250 = 0

    End Sub

#End Region

#Region " Public Methods "

    'implements the abstract method of the base definition
    Public Overrides Sub Verify()
    End Sub


#End Region


End Class

Public Class IncomeEligibilityListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Methods "

    Public Overloads ReadOnly Property Item(ByVal index As Integer) As IncomeEligibilityListItem
        Get
            ' CType throws InvalidCastException if the stored entry is not an
            ' IncomeEligibilityListItem.
            Return CType(MyBase.Item(index), IncomeEligibilityListItem)
        End Get
    End Property

#End Region

End Class
