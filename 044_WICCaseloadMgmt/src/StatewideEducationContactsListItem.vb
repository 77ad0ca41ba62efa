' Holds one row of a statewide education contacts list: agency, service site, flag, WIC status,
' certification end date and participant count. The constructor calls the base class InitObject.
' The overriding InitObject assigns StatewideEducationContactsListItemMapping, loads FieldValues
' from it, and resets every field to an empty string, zero or the default date.
' StatewideEducationContactsListItems returns these objects already typed.
Imports WIC.CaseloadMgmt.Mapping
Imports DRALENIA.BPDS.Base

Public Class StatewideEducationContactsListItem
    Inherits DRALENIA.BPDS.BusinessObject

    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    Private mFlag As String
    Private mWicStatus As String
    Private mCertEndDate As Date
    Private mParticipantCount As Int32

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

    Public Property Flag() As String
        Get
            Return mFlag
        End Get
        Set(ByVal value As String)
            mFlag = value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal value As String)
            ' The status is trimmed on set, so " A " is stored as "A". Setting Nothing raises a
            ' NullReferenceException because Trim is called on the value.
            mWicStatus = value.Trim
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal value As Date)
            mCertEndDate = value
        End Set
    End Property

    Public Property ParticipantCount() As Int32
        Get
            Return mParticipantCount
        End Get
        Set(ByVal value As Int32)
            mParticipantCount = value
        End Set
    End Property

    Public Sub New()
        ' MyBase.InitObject calls the base class implementation directly instead of dispatching
        ' through the override in this class.
        MyBase.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings are set before FieldValues.Load because Load receives the same
        ' FieldMappings property.
        MyBase.FieldMappings = StatewideEducationContactsListItemMapping.GetMappings
        '  Set Values
        Me.FieldValues.Load(MyBase.FieldMappings)
        Me.mAgencyId = ""
        Me.mAgencyName = ""
        Me.mServiceSiteId = ""
        Me.mServiceSiteName = ""
        Me.mFlag = String.Empty
        Me.mWicStatus = String.Empty
        ' Zero is the starting count for a row that has not been filled.
        Me.mParticipantCount = 0
        ' Assigning Nothing to a Date gives Date.MinValue, so an unset certification end date
        ' reads as that value and never as null.
        Me.mCertEndDate = Nothing
    End Sub

    ''' <summary>
    ''' Verify is empty, so no field of this row is validated here.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
