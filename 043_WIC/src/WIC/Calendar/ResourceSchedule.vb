' Represents one resource's availability on a date at a clinic: start and end times held as text,
' a column count, the resource name, and create and modify audit stamps. StartTimeAsInt and
' EndTimeAsInt parse the stored times again on every read. InitObject loads the mappings from
' ResourceScheduleMapping and resets all fields. The constructor does no setup itself, so the
' defaults hold only after InitObject runs. ResourceSchedules exposes the base collection through
' a typed indexer.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base


Namespace WIC.Calendar
    Public Class ResourceSchedule
        Inherits BusinessObject
        ''' <summary>
        ''' These constants spell the names of the AgencyId, ClinicId and AvailabilityDate
        ''' properties, so callers can refer to those properties by a string kept next to the
        ''' declarations.
        ''' </summary>
        Public Const AgencyIdPropertyName As String = "AgencyId"
        Public Const ClinicIdPropertyName As String = "ClinicId"
        Public Const AvailabilityDatePropertyName As String = "AvailabilityDate"

#Region "Fields"
        Private mAgencyId As String
        Private mClinicId As String
        Private mAppointmentResourceId As Integer
        Private mAvailabilityDate As DateTime
        Private mStartTime As String
        Private mEndTime As String
        Private mAvailabilityColumns As Integer
        ''' <summary>
        ''' The audit stamps start as empty strings and DateTime.MinValue, and nothing in this class
        ''' fills them in.
        ''' </summary>
        Private mCreateUser As String
        Private mCreateDate As DateTime
        Private mModifyUser As String
        Private mModifyDate As DateTime
        Private mResourceName As String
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

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal value As String)
                mClinicId = value
            End Set
        End Property

        Public Property AppointmentResourceId() As Integer
            Get
                Return mAppointmentResourceId
            End Get
            Set(ByVal value As Integer)
                mAppointmentResourceId = value
            End Set
        End Property

        Public Property AvailabilityDate() As DateTime
            Get
                Return mAvailabilityDate
            End Get
            Set(ByVal value As DateTime)
                mAvailabilityDate = value
            End Set
        End Property

        Public Property StartTime() As String
            Get
                Return mStartTime
            End Get
            Set(ByVal value As String)
                mStartTime = value
            End Set
        End Property

        Public Property EndTime() As String
            Get
                Return mEndTime
            End Get
            Set(ByVal value As String)
                mEndTime = value
            End Set
        End Property

        Public Property AvailabilityColumns() As Integer
            Get
                Return mAvailabilityColumns
            End Get
            Set(ByVal value As Integer)
                mAvailabilityColumns = value
            End Set
        End Property

        Public Property CreateUser() As String
            Get
                Return mCreateUser
            End Get
            Set(ByVal value As String)
                mCreateUser = value
            End Set
        End Property

        Public Property CreateDate() As DateTime
            Get
                Return mCreateDate
            End Get
            Set(ByVal value As DateTime)
                mCreateDate = value
            End Set
        End Property

        Public Property ModifyUser() As String
            Get
                Return mModifyUser
            End Get
            Set(ByVal value As String)
                mModifyUser = value
            End Set
        End Property

        Public Property ModifyDate() As DateTime
            Get
                Return mModifyDate
            End Get
            Set(ByVal value As DateTime)
                mModifyDate = value
            End Set
        End Property

        Public Property ResourceName() As String
            Get
                Return mResourceName
            End Get
            Set(ByVal value As String)
                mResourceName = value
            End Set
        End Property

		Public ReadOnly Property StartTimeAsInt() As Integer
			Get
				' Parses on every read with Integer.Parse. The empty default raises
				' FormatException, a value such as "0830" gives 830 because the leading zero is
				' dropped, and text beyond Int32 range raises OverflowException.
				Return Integer.Parse(mStartTime)
			End Get
		End Property

		Public ReadOnly Property EndTimeAsInt() As Integer
			Get
				' Parses mEndTime the same way, so "1700" gives 1700, and a Nothing value raises
				' ArgumentNullException.
				Return Integer.Parse(mEndTime)
			End Get
		End Property

#End Region

#Region "Construction"
        ''' <summary>
        ''' Runs no setup. Until InitObject is called the string fields are Nothing, so
        ''' StartTimeAsInt and EndTimeAsInt raise ArgumentNullException rather than FormatException.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Mappings go in before FieldValues.Load, which reads them. The fields are reset
        ''' afterwards to empty strings, zero and DateTime.MinValue.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.ResourceScheduleMapping.GetMappings()
            FieldValues.Load(FieldMappings)

            mAgencyId = ""
            mClinicId = ""
            mAppointmentResourceId = 0
            mAvailabilityDate = DateTime.MinValue
            mStartTime = ""
            mEndTime = ""
            mAvailabilityColumns = 0
            mCreateUser = ""
            mCreateDate = DateTime.MinValue
            mModifyUser = ""
            mModifyDate = DateTime.MinValue
            mResourceName = ""
        End Sub
#End Region

#Region "Methods"
        ''' <summary>
        ''' Empty, so nothing here checks that the times are numeric or that the start comes before
        ''' the end.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub
#End Region


    End Class

    Public Class ResourceSchedules
        Inherits BusinessObjectCollection

        ''' <summary>
        ''' Casts the base element to ResourceSchedule; another type at that index raises
        ''' InvalidCastException.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ResourceSchedule
            Get
                Return CType(MyBase.Item(index), ResourceSchedule)
            End Get

        End Property

    End Class

End Namespace
