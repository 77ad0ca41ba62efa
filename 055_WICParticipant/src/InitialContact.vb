' Records a participant's first contact and the appointment offered then. It links to a
' certification through CertificationID and carries audit fields. InitObject binds
' InitialContactMapping, loads field values and resets the keys, dates and other fields.
' InitialContacts is a serializable typed list of contacts. Its Copy produces an independent
' collection by writing the list to XML and reading it back.
Imports DRALENIA
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

#Region " InitialContact "
''' <summary>
''' Every property is a plain stored value, and no validation runs, because Verify is empty.
''' </summary>
Public Class InitialContact
    Inherits BPDS.BusinessObject

#Region " Properties "
    Private mInitialContactId As Integer

    'primary keys
    Public Property InitialContactId() As Integer
        Get
            Return mInitialContactId
        End Get
        Set(ByVal Value As Integer)
            mInitialContactId = Value
        End Set
    End Property
    Private mStateWicId As String
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ' Required fields
    Private mInitialContactDate As Date
    Public Property InitialContactDate() As Date
        Get
            Return mInitialContactDate
        End Get
        Set(ByVal Value As Date)
            mInitialContactDate = Value
        End Set
    End Property
    ''' <summary>
    ''' The property keeps the spelling AppointmentOfferredDate, so callers must use that exact
    ''' name.
    ''' </summary>
    Private mAppointmentOfferredDate As Date
    Public Property AppointmentOfferredDate() As Date
        Get
            Return mAppointmentOfferredDate
        End Get
        Set(ByVal Value As Date)
            mAppointmentOfferredDate = Value
        End Set
    End Property

    ' Non-required properties
    Private mInitialContactType As Integer
    ''' <summary>
    ''' InitialContactType starts at 0 in InitObject. No code here maps the number to a contact
    ''' type.
    ''' </summary>
    Public Property InitialContactType() As Integer
        Get
            Return mInitialContactType
        End Get
        Set(ByVal Value As Integer)
            mInitialContactType = Value
        End Set
    End Property
    Private mWICStatus As String
    Public Property WICStatus() As String
        Get
            Return mWICStatus
        End Get
        Set(ByVal Value As String)
            mWICStatus = Value
        End Set
    End Property
    Private mComments As String
    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal Value As String)
            mComments = Value
        End Set
    End Property

    'Foreign Key
    Private mCertificationID As Integer
    Public Property CertificationID() As Integer
        Get
            Return mCertificationID
        End Get
        Set(ByVal Value As Integer)
            mCertificationID = Value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property
    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property
    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' InitObject does not reset this flag. A new object still starts False, the Boolean default.
    ''' </summary>
    Private mNewContactAdded As Boolean
    Public Property NewContactAdded() As Boolean
        Get
            Return mNewContactAdded
        End Get
        Set(ByVal Value As Boolean)
            mNewContactAdded = Value
        End Set
    End Property



    ''' <summary>
    ''' Unlike NewContactAdded, InitObject resets this flag to False explicitly.
    ''' </summary>
    Private mInitialMigrant As Boolean

    Public Property InitialMigrant() As Boolean
        Get
            Return mInitialMigrant
        End Get
        Set(ByVal Value As Boolean)
            mInitialMigrant = Value
        End Set
    End Property
#End Region


    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()

        ' begin property group - Foreign Keys
        Me.FieldMappings = InitialContactMapping.GetMappings()
        ' Load receives the mappings assigned on the previous line, so these two calls must stay
        ' in this order.
        FieldValues.Load(Me.FieldMappings)
        ' end property group - Foreign Keys

        ' begin property group - Primary Key
        mInitialContactId = 0
        mStateWicId = ""
        ' end property group - Primary Key

        mInitialContactDate = Nothing
        mAppointmentOfferredDate = Nothing
        mInitialContactType = 0
        mWICStatus = ""
        mInitialMigrant = False
        mCertificationID = 0
        mComments = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class
#End Region

#Region " InitialContacts "
''' <summary>
''' The collection is marked Serializable. Copy does not rely on that attribute: it uses the
''' Translator's XML round trip.
''' </summary>
<Serializable()> _
Public Class InitialContacts
    Inherits BPDS.BusinessObjectCollection

    ' Note: If you need to add functionality to handle collections then add them to this
    '       class, not the base class.

    Default Public Shadows Property Item(ByVal index As Integer) As InitialContact
        Get
            ' DirectCast throws InvalidCastException if another type is stored through the base
            ' collection.
            Return DirectCast(MyBase.Item(index), InitialContact)
        End Get
        Set(ByVal Value As InitialContact)
            MyBase.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike IncomeItems.Copy, this overload returns InitialContacts directly, so callers need no
    ''' cast. The copy is rebuilt from the XML text.
    ''' </summary>
    Public Overloads Function Copy() As InitialContacts
        Dim dalTrans As New BPDS.DataAccess.Translator
        Dim oCopy As New InitialContacts
        Try
            Dim xml As String = String.Empty
            dalTrans.toXML(Me, xml)

            ' The parentheses make VB pass oCopy by value. fromXML can fill the existing
            ' collection, but if its parameter is ByRef, any reassignment of that parameter is not
            ' seen here.
            dalTrans.fromXML(xml, (oCopy))
        Catch ex As Exception
            ' A Translator failure reaches the caller as an exception instead of returning an
            ' empty or partial copy.
            Throw ex
        Finally
            dalTrans = Nothing
        End Try

        Return oCopy

    End Function

End Class
#End Region
