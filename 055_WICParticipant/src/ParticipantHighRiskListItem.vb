' Holds one row of a high-risk participant report, plus a typed list of such rows. The item is a
' plain data holder on the BusinessObject base. Each property reads or writes its own private
' field with no checks. InitObject puts every field except the mailing ones into a known empty
' state, and Verify does nothing. Unlike the other items in this document, InitObject here loads
' no field mappings, so nothing in this class ties its fields to FieldValues. The list class only
' adds a typed default indexer over BusinessObjectCollection.
Imports DRALENIA.BPDS

Public Class ParticipantHighRiskListItem
    Inherits BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' InitObject starts each of these text fields at String.Empty, so after initialisation their
    ''' getters return an empty string rather than Nothing.
    ''' </summary>
    Private mParticipantName, mWicCategory, mPhoneNumber, mStateWicID, mHighRiskReason, mAppointmentTime, mNextAppointment As String
    Private mDOB As Date
    ''' <summary>
    ''' InitObject never assigns the mailing-address fields, so they keep the String default of
    ''' Nothing until a setter is called; code that trims or concatenates them must allow for
    ''' Nothing.
    ''' </summary>
    Private mMailAddress, mMailCity, mMailState, mMailZip As String
    Private mAgencyID, mAgencyName As String 'SharedString
    Private mClinicID, mClinicName As String
    ''' <summary>
    ''' This flag is held as text, not as a Boolean. InitObject seeds it with CStr(False), which is
    ''' the string "False", so any test against it is a string comparison.
    ''' </summary>
    Private mWithAppointment As String
    Private mCertEffectiveDate As Date
    Private mCertEndDate As Date
    Private mAppointmentDate As Date
    ''' <summary>
    ''' These are counts rather than per-participant values. InitObject sets both to 0, and after
    ''' that only their setters change them.
    ''' </summary>
    Private mParticipantsWithAppointment As Integer
    Private mParticipantsWithoutAppointment As Integer


#End Region

#Region "Properties"
    Public Property AppointmentDate() As Date
        Get
            Return mAppointmentDate
        End Get
        Set(ByVal value As Date)
            mAppointmentDate = value
        End Set
    End Property
    Public Property ParticipantsWithAppointment() As Integer
        Get
            Return mParticipantsWithAppointment
        End Get
        Set(ByVal value As Integer)
            mParticipantsWithAppointment = value
        End Set
    End Property
    Public Property ParticipantsWithoutAppointment() As Integer
        Get
            Return mParticipantsWithoutAppointment
        End Get
        Set(ByVal value As Integer)
            mParticipantsWithoutAppointment = value
        End Set
    End Property
    Public Property CertEffectiveDate() As Date
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal value As Date)
            mCertEffectiveDate = value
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
    Public Property WithAppointment() As String
        Get
            Return mWithAppointment
        End Get
        Set(ByVal value As String)
            mWithAppointment = value
        End Set
    End Property
    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal value As String)
            mAgencyID = value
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
    Public Property ClinicID() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal value As String)
            mClinicID = value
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
    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal value As String)
            mParticipantName = value
        End Set
    End Property
    Public Property MailAddress() As String
        Get
            Return mMailAddress
        End Get
        Set(ByVal Value As String)
            mMailAddress = Value
        End Set
    End Property
    Public Property MailCity() As String
        Get
            Return mMailCity
        End Get
        Set(ByVal Value As String)
            mMailCity = Value
        End Set
    End Property
    Public Property MailState() As String
        Get
            Return mMailState
        End Get
        Set(ByVal Value As String)
            mMailState = Value
        End Set
    End Property
    Public Property MailZip() As String
        Get
            Return mMailZip
        End Get
        Set(ByVal Value As String)
            mMailZip = Value
        End Set
    End Property
    Public Property WicCategory() As String
        Get
            Return mWicCategory
        End Get
        Set(ByVal Value As String)
            mWicCategory = Value
        End Set
    End Property
    Public Property DOB() As Date
        Get
            Return mDOB
        End Get
        Set(ByVal Value As Date)
            mDOB = Value
        End Set
    End Property
    Public Property PhoneNumber() As String
        Get
            Return mPhoneNumber
        End Get
        Set(ByVal Value As String)
            mPhoneNumber = Value
        End Set
    End Property
    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal Value As String)
            mStateWicID = Value
        End Set
    End Property
    Public Property HighRiskReason() As String
        Get
            Return mHighRiskReason
        End Get
        Set(ByVal Value As String)
            mHighRiskReason = Value
        End Set
    End Property
    Public Property AppointmentTime() As String
        Get
            Return mAppointmentTime
        End Get
        Set(ByVal Value As String)
            mAppointmentTime = Value
        End Set
    End Property
    Public Property NextAppointment() As String
        Get
            Return mNextAppointment
        End Get
        Set(ByVal Value As String)
            mNextAppointment = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Overrides InitObject from BusinessObject. It sets no FieldMappings and calls no
    ''' FieldValues.Load, so only the private fields below are reset.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mParticipantName = String.Empty
        mWicCategory = String.Empty
        mPhoneNumber = String.Empty
        mStateWicID = String.Empty
        mHighRiskReason = String.Empty
        mAppointmentTime = String.Empty
        mNextAppointment = String.Empty
        ' Assigning Nothing to a Date stores Date.MinValue (1/1/0001 00:00:00). DOB and the
        ' certification and appointment dates therefore read as that value until set.
        mDOB = Nothing
        mAgencyID = String.Empty
        mAgencyName = String.Empty
        mClinicID = String.Empty
        mClinicName = String.Empty
        ' CStr(False) yields "False", which keeps this string field readable as a Boolean word.
        mWithAppointment = CStr(False)
        mCertEffectiveDate = Nothing
        mCertEndDate = Nothing
        mAppointmentDate = Nothing

        ' Both counts start at zero, the same value an Integer field has by default.
        mParticipantsWithoutAppointment = 0
        mParticipantsWithAppointment = 0

    End Sub


    ''' <summary>
    ''' Performs no checks, so every item passes whatever its contents, including empty names and
    ''' Date.MinValue dates.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class

Public Class ParticipantHighRiskListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Reads go through CType. If the base collection holds an element of another type, this
    ''' indexer throws InvalidCastException; a Nothing element comes back as Nothing. The setter
    ''' hands the value straight to the base, with no check beyond the parameter type.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As ParticipantHighRiskListItem
        Get
            Return CType(MyBase.Item(index), ParticipantHighRiskListItem)
        End Get
        Set(ByVal Value As ParticipantHighRiskListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
