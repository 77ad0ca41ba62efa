' Extends a household address label with the extra values a non-participation reminder notice
' needs: certification termination date and reason, categorical ineligibility date, service site
' name and language preference. InitObject fetches the field mappings and loads the base class's
' field values from them. NonParticipationRemainderNoticeListItems returns stored items already
' cast to this type.
Imports DRALENIA.BPDS

Public Class NonParticipationRemainderNoticeListItem
    Inherits AgencyHouseholdAddressLabel

    Private mCertTerminationDate As Date
    Private mCatIneligibleDate As Date
    Private mServiceSiteName As String
    Private mLanguagePreference As String
    Private mCertTermReason As String

    Public Property CertTerminationDate() As Date
        Get
            Return mCertTerminationDate
        End Get
        Set(ByVal value As Date)
            mCertTerminationDate = value
        End Set
    End Property

    Public Property CatIneligibleDate() As Date
        Get
            Return mCatIneligibleDate
        End Get
        Set(ByVal value As Date)
            mCatIneligibleDate = value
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

    Public Property LanguagePreference() As String
        Get
            Return mLanguagePreference
        End Get
        Set(ByVal value As String)
            mLanguagePreference = value
        End Set
    End Property

    Public Property CertTermReason() As String
        Get
            Return mCertTermReason
        End Get
        Set(ByVal value As String)
            mCertTermReason = value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' FieldMappings has to be assigned before FieldValues.Load runs, because Load is handed the
    ''' mappings just obtained from NonParticipationRemainderNoticeListItemMapping.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.NonParticipationRemainderNoticeListItemMapping.GetMappings
        MyBase.FieldValues.Load(FieldMappings)

        ' Both dates become Nothing, which for a Date is its minimum value rather than a null. The
        ' site name and language become String.Empty.
        mCatIneligibleDate = Nothing
        mCertTerminationDate = Nothing
        mServiceSiteName = String.Empty
        mLanguagePreference = String.Empty
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class

Public Class NonParticipationRemainderNoticeListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Casts the stored element back to this item type. An element of another type raises
    ''' InvalidCastException on read.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As NonParticipationRemainderNoticeListItem
        Get
            Return CType(MyBase.Item(index), NonParticipationRemainderNoticeListItem)
        End Get
        Set(ByVal value As NonParticipationRemainderNoticeListItem)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
