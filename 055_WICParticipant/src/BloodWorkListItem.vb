Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Mapping
Imports Wic.Participant.Mapping


Public Class BloodWorkListItem
    'This class was added just to retrieve general information in a structured way so that VSF can display
    'this information in a vsf flexgrid. The class BloodWork could not be used for this puspose as GetBloodWork Stored Procedure 
    'returned 50 columns of information which made it impossible to even query the result set in SELECT statement.
    Inherits BusinessObject


#Region " Member variables and properties "


    Private mStateWicId As String
    Public Property StateWicId() As String
        Get
            Return (mStateWicId)
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the dates in Certification, this getter returns the stored value with its time of day
    ''' unchanged.
    ''' </summary>
    Private mPossibleTerminationDate As Date
    Public Property PossibleTerminationDate() As Date
        Get
            Return mPossibleTerminationDate
        End Get
        Set(ByVal Value As Date)
            mPossibleTerminationDate = Value
        End Set
    End Property

    Private mParticipantName As String
    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal Value As String)
            mParticipantName = Value
        End Set
    End Property

    Private mResultDate As Date
    Public Property ResultDate() As Date
        Get
            Return (mResultDate)
        End Get
        Set(ByVal Value As Date)
            mResultDate = Value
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

    Private mServiceSiteName As String
    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property

    Private mClinicId As String
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Private mAgencyId As String
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property


    Private mLastName As String
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

#End Region

#Region " BPDSBusinessObject Methods "
    ' Default constructor
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' FieldMappings has to be set before FieldValues.Load reads it. An unset ResultDate or
    ''' PossibleTerminationDate reads as Date.MinValue. Strings start as String.Empty rather than
    ''' Nothing, so grid cells show blank instead of needing a null check.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Initialize column mappings
        FieldMappings = BloodWorkListItemMapping.GetMappings()

        ' Load field value collection from FieldMappings for change logging
        FieldValues.Load(FieldMappings)

        mStateWicId = String.Empty
        mPossibleTerminationDate = Date.MinValue
        mParticipantName = String.Empty
        mResultDate = Date.MinValue
        mAgencyName = String.Empty
        mServiceSiteName = String.Empty
        mClinicId = String.Empty
        mAgencyId = String.Empty
        mLastName = String.Empty

    End Sub

#End Region


#Region " Validation Rules Implementation "

    ' Verify object fields for consistency and integrity before persistence
    Public Overrides Sub Verify()

    End Sub


#End Region

End Class
