Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Data
Imports WIC.CaseloadMgmt.Mapping

''' <summary>
''' One estimate of eligible people for an agency, service site and county. It holds census,
''' state, other tribe and state agency eligible counts, an estimated unserved count and
''' percent, and audit fields.
''' </summary>
Public Class EligibleEstimate

    Inherits BusinessObject


#Region " Member Variables "
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mCountyCode As String
    ''' <summary>
    ''' EstimateDate is a String, not a DateTime. It starts as "" and is never parsed in this
    ''' class, so any format check is left to callers.
    ''' </summary>
    Private mEstimateDate As String
    Private mCensusEligible As Integer
    Private mStateEligible As Integer
    Private mOtherTribeEligible As Integer
    Private mStateAgencyEligible As Integer
    ''' <summary>
    ''' No property derives the unserved count or percent from the eligible counts; both keep
    ''' exactly what was assigned. The percent is a Decimal, so a value such as 12.5 is stored
    ''' without binary rounding error.
    ''' </summary>
    Private mEstimatedUnservedEligibles As Integer
    Private mEstimatedUnservedPercent As Decimal
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region " Public Properties "

    Public Property AgencyId() As String
        Get
            ' Return the value of the property
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mAgencyId = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            ' Return the value of the property
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mServiceSiteId = Value
        End Set
    End Property

    Public Property CountyCode() As String
        Get
            ' Return the value of the property
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mCountyCode = Value
        End Set
    End Property

    Public Property EstimateDate() As String
        Get
            ' Return the value of the property
            Return mEstimateDate
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mEstimateDate = Value
        End Set
    End Property

    Public Property CensusEligible() As Integer
        Get
            ' Return the value of the property
            Return mCensusEligible
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mCensusEligible = Value
        End Set
    End Property

    Public Property StateEligible() As Integer
        Get
            ' Return the value of the property
            Return mStateEligible
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mStateEligible = Value
        End Set
    End Property

    Public Property OtherTribeEligible() As Integer
        Get
            ' Return the value of the property
            Return mOtherTribeEligible
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mOtherTribeEligible = Value
        End Set
    End Property

    Public Property StateAgencyEligible() As Integer
        Get
            ' Return the value of the property
            Return mStateAgencyEligible
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mStateAgencyEligible = Value
        End Set
    End Property

    Public Property EstimatedUnservedEligibles() As Integer
        Get
            ' Return the value of the property
            Return mEstimatedUnservedEligibles
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mEstimatedUnservedEligibles = Value
        End Set
    End Property

    Public Property EstimatedUnservedPercent() As Decimal
        Get
            ' Return the value of the property
            Return mEstimatedUnservedPercent
        End Get
        Set(ByVal Value As Decimal)
            ' Set the value of the property
            mEstimatedUnservedPercent = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            ' Return the value of the property
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            ' Return the value of the property
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            ' Set the value of the property
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            ' Return the value of the property
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            ' Return the value of the property
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            ' Set the value of the property
            mModifyDate = Value
        End Set
    End Property


#End Region

#Region " Construction / Destruction "

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, because Load reads the mappings
    ''' just set.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        MyBase.FieldMappings = EligibleEstimateMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        'Need to update these as needed when there are changes to the class
        mAgencyId = ""
        mServiceSiteId = ""
        mCountyCode = ""
        mEstimateDate = ""
        ' The counts default to 0, so an unset estimate cannot be told apart from a real zero.
        mCensusEligible = 0
        mStateEligible = 0
        mOtherTribeEligible = 0
        mStateAgencyEligible = 0
        mEstimatedUnservedEligibles = 0
        mEstimatedUnservedPercent = 0
        mCreateUserId = ""
        ' Nothing assigned to a DateTime gives DateTime.MinValue.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing


    End Sub

    ''' <summary>
    ''' No checks run, so negative counts or a percent outside any range are accepted.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub

#End Region


End Class

Public Class EligibleEstimates
    Inherits BusinessObjectCollection


#Region " Construction / Destruction "

    Public Sub New()

    End Sub

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' This is Shadows, not Overrides, so a BusinessObjectCollection reference returns the
    ''' untyped item. DirectCast throws InvalidCastException if the stored object is not an
    ''' EligibleEstimate.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As EligibleEstimate
        Get
            Return DirectCast(MyBase.Item(index), EligibleEstimate)
        End Get
    End Property
#End Region

#Region " Methods "

#End Region

End Class
