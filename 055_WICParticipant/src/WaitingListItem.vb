Imports DRALENIA.BPDS.Base
''' <summary>
''' Represents an item in the WaitingListItems aggregate
''' It inherits from WaitingListBase which is is also used for WaitingList aggregate
''' </summary>
Public Class WaitingListItem
    Inherits WaitingListBase

#Region " Class Member Declarations "
    ' Participant name is not in the database we will get these values later
    Private mParticipantName As String
    Private mWicStatus As String
    Private mApptScheduledFlag As Boolean
    Private mTelephone1 As String
    Private mDateOfBirth As Date
    Private mHasCompletedCertificationAttempt As Boolean
    Private mClinicId As String
    Private mAgencyId As String
#End Region

#Region "New Properties"

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal Value As String)
            mParticipantName = Value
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

    Public Property ApptScheduledFlag() As Boolean
        Get
            Return mApptScheduledFlag
        End Get
        Set(ByVal Value As Boolean)
            mApptScheduledFlag = Value
        End Set
    End Property

    Public Property Telephone1() As String
        Get
            ' Only values of exactly ten digits are reformatted. Anything else, such as an
            ' already dashed number, is returned as stored.
            If mTelephone1 Like "##########" Then
                ' Returns the formatted text and leaves the field as stored. Example:
                ' "1234567890" is returned as "123-456-7890".
                Return mTelephone1.Substring(0, 3) & "-" & mTelephone1.Substring(3, 3) & "-" & mTelephone1.Substring(6)
            End If
            Return mTelephone1
        End Get
        Set(ByVal Value As String)
            mTelephone1 = Value
        End Set
    End Property

    Public Property DateOfBirth() As Date
        Get
            Return mDateOfBirth
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth = Value
        End Set
    End Property

    Public Property HasCompletedCertificationAttempt() As Boolean
        Get
            Return mHasCompletedCertificationAttempt
        End Get
        Set(ByVal Value As Boolean)
            mHasCompletedCertificationAttempt = Value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

#End Region

    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mapping is assigned before Load, which reads Me.FieldMappings.
        MyBase.FieldMappings = Mapping.WaitingListItemMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)
        ' StateWicId, IsAddedTime and HasVocdocument are not reset here. StateWicId stays
        ' Nothing until loaded or assigned.
        mParticipantName = ""
        mWicStatus = ""
        mApptScheduledFlag = False
        mTelephone1 = ""
        mDateOfBirth = Nothing
        mHasCompletedCertificationAttempt = False
        mIsActivationNoticeQueued = False
        mAddedDate = Nothing
        mApplicationDate = Nothing
        mHasCallPlaced = False
        mHasLetterSent = False
        mPriority = ""
        mClinicId = ""
        mAgencyId = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
