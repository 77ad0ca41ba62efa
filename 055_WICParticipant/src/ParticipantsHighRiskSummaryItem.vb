' Holds one row of a high-risk participant summary: an agency and a clinic, by ID and name, plus
' two separate participant counts, for participants with and without an appointment. It derives
' from BusinessObject in DRALENIA.BPDS, and its InitObject override resets every field to an empty
' string or zero. Verify is empty, so no value is checked before an insert or update.
Imports DRALENIA.BPDS

''' <summary>
''' Per agency and clinic, holds participant counts split by whether they have an appointment.
''' </summary>
Public Class ParticipantsHighRiskSummaryItem
    Inherits BusinessObject


    Private mAgencyID As String
    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal Value As String)
            mAgencyID = Value

        End Set
    End Property

    Private mAgencyName As String
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value

        End Set
    End Property

    Private mClinicID As String
    Public Property ClinicID() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal Value As String)
            mClinicID = Value

        End Set
    End Property

    Private mClinicName As String
    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value

        End Set
    End Property

    Private mParticipantsWithAppointment As Integer
    Public Property ParticipantsWithAppointment() As Integer
        Get
            Return mParticipantsWithAppointment
        End Get
        Set(ByVal Value As Integer)
            mParticipantsWithAppointment = Value

        End Set
    End Property

    Private mParticipantsWithoutAppointment As Integer
    Public Property ParticipantsWithoutAppointment() As Integer
        Get
            Return mParticipantsWithoutAppointment
        End Get
        Set(ByVal Value As Integer)
            mParticipantsWithoutAppointment = Value

        End Set
    End Property


#Region "  Overrides  "

    ''' <summary>
    ''' The constructor sets nothing, so until InitObject runs the string fields are Nothing and the
    ''' counts are zero.
    ''' </summary>
    Public Sub New()


    End Sub


    ''' <summary>
    ''' Purpose: initializes the properties. Called when mark new, mark old.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Clearing every field here means an object that is reset keeps none of its earlier agency
        ' or clinic values.
        mAgencyID = ""
        mAgencyName = ""
        mClinicID = ""
        mClinicName = ""
        ' The two counts are stored apart, and nothing here keeps them consistent or non-negative;
        ' a clinic's total is their sum, so 12 with and 5 without gives 17.
        mParticipantsWithAppointment = 0
        mParticipantsWithoutAppointment = 0


    End Sub

    ''' <summary>
    ''' Purpose: Verifies values in the properties for database insert or update.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region


End Class
