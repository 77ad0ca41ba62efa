' Holds one row of a no-show summary: an agency and clinic, an appointment date, a time slice
' described by an id, a short text and integer start and end values, and counts of total, kept and
' missed appointments. InitObject loads the mappings from NoShowAppointmentListItemMapping and
' then sets every field to empty, zero or DateTime.MinValue. The constructor does no setup itself,
' so those defaults and mappings apply only once InitObject has run. NoShowAppointmentListItems
' exposes the base collection through a typed indexer.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Namespace WIC.Calendar
    Public Class NoShowAppointmentListItem
        Inherits BusinessObject

#Region "Fields"
        Private mAgencyId As String
        Private mAgencyName As String
        Private mClinicId As String
        Private mClinicName As String
        
        ''' <summary>
        ''' Starts at DateTime.MinValue after InitObject, which is the only way this class marks the
        ''' date as unset.
        ''' </summary>
        Private mAppointmentDate As DateTime
        Private mTimeSliceId As Integer
        Private mShortTime As String
        ''' <summary>
        ''' The time-slice fields pair a text form with integer start and end values; nothing here
        ''' checks that the start lies below the end or that the text matches the numbers.
        ''' </summary>
        Private mLongTimeStart As Integer
        Private mLongTimeEnd As Integer
        ''' <summary>
        ''' The three counts are stored independently, and no code here keeps the total equal to
        ''' kept plus missed.
        ''' </summary>
        Private mTotalAppointments As Integer
        Private mAppointmentsKept As Integer
        Private mAppointmentsMissed As Integer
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

        Public Property AppointmentDate() As DateTime
            Get
                Return mAppointmentDate
            End Get
            Set(ByVal value As DateTime)
                mAppointmentDate = value
            End Set
        End Property
        Public Property TimeSliceId() As Integer
            Get
                Return mTimeSliceId
            End Get
            Set(ByVal value As Integer)
                mTimeSliceId = value
            End Set
        End Property

        Public Property ShortTime() As String
            Get
                Return mShortTime
            End Get
            Set(ByVal value As String)
                mShortTime = value
            End Set
        End Property

        Public Property LongTimeStart() As Integer
            Get
                Return mLongTimeStart
            End Get
            Set(ByVal value As Integer)
                mLongTimeStart = value
            End Set
        End Property

        Public Property LongTimeEnd() As Integer
            Get
                Return mLongTimeEnd
            End Get
            Set(ByVal value As Integer)
                mLongTimeEnd = value
            End Set
        End Property

        Public Property TotalAppointments() As Integer
            Get
                Return mTotalAppointments
            End Get
            Set(ByVal value As Integer)
                mTotalAppointments = value
            End Set
        End Property

        Public Property AppointmentsKept() As Integer
            Get
                Return mAppointmentsKept
            End Get
            Set(ByVal value As Integer)
                mAppointmentsKept = value
            End Set
        End Property

        Public Property AppointmentsMissed() As Integer
            Get
                Return mAppointmentsMissed
            End Get
            Set(ByVal value As Integer)
                mAppointmentsMissed = value
            End Set
        End Property

#End Region

#Region "Construction"
        ''' <summary>
        ''' Does not call InitObject, so until that runs the string fields are Nothing rather than
        ''' empty and no mappings are loaded by this class.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Mappings are assigned before FieldValues.Load, which reads them. The backing fields are
        ''' reset afterwards, grouped as identity, date, time slice and counts.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.NoShowAppointmentListItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)

            mAgencyId = ""
            mAgencyName = ""
            mClinicId = ""
            mClinicName = ""
            
            mAppointmentDate = DateTime.MinValue

            mTimeSliceId = 0
            mShortTime = ""
            mLongTimeStart = 0
            mLongTimeEnd = 0

            mTotalAppointments = 0
            mAppointmentsKept = 0
            mAppointmentsMissed = 0

        End Sub
#End Region

#Region "Methods"

        ''' <summary>
        ''' Empty, so no value or count combination is rejected.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub
#End Region
    End Class

    Public Class NoShowAppointmentListItems
        Inherits BusinessObjectCollection

        ''' <summary>
        ''' Casts the base element to NoShowAppointmentListItem; an element of another type at that
        ''' index raises InvalidCastException.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As NoShowAppointmentListItem
            Get
                Return CType(MyBase.Item(index), NoShowAppointmentListItem)
            End Get

        End Property
    End Class

End Namespace
