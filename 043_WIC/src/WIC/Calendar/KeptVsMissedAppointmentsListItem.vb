' Holds one aggregated row of appointment counts for a clinic, appointment date and appointment
' type. It keeps four separate integer counters: kept, missed, and two counters prefixed
' Confirmed. Each value sits in a private backing field behind a plain read/write property.
' InitObject resets every field to "", Date.MinValue or 0, so a reset row reads as an empty
' aggregate. KeptVsMissedAppointmentsListItems returns these rows by index.
Namespace WIC.Calendar

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     Appointments for kept and missed that are aggregated by Clinic, Appointment Date , AppointmentTypeID and Kept and Missed appointment
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Class KeptVsMissedAppointmentsListItem

        Inherits DRALENIA.BPDS.BusinessObject


#Region " Member Variables "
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
        Private mAgencyId As String


        Public Property ClinicId() As String
            Get
                Return Me.mClinicId
            End Get
            Set(ByVal Value As String)
                Me.mClinicId = Value
            End Set
        End Property
        Private mClinicId As String

        Public Property ClinicName() As String
            Get
                Return Me.mClinicName
            End Get
            Set(ByVal Value As String)
                Me.mClinicName = Value
            End Set
        End Property
        Private mClinicName As String

        ''' <summary>
        ''' A Date value for the aggregation day. Date.MinValue after a reset means no date has been
        ''' assigned.
        ''' </summary>
        Public Property AppointmentDate() As Date
            Get
                Return Me.mAppointmentDate
            End Get
            Set(ByVal Value As Date)
                Me.mAppointmentDate = Value
            End Set
        End Property
        Private mAppointmentDate As Date



        Public Property AppointmentTypeId() As Integer
            Get
                Return Me.mAppointmentTypeId
            End Get
            Set(ByVal Value As Integer)
                Me.mAppointmentTypeId = Value
            End Set
        End Property
        Private mAppointmentTypeId As Integer

        Public Property AppointmentDescription() As String
            Get
                Return Me.mAppointmentDescription
            End Get
            Set(ByVal Value As String)
                Me.mAppointmentDescription = Value
            End Set
        End Property
        Private mAppointmentDescription As String

        ''' <summary>
        ''' No total or rate is stored, so a caller derives one from the two counts. For example,
        ''' AppointmentKept 12 and AppointmentMissed 3 give 12 / (12 + 3) = 80% kept.
        ''' </summary>
        Public Property AppointmentKept() As Integer
            Get
                Return Me.mAppointmentKept
            End Get
            Set(ByVal Value As Integer)
                Me.mAppointmentKept = Value
            End Set
        End Property
        Private mAppointmentKept As Integer

        Public Property AppointmentMissed() As Integer
            Get
                Return Me.mAppointmentMissed
            End Get
            Set(ByVal Value As Integer)
                Me.mAppointmentMissed = Value
            End Set
        End Property
        Private mAppointmentMissed As Integer


        ''' <summary>
        ''' A counter kept apart from AppointmentKept. The class neither relates the two nor checks
        ''' one against the other, so each must be set on its own.
        ''' </summary>
        Public Property ConfirmedAppointmentkept() As Integer
            Get
                Return Me.mConfirmedAppointmentkept
            End Get
            Set(ByVal Value As Integer)
                Me.mConfirmedAppointmentkept = Value
            End Set
        End Property
        Private mConfirmedAppointmentkept As Integer

        Public Property ConfirmedAppointmentMissed() As Integer
            Get
                Return Me.mConfirmedAppointmentMissed
            End Get
            Set(ByVal Value As Integer)
                Me.mConfirmedAppointmentMissed = Value
            End Set
        End Property
        Private mConfirmedAppointmentMissed As Integer

#End Region

#Region " Constructors "

        Public Sub New()
        End Sub

#End Region

        ''' <summary>
        ''' Gives every string "", the date Date.MinValue and every count 0. All counters then start
        ''' at zero rather than carrying values from an earlier row.
        ''' </summary>
        Protected Overrides Sub InitObject()
            mAgencyId = ""
            mClinicId = ""
            mClinicName = ""
            mAppointmentDate = Date.MinValue
            mAppointmentTypeId = 0
            mAppointmentDescription = ""
            mAppointmentKept = 0
            mAppointmentMissed = 0
            mConfirmedAppointmentkept = 0
            mConfirmedAppointmentMissed = 0
        End Sub

#Region " Methods "

        ''' <summary>
        ''' No validation. The method returns at once, so any counts, including negative ones, are
        ''' accepted.
        ''' </summary>
        Public Overrides Sub Verify()
            Return
        End Sub

#End Region

    End Class

End Namespace
