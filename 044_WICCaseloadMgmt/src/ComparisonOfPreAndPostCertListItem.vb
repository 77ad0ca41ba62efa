' Holds one row of agency and service site data with four counts split by NBF or BF and by on or
' not on WIC, plus a certification effective date, built on the BusinessObject base. The
' constructor calls InitObject, which attaches the mappings from
' ComparisonOfPreAndPostCertListItemMapping, loads FieldValues from them and then blanks every
' field. ComparisonOfPreAndPostCertListItems gives typed, indexed access to a collection of these
' rows.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Data

Public Class ComparisonOfPreAndPostCertListItem
    Inherits BusinessObject

#Region " Fields "
    Private mAgencyId As String
    Private mAgencyName As String
    Private mStateCode As String
    Private mServiceSiteId As String
    ''' <summary>
    ''' The four counts are independent Integers, and nothing here sums them or checks that they are
    ''' zero or more.
    ''' </summary>
    Private mCountNBFOnWIC As Integer
    Private mCountNBFNotOnWIC As Integer
    Private mCountBFOnWIC As Integer
    Private mCountBFNotOnWIC As Integer
    Private mCertEffectiveDate As Date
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
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property
    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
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
    Public Property CountNBFOnWIC() As Integer
        Get
            Return mCountNBFOnWIC
        End Get
        Set(ByVal Value As Integer)
            mCountNBFOnWIC = Value
        End Set
    End Property
    Public Property CountNBFNotOnWIC() As Integer
        Get
            Return mCountNBFNotOnWIC
        End Get
        Set(ByVal Value As Integer)
            mCountNBFNotOnWIC = Value
        End Set
    End Property
    Public Property CountBFOnWIC() As Integer
        Get
            Return mCountBFOnWIC
        End Get
        Set(ByVal Value As Integer)
            mCountBFOnWIC = Value
        End Set
    End Property
    Public Property CountBFNotOnWIC() As Integer
        Get
            Return mCountBFNotOnWIC
        End Get
        Set(ByVal Value As Integer)
            mCountBFNotOnWIC = Value
        End Set
    End Property
    Public Property CertEffectiveDate() As Date
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mCertEffectiveDate = Value
        End Set
    End Property
#End Region

#Region " Constructor "

    ''' <summary>
    ''' InitObject runs before the object is returned, so its mappings and defaults are in place
    ''' from the start.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub 'New

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()
        ' The mappings must be set before the next line, because FieldValues.Load receives
        ' FieldMappings as its argument.
        FieldMappings = WIC.CaseloadMgmt.Mapping.ComparisonOfPreAndPostCertListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mAgencyId = ""
        mAgencyName = ""
        mStateCode = ""
        mServiceSiteId = ""
        ' Every count starts at zero, so an item that is never filled reads as four zero counts.
        mCountNBFOnWIC = 0
        mCountNBFNotOnWIC = 0
        mCountBFOnWIC = 0
        mCountBFNotOnWIC = 0
        ' Date is a value type and cannot hold Nothing, so Date.MinValue, the earliest Date value,
        ' marks the effective date as not yet set.
        mCertEffectiveDate = Date.MinValue
    End Sub 'InitObject

    ''' <summary>
    ''' With an empty body, Verify never rejects an item, whatever its counts or date.
    ''' </summary>
    Public Overrides Sub Verify()
        'Nothing do to
    End Sub

#End Region

End Class 'ComparisonOfPreAndPostCertListItem

#Region " ComparisonOfPreAndPostCertListItems "
Public Class ComparisonOfPreAndPostCertListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' The base element is cast with CType, so a stored object of any other type raises
    ''' InvalidCastException instead of returning Nothing.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ComparisonOfPreAndPostCertListItem
        Get
            Return CType(MyBase.Item(index), ComparisonOfPreAndPostCertListItem)
        End Get
    End Property

End Class 'ComparisonOfPreAndPostCertListItems
#End Region
