' Holds one medical provider record as a business object: an integer id, a name, an agency id, an
' active flag, and who created and last changed it and when. Each property reads and writes its
' own private field directly, with no checks or change tracking. InitObject first attaches the
' field mappings from MedicalProviderMapping and loads FieldValues from them, then resets every
' field to a default. Verify is empty, so this class adds no validation of its own.
Imports Wic.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Participant.Mapping


Public Class MedicalProvider
    Inherits DRALENIA.BPDS.BusinessObject

#Region "	Constructors	"
    ''' <summary>
    ''' The constructor does nothing itself; the explicit field defaults are set in InitObject
    ''' instead.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region


#Region "-- Private Fields --"


    Private mMedicalProviderId As Int32

    Private mMedicalProviderName As String

    Private mAgencyID As String

    Private mIsActive As Boolean

    Private mCreateUserId As String

    Private mCreateDate As DateTime

    Private mModifyUserId As String

    Private mModifyDate As DateTime


#End Region


#Region  "-- Public Properties --"

    Public Property MedicalProviderId() As Int32
        Get
            Return mMedicalProviderId
        End Get
        Set(ByVal Value As Int32)
            mMedicalProviderId = Value
        End Set
    End Property


    Public Property MedicalProviderName() As String
        Get
            Return mMedicalProviderName
        End Get
        Set(ByVal Value As String)
            mMedicalProviderName = Value
        End Set
    End Property

    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal Value As String)
            mAgencyID = Value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property


    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property


    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property


    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property


    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region


#Region "-- Methods --"

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, because Load is passed the mappings
    ''' just stored on Me.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = MedicalProviderMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)

        Me.mMedicalProviderId = 0
        ' Strings start as String.Empty rather than Nothing, so reading a fresh object's text
        ' properties never yields a null reference.
        Me.mMedicalProviderName = String.Empty
        Me.mAgencyID = String.Empty
        Me.mIsActive = False
        Me.mCreateUserId = String.Empty
        ' Both dates start at Date.MinValue, since DateTime is a value type and cannot be Nothing.
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = String.Empty
        Me.mModifyDate = Date.MinValue

    End Sub

    ''' <summary>
    ''' Empty override: no field of a provider is checked.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region


End Class
