' Carries one row of a missed-appointment list: member and clinic identity, the requested,
' scheduled and follow-up dates, a day count, three sets of comments, a phone number and whether
' the appointment was kept. The constructor calls InitObject, which only resets the backing fields
' to empty strings, zero, False and DateTime.MinValue. Unlike the other list items here, it
' assigns no FieldMappings and loads no FieldValues. MissedAppointmentListItems exposes the base
' collection through a typed indexer.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base


Namespace WIC.Calendar
    Public Class MissedAppointmentListItem
        Inherits BusinessObject

#Region "Fields"
        ''' <summary>
        ''' Every string field starts as an empty string, so a freshly built item returns empty
        ''' strings rather than Nothing until a setter assigns otherwise.
        ''' </summary>
        Private mAgencyId As String
        Private mAgencyName As String
        Private mClinicId As String
        Private mClinicName As String
        Private mStateWicId As String
        Private mMemberName As String
        Private mWicStatusCode As String
        ''' <summary>
        ''' The three dates start at DateTime.MinValue, which is the only marker for a date not yet
        ''' filled in, so code that reads them must treat MinValue as unset.
        ''' </summary>
        Private mRequestedDate As DateTime
        Private mScheduleDate As DateTime
        Private mFollowupDate As DateTime
        ''' <summary>
        ''' Days is stored as given and nothing here derives it from the dates, so it can disagree
        ''' with them if only one side is updated.
        ''' </summary>
        Private mDays As Integer
        Private mPrescreeningComments As String
        Private mAppointmentComments As String
        Private mFollowupComments As String
        ''' <summary>
        ''' Starts as False, so an item whose kept flag is never set reads as not kept.
        ''' </summary>
        Private mIsAppointmentKept As Boolean
        ''' <summary>
        ''' The telephone is kept as text, so its formatting and leading zeros pass through
        ''' unchanged.
        ''' </summary>
        Private mTelePhone1 As String
        Private mAppointmentTime As String
#End Region

#Region "Properties"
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

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal value As String)
                mClinicId = value
            End Set
        End Property

        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal value As String)
                mClinicName = value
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

        Public Property MemberName() As String
            Get
                Return mMemberName
            End Get
            Set(ByVal value As String)
                mMemberName = value
            End Set
        End Property

        Public Property WicStatusCode() As String
            Get
                Return mWicStatusCode
            End Get
            Set(ByVal value As String)
                mWicStatusCode = value
            End Set
        End Property

        Public Property RequestedDate() As DateTime
            Get
                Return mRequestedDate
            End Get
            Set(ByVal value As DateTime)
                mRequestedDate = value
            End Set
        End Property

        Public Property ScheduleDate() As DateTime
            Get
                Return mScheduleDate
            End Get
            Set(ByVal value As DateTime)
                mScheduleDate = value
            End Set
        End Property

        Public Property FollowupDate() As DateTime
            Get
                Return mFollowupDate
            End Get
            Set(ByVal value As DateTime)
                mFollowupDate = value
            End Set
        End Property

        Public Property Days() As Integer
            Get
                Return mDays
            End Get
            Set(ByVal value As Integer)
                mDays = value
            End Set
        End Property

        Public Property PrescreeningComments() As String
            Get
                Return mPrescreeningComments
            End Get
            Set(ByVal value As String)
                mPrescreeningComments = value
            End Set
        End Property

        Public Property AppointmentComments() As String
            Get
                Return mAppointmentComments
            End Get
            Set(ByVal value As String)
                mAppointmentComments = value
            End Set
        End Property

        Public Property FollowupComments() As String
            Get
                Return mFollowupComments
            End Get
            Set(ByVal value As String)
                mFollowupComments = value
            End Set
        End Property

        Public Property IsAppointmentKept() As Boolean
            Get
                Return mIsAppointmentKept
            End Get
            Set(ByVal value As Boolean)
                mIsAppointmentKept = value
            End Set
        End Property

        Public Property TelePhone1() As String
            Get
                Return mTelePhone1
            End Get
            Set(ByVal value As String)
                mTelePhone1 = value
            End Set
        End Property

        ''' <summary>
        ''' The property name is all capitals while the backing field is mAppointmentTime. Visual
        ''' Basic names are case-insensitive, so AppointmentTime and APPOINTMENTTIME both refer to
        ''' this one property.
        ''' </summary>
        Public Property APPOINTMENTTIME() As String
            Get
                Return mAppointmentTime
            End Get
            Set(ByVal value As String)
                mAppointmentTime = value
            End Set
        End Property

#End Region

#Region "Construction"
        ''' <summary>
        ''' Calls InitObject directly, so every new item starts with the defaults listed there.
        ''' </summary>
        Public Sub New()
            InitObject()
        End Sub


        ''' <summary>
        ''' Resets all seventeen backing fields. A new field needs its default added here, or it
        ''' starts as Nothing, zero or False.
        ''' </summary>
        Protected Overrides Sub InitObject()
            mAgencyId = ""
            mAgencyName = ""
            mClinicId = ""
            mClinicName = ""
            mStateWicId = ""
            mMemberName = ""
            mWicStatusCode = ""
            mRequestedDate = DateTime.MinValue
            mScheduleDate = DateTime.MinValue
            mFollowupDate = DateTime.MinValue
            mDays = 0
            mPrescreeningComments = ""
            mAppointmentComments = ""
            mFollowupComments = ""
            mIsAppointmentKept = False
            mTelePhone1 = ""
            mAppointmentTime = ""
        End Sub
#End Region

#Region "Methods"
        ''' <summary>
        ''' Left empty, so no combination of values is rejected.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub
#End Region

    End Class

    Public Class MissedAppointmentListItems
        Inherits BusinessObjectCollection

        ''' <summary>
        ''' Casts the base element to MissedAppointmentListItem; any other type stored at that index
        ''' raises InvalidCastException.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As MissedAppointmentListItem
            Get
                Return CType(MyBase.Item(index), MissedAppointmentListItem)
            End Get

        End Property
    End Class
End Namespace
