' Holds one invitation row in typed fields. On construction it binds itself to the field map built
' by InvitationMapping.GetMappings and loads the framework's FieldValues from that map. The
' constructor calls InitObject, which must assign FieldMappings before FieldValues.Load reads it
' and then resets every backing field.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class Invitation
    Inherits BusinessObject

    Private mInvitationId As Integer
    Private mSurveyInviteeId As Integer
    Private mInvitationTypeCd As String
    Private mDttmEmailSent As Date
    Private mResponsePeriod As Integer

    Public Property InvitationId() As Integer
        Get
            Return mInvitationId
        End Get
        Set(ByVal Value As Integer)
            mInvitationId = Value
        End Set
    End Property

    Public Property SurveyInviteeId() As Integer
        Get
            Return mSurveyInviteeId
        End Get
        Set(ByVal Value As Integer)
            mSurveyInviteeId = Value
        End Set
    End Property

    Public Property InvitationTypeCd() As String
        Get
            Return mInvitationTypeCd
        End Get
        Set(ByVal Value As String)
            mInvitationTypeCd = Value
        End Set
    End Property

    Public Property DttmEmailSent() As Date
        Get
            Return mDttmEmailSent
        End Get
        Set(ByVal Value As Date)
            mDttmEmailSent = Value
        End Set
    End Property

    Public Property ResponsePeriod() As Integer
        Get
            Return mResponsePeriod
        End Get
        Set(ByVal Value As Integer)
            mResponsePeriod = Value
        End Set
    End Property

    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = InvitationMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' Assigning Nothing leaves the Integer fields at 0 and the Date field at Date.MinValue.
        ' The string field starts as an empty string rather than Nothing.
        mInvitationId = Nothing
        mSurveyInviteeId = Nothing
        mInvitationTypeCd = ""
        mDttmEmailSent = Nothing
        mResponsePeriod = Nothing
    End Sub

    Public Overrides Sub Verify()
    End Sub
End Class
