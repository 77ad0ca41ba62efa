' Holds one default appointment duration record for an agency, clinic and appointment type, with
' the user and date of its creation and last change. The constructor calls InitObject, which binds
' the object to the field mappings from Mapping.DefaultDurationMapping, loads FieldValues from
' them, and then resets every private member to an empty string, zero or Nothing. The properties
' read and write the private members directly and do not touch FieldValues.
Namespace WIC.Calendar

    Public Class DefaultDuration
        Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Data Members"

        'The following private data members correspond to data fields of the DefaultDurations table of the
        '     BPDS_WIC database.
        Private mAgencyId As String
        ''' <summary>
        ''' ClinicId is a String while AppointmentTypeId is an Integer, so any code comparing these
        ''' keys must match those types.
        ''' </summary>
        Private mClinicId As String
        Private mClinicName As String
        Private mAppointmentTypeId As Integer
        Private mDefaultDuration As Integer
        Private mCreateUser As String
        Private mCreateDate As Date
        Private mModifyUser As String
        Private mModifyDate As Date
#End Region

#Region "Public Properties"
        'Individual public properties associated with the individual private data members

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

        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal value As String)
                mClinicName = value
            End Set
        End Property
        Public Property AppointmentTypeId() As Integer
            Get
                Return mAppointmentTypeId
            End Get
            Set(ByVal value As Integer)
                mAppointmentTypeId = value
            End Set
        End Property
        ''' <summary>
        ''' The public name is Duration but the backing field is mDefaultDuration, so search for
        ''' both names when tracing this value.
        ''' </summary>
        Public Property Duration() As Integer
            Get
                Return mDefaultDuration
            End Get
            Set(ByVal value As Integer)
                mDefaultDuration = value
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

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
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

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property

#End Region

        Public Sub New()

            'Initialize the private data members for the object.
            InitObject()

        End Sub

#Region "Protected Methods"
        Protected Overrides Sub InitObject()

            'Maps the object to a database table.
            FieldMappings = Mapping.DefaultDurationMapping.GetMappings

            'Loads the FieldValues ListDictionary from the field mappings associated with this object,
            '     initializes the private data members, and sets the value type for each of the data fields.
            FieldValues.Load(FieldMappings)

            ' These resets run after the load, so they are the starting values of every new
            ' instance: empty text, and zero for both integer fields.
            mAgencyId = ""
            mClinicId = ""
            mClinicName = ""
            mAppointmentTypeId = 0
            mDefaultDuration = 0
            mCreateUser = ""
            ' Nothing assigned to a Date gives Date.MinValue rather than a null, so an unset audit
            ' date reads as that minimum value.
            mCreateDate = Nothing
            mModifyUser = ""
            mModifyDate = Nothing
        End Sub
#End Region

#Region "Public Methods"
        Public Overrides Sub Verify()
        End Sub
#End Region

    End Class

End Namespace
