' Holds one row of food instrument redemption reporting. The row covers a fiscal period, the
' grantee, agency and service site, the participant and the instrument's serial number, what was
' paid and when, the participant's status and priority, and the window in which the instrument
' could be used. Three grouping fields hold aggregated values alongside the per-row data.
' InitObject runs the base initialization, assigns this type's field mappings and resets the
' per-row fields to empty values. The properties only read and write their backing fields, and
' Verify adds no rules, so values can be set in any order.
Imports DRALENIA.BPDS.Base.DescriptionAttribute
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.enums

Public Class FoodInstrumentFiscalRedemption
    Inherits DRALENIA.BPDS.BusinessObject


#Region "Fields"
    ''' <summary>
    ''' Fiscal period parts are plain integers with no range check; zero means unset after
    ''' InitObject.
    ''' </summary>
    Private mFiscalYear As Integer
    Private mFiscalQuarter As Integer
    Private mFiscalMonth As Integer
    Private mGranteeId As String
    Private mGranteeName As String
    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    Private mStateWicId As String
    Private mSerialNumber As String
    ''' <summary>
    ''' Date.MinValue stands for no paid date, as set in InitObject.
    ''' </summary>
    Private mPaidDate As Date
    ''' <summary>
    ''' The per-row amount is Decimal, while the grouped total further down is a Double.
    ''' </summary>
    Private mPaidAmount As Decimal
    Private mWicStatus As String
    Private mWicStatusDescription As String
    Private mPriority As String
    ''' <summary>
    ''' Participation date is held as text, unlike the Date fields, so an empty string rather than
    ''' Date.MinValue marks it as unset.
    ''' </summary>
    Private mParticipationDate As String
    Private mFirstDateToUse As Date
    Private mLastDateToUse As Date
    ''' <summary>
    ''' InitObject does not reset the three grouping fields, so they keep their defaults until set:
    ''' Nothing for Grouping and zero for the count and the amount.
    ''' </summary>
    Private mGrouping As String
    Private mGroupingCount As Long
    Private mGroupingPaidAmount As Double
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Calls the base InitObject first and then replaces FieldMappings with this type's mappings,
    ''' so the mappings set here are the ones that stand afterwards.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.InitObject()
        FieldMappings = Mapping.FoodInstrumentFiscalRedemptionMapping.GetMappings()

        ' Numbers are reset to zero, strings to String.Empty and dates to Date.MinValue; these are
        ' the empty values this object uses.
        mFiscalYear = 0
        mFiscalQuarter = 0
        mFiscalMonth = 0
        mGranteeId = String.Empty
        mGranteeName = String.Empty
        mAgencyId = String.Empty
        mAgencyName = String.Empty
        mServiceSiteId = String.Empty
        mServiceSiteName = String.Empty
        mStateWicId = String.Empty
        mSerialNumber = String.Empty
        mPaidDate = Date.MinValue
        mPaidAmount = 0
        mWicStatus = String.Empty
        mWicStatusDescription = String.Empty
        mPriority = String.Empty
        mParticipationDate = String.Empty
        mFirstDateToUse = Date.MinValue
        mLastDateToUse = Date.MinValue

    End Sub


#End Region


#Region "Properties"
    Public Property FiscalYear() As Integer
        Get
            Return mFiscalYear
        End Get
        Set(ByVal value As Integer)
            mFiscalYear = value
        End Set
    End Property
    Public Property FiscalQuarter() As Integer
        Get
            Return mFiscalQuarter
        End Get
        Set(ByVal value As Integer)
            mFiscalQuarter = value
        End Set
    End Property
    Public Property FiscalMonth() As Integer
        Get
            Return mFiscalMonth
        End Get
        Set(ByVal value As Integer)
            mFiscalMonth = value
        End Set
    End Property
    Public Property GranteeId() As String
        Get
            Return mGranteeId
        End Get
        Set(ByVal value As String)
            mGranteeId = value
        End Set
    End Property
    Public Property GranteeName() As String
        Get
            Return mGranteeName
        End Get
        Set(ByVal value As String)
            mGranteeName = value
        End Set
    End Property
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal value As String)
            mAgencyName = value
        End Set
    End Property
    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal value As String)
            mServiceSiteId = value
        End Set
    End Property
    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal value As String)
            mServiceSiteName = value
        End Set
    End Property
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property
    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal value As String)
            mSerialNumber = value
        End Set
    End Property
    Public Property PaidDate() As Date
        Get
            Return mPaidDate
        End Get
        Set(ByVal value As Date)
            mPaidDate = value
        End Set
    End Property
    Public Property PaidAmount() As Decimal
        Get
            Return mPaidAmount
        End Get
        Set(ByVal value As Decimal)
            mPaidAmount = value
        End Set
    End Property
    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal value As String)
            mWicStatus = value
        End Set
    End Property
    Public Property WicStatusDescription() As String
        Get
            Return mWicStatusDescription
        End Get
        Set(ByVal value As String)
            mWicStatusDescription = value
        End Set
    End Property
    Public Property Priority() As String
        Get
            Return mPriority
        End Get
        Set(ByVal value As String)
            mPriority = value
        End Set
    End Property
    Public Property ParticipationDate() As String
        Get
            Return mParticipationDate
        End Get
        Set(ByVal value As String)
            mParticipationDate = value
        End Set
    End Property
    Public Property FirstDateToUse() As Date
        Get
            Return mFirstDateToUse
        End Get
        Set(ByVal value As Date)
            mFirstDateToUse = value
        End Set
    End Property
    Public Property LastDateToUse() As Date
        Get
            Return mLastDateToUse
        End Get
        Set(ByVal value As Date)
            mLastDateToUse = value
        End Set
    End Property
    ''' <summary>
    ''' Setting Grouping does not change GroupingCount or GroupingPaidAmount; each of the three is
    ''' set on its own.
    ''' </summary>
    Public Property Grouping() As String
        Get
            Return mGrouping
        End Get
        Set(ByVal value As String)
            mGrouping = value
        End Set
    End Property
    Public Property GroupingCount() As Long
        Get
            Return mGroupingCount
        End Get
        Set(ByVal value As Long)
            mGroupingCount = value
        End Set
    End Property
    Public Property GroupingPaidAmount() As Double
        Get
            Return mGroupingPaidAmount
        End Get
        Set(ByVal value As Double)
            mGroupingPaidAmount = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Verify is empty, so this object rejects no combination of field values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
