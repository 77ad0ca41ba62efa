' Holds one agency appointment type as typed fields behind plain properties on the BusinessObject
' base. InitObject attaches the mappings from AppointmentTypeMapping, loads the base FieldValues
' from them and then resets the typed fields. It gives the reminder interval a non-zero starting
' value, while every other field starts empty. The constructor calls only MyBase.New, so
' InitObject runs here only if the base class invokes it. Verify is empty, so descriptions may be
' blank and the interval may be zero or negative.
Option Strict On
Option Explicit On
Imports WIC.Calendar.Mapping
Imports DRALENIA.BPDS

Namespace WIC.Calendar
    ''' <summary>
    ''' Appointment type of an agency, with a short and a long description and a reminder interval.
    ''' </summary>
    Public Class AppointmentType
        Inherits BusinessObject
        ''' <summary>
        ''' Spells the AgencyId property's name for code that refers to it by string; it must change
        ''' together with the property.
        ''' </summary>
        Public Const AgencyIdPropertyName As String = "AgencyId"

        Private mAppointmentTypeId As Integer
        Private mAgencyId As String
        Private mDescription As String
        Private mShortDescription As String
        Private mIsNoDelete As Boolean
        Private mCreateUser As String
        Private mModifyDate As Date
        Private mModifyUser As String
        Private mCreateDate As Date
        ''' <summary>
        ''' Backs the AppointmentReminderInterval property; the field name carries an extra letter,
        ''' so search for both spellings when tracing its uses.
        ''' </summary>
        Private mAppointmenteReminderInterval As Integer

        Public Property AppointmentTypeId() As Integer
            Get
                Return mAppointmentTypeId
            End Get
            Set(ByVal Value As Integer)
                mAppointmentTypeId = Value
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

        Public Property Description() As String
            Get
                Return mDescription
            End Get
            Set(ByVal Value As String)
                mDescription = Value
            End Set
        End Property

        Public Property ShortDescription() As String
            Get
                Return mShortDescription
            End Get
            Set(ByVal Value As String)
                mShortDescription = Value
            End Set
        End Property

        Public Property IsNoDelete() As Boolean
            Get
                Return mIsNoDelete
            End Get
            Set(ByVal Value As Boolean)
                mIsNoDelete = Value
            End Set
        End Property

        Public Property CreateUser() As String
            Get
                Return mCreateUser
            End Get
            Set(ByVal Value As String)
                mCreateUser = Value
            End Set
        End Property

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property

        Public Property ModifyUser() As String
            Get
                Return mModifyUser
            End Get
            Set(ByVal Value As String)
                mModifyUser = Value
            End Set
        End Property

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property

        Public Property AppointmentReminderInterval() As Integer
            Get
                Return mAppointmenteReminderInterval
            End Get
            Set(ByVal Value As Integer)
                mAppointmenteReminderInterval = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Loads the mappings first, then empties the fields. Dates set to Nothing hold
        ''' Date.MinValue.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' Mappings are assigned first because the next line passes FieldMappings to
            ' FieldValues.Load; in reverse order Load would read the old mappings.
            MyBase.FieldMappings = AppointmentTypeMapping.GetMappings
            MyBase.FieldValues.Load(MyBase.FieldMappings)
            ' The typed fields then return to 0, empty strings or False, so no earlier value
            ' survives this call.
            mAppointmentTypeId = 0
            mAgencyId = ""
            mDescription = ""
            mShortDescription = ""
            mIsNoDelete = False
            mCreateUser = ""
            mModifyDate = Nothing
            mModifyUser = ""
            mCreateDate = Nothing
            mModifyUser = ""
            ' New types get a reminder interval of 7 unless it is set afterwards.
            mAppointmenteReminderInterval = 7
        End Sub

        ''' <summary>
        ''' Performs no checks, so any values are accepted.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub
    End Class
End Namespace
