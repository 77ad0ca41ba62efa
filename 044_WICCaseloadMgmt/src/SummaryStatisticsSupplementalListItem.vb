' Holds one row of supplemental summary statistics: nine descriptive strings, twelve integer
' counters, and a typed collection for a set of such rows. The constructor runs InitObject.
' InitObject first attaches this type's field mappings from
' Mapping.SummaryStatisticsSupplementalListItemMapping and loads the base FieldValues from them.
' It then resets every string to empty and every integer to zero. The properties pass values
' straight through to their fields with no checks, and Verify adds none, so each value stays as
' the caller or data layer set it.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class SummaryStatisticsSupplementalListItem
    Inherits BusinessObject

#Region "Fields"
    ''' <summary>
    ''' The identifier and code/description strings for agency, service site, status and risk factor
    ''' each start as an empty string after construction, not Nothing, so callers can compare them
    ''' without a null check.
    ''' </summary>
    Private mStateWICID As String
    Private mAgencyId As String
    Private mAgencyDesc As String
    Private mServiceSiteId As String
    Private mServiceSiteDesc As String
    Private mWicStatus As String
    Private mWicStatusDesc As String
    Private mRiskFactor As String
    Private mRiskFactorDesc As String
    ''' <summary>
    ''' The age counters and mReportTotal are independent fields. Nothing in this class sums the
    ''' counters into the total or checks one against the other, so any relation between them is
    ''' left to whoever fills the row.
    ''' </summary>
    Private mAge12Months As Integer
    Private mAge12To18Months As Integer
    Private mAge18To24Months As Integer
    Private mAge24To30Months As Integer
    Private mAge30To36Months As Integer
    Private mAge36To48Months As Integer
    Private mAge48To60Months As Integer
    Private mAge15Years As Integer
    Private mAge15To18Years As Integer
    Private mAge18To35Years As Integer
    Private mAge35Years As Integer
    Private mReportTotal As Integer
#End Region

#Region "Properties"
    Public Property StateWICID() As String
        Get
            Return mStateWICID
        End Get
        Set(ByVal value As String)
            mStateWICID = value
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

    Public Property AgencyDesc() As String
        Get
            Return mAgencyDesc
        End Get
        Set(ByVal value As String)
            mAgencyDesc = value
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

    Public Property ServiceSiteDesc() As String
        Get
            Return mServiceSiteDesc
        End Get
        Set(ByVal value As String)
            mServiceSiteDesc = value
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

    Public Property WicStatusDesc() As String
        Get
            Return mWicStatusDesc
        End Get
        Set(ByVal value As String)
            mWicStatusDesc = value
        End Set
    End Property

    Public Property RiskFactor() As String
        Get
            Return mRiskFactor
        End Get
        Set(ByVal value As String)
            mRiskFactor = value
        End Set
    End Property

    Public Property RiskFactorDesc() As String
        Get
            Return mRiskFactorDesc
        End Get
        Set(ByVal value As String)
            mRiskFactorDesc = value
        End Set
    End Property

    ''' <summary>
    ''' The counter setters accept any Integer, including negatives, and nothing here clamps or
    ''' rejects a value.
    ''' </summary>
    Public Property Age12Months() As Integer
        Get
            Return mAge12Months
        End Get
        Set(ByVal value As Integer)
            mAge12Months = value
        End Set
    End Property

    Public Property Age12To18Months() As Integer
        Get
            Return mAge12To18Months
        End Get
        Set(ByVal value As Integer)
            mAge12To18Months = value
        End Set
    End Property

    Public Property Age18To24Months() As Integer
        Get
            Return mAge18To24Months
        End Get
        Set(ByVal value As Integer)
            mAge18To24Months = value
        End Set
    End Property


    Public Property Age24To30Months() As Integer
        Get
            Return mAge24To30Months
        End Get
        Set(ByVal value As Integer)
            mAge24To30Months = value
        End Set
    End Property

    Public Property Age30To36Months() As Integer
        Get
            Return mAge30To36Months
        End Get
        Set(ByVal value As Integer)
            mAge30To36Months = value
        End Set
    End Property
    Public Property Age36To48Months() As Integer
        Get
            Return mAge36To48Months
        End Get
        Set(ByVal value As Integer)
            mAge36To48Months = value
        End Set
    End Property
    Public Property Age48To60Months() As Integer
        Get
            Return mAge48To60Months
        End Get
        Set(ByVal value As Integer)
            mAge48To60Months = value
        End Set
    End Property
    Public Property Age15Years() As Integer
        Get
            Return mAge15Years
        End Get
        Set(ByVal value As Integer)
            mAge15Years = value
        End Set
    End Property
    Public Property Age15To18Years() As Integer
        Get
            Return mAge15To18Years
        End Get
        Set(ByVal value As Integer)
            mAge15To18Years = value
        End Set
    End Property
    Public Property Age18To35Years() As Integer
        Get
            Return mAge18To35Years
        End Get
        Set(ByVal value As Integer)
            mAge18To35Years = value
        End Set
    End Property
    Public Property Age35Years() As Integer
        Get
            Return mAge35Years
        End Get
        Set(ByVal value As Integer)
            mAge35Years = value
        End Set
    End Property
    Public Property ReportTotal() As Integer
        Get
            Return mReportTotal
        End Get
        Set(ByVal value As Integer)
            mReportTotal = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Running InitObject here means the mappings are loaded and all fields are reset before any
    ''' property can be read.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()

        ' The mappings must be assigned before the Load call, because Load is handed
        ' Me.FieldMappings. Swapping the two lines would load from whatever FieldMappings held
        ' before.
        Me.FieldMappings = Mapping.SummaryStatisticsSupplementalListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        mStateWICID = String.Empty
        mAgencyId = String.Empty
        mAgencyDesc = String.Empty
        mServiceSiteId = String.Empty
        mServiceSiteDesc = String.Empty
        mWicStatus = String.Empty
        mWicStatusDesc = String.Empty
        mRiskFactor = String.Empty
        mRiskFactorDesc = String.Empty

        mAge12Months = 0
        mAge12To18Months = 0
        mAge18To24Months = 0
        mAge24To30Months = 0
        mAge30To36Months = 0
        mAge36To48Months = 0
        mAge48To60Months = 0
        mAge15Years = 0
        ' This counter is zeroed through its property rather than its field. The setter only
        ' writes mAge15To18Years, so the result matches the other lines.
        Age15To18Years = 0
        mAge18To35Years = 0
        mAge35Years = 0
        mReportTotal = 0
    End Sub

    ''' <summary>
    ''' This override has no body, so it checks no field and accepts any combination of values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed wrapper over BusinessObjectCollection so that callers get rows without casting.
''' </summary>
Public Class SummaryStatisticsSupplementalListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Default indexer, so items(i) returns a SummaryStatisticsSupplementalListItem. CType throws
    ''' InvalidCastException if the stored element is of another type, and index range handling is
    ''' left to the base Item.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As SummaryStatisticsSupplementalListItem
        Get
            Return CType(MyBase.Item(index), SummaryStatisticsSupplementalListItem)
        End Get
    End Property
End Class
