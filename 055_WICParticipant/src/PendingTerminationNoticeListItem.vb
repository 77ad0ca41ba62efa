' Describes one pending termination notice for a list. It holds the notice period start,
' termination date and reason, certification ids, letter date, Spanish-letter preference and
' service site name, on top of the agency and household address data of
' AgencyHouseholdAddressLabel. The constructor calls InitObject, which loads this class's field
' mappings. InitObject then gives each field declared here an empty value ("", zero, False or
' Date.MinValue), except LetterDate, which starts at today's date. InitObject leaves inherited
' properties untouched.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS

Public Class PendingTerminationNoticeListItem
    Inherits AgencyHouseholdAddressLabel

    Private mServiceSiteId As String

    Private mServiceSiteName As String
    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property

    Private mNoticePeriodStartDate As DateTime
    Public Property NoticePeriodStartDate() As DateTime
        Get
            Return mNoticePeriodStartDate
        End Get
        Set(ByVal oNoticePeriodStartDate As DateTime)
            mNoticePeriodStartDate = oNoticePeriodStartDate
        End Set
    End Property


    Private mPendingTerminationDate As DateTime
    Public Property PendingTerminationDate() As DateTime
        Get
            Return mPendingTerminationDate
        End Get
        Set(ByVal oPendingTerminationDate As DateTime)
            mPendingTerminationDate = oPendingTerminationDate
        End Set
    End Property

    ''' <summary>
    ''' Drops the time of day. A PendingTerminationDate of 14:30 on some day gives 00:00 on that
    ''' same day, so two notices on one day compare equal here.
    ''' </summary>
    Public ReadOnly Property PendingTerminationDateWithoutTime() As DateTime
        Get
            Return Me.mPendingTerminationDate.Date
        End Get
    End Property
    Private mPendingTerminationReason As String
    Public Property PendingTerminationReason() As String
        Get
            Return mPendingTerminationReason
        End Get
        Set(ByVal oPendingTerminationReason As String)
            mPendingTerminationReason = oPendingTerminationReason
        End Set
    End Property

    Private mCertificationId As Integer
    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal oCertificationId As Integer)
            mCertificationId = oCertificationId
        End Set
    End Property
    Private mLetterDate As DateTime
    Public Property LetterDate() As DateTime
        Get
            Return mLetterDate
        End Get
        Set(ByVal oLetterDate As DateTime)
            mLetterDate = oLetterDate
        End Set
    End Property

    Private mWantsSpanishLetters As Boolean
    Public Property WantsSpanishLetters() As Boolean
        Get
            Return mWantsSpanishLetters
        End Get
        Set(ByVal Value As Boolean)
            mWantsSpanishLetters = Value
        End Set
    End Property

    Public Property PendingCertificationID() As Integer
        Get
            Return mPendingCertificationID
        End Get
        Set(value As Integer)
            mPendingCertificationID = value
        End Set
    End Property
    Private mPendingCertificationID As Integer

#Region " Constructors "
    Public Sub New()
        InitObject()
    End Sub
#End Region

#Region " Overrides Methods "

    Protected Overrides Sub InitObject()

        ' The mapping must be assigned before FieldValues.Load, which is passed this same
        ' property.
        Me.FieldMappings = Mapping.PendingTerminationNoticeListItemMapping.GetMappings

        FieldValues.Load(Me.FieldMappings)

        mNoticePeriodStartDate = Date.MinValue
        mPendingTerminationDate = Date.MinValue
        mPendingTerminationReason = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        ' Both certification ids start at zero, the Integer default, since they cannot be Nothing.
        mCertificationId = 0
        mPendingCertificationID = 0
        ' Today already carries no time. Turning it into short date text and back with CDate, both
        ' in the current culture's format, leaves the current date at midnight.
        mLetterDate = CDate(CStr(Today.ToShortDateString))
        mWantsSpanishLetters = False

    End Sub
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
