' Extends Alert with the member's name parts for list display and an AlertType label derived from
' IsHousehold. It reuses the Alert field mappings and replaces both initialization and validation.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class AlertListItem
    Inherits Alert

#Region " Local Variables and Class Properties "

    Private mMemberFirstName As String
    Private mMemberLastName As String
    Private mMemberMiddleInitial As String
    Private mAlertType As String

    Public Property MemberFirstName() As String
        Get
            Return mMemberFirstName
        End Get
        Set(ByVal Value As String)
            mMemberFirstName = Value
        End Set
    End Property

    Public Property MemberLastName() As String
        Get
            Return mMemberLastName
        End Get
        Set(ByVal Value As String)
            mMemberLastName = Value
        End Set
    End Property


    Public Property MemberMiddleInitial() As String
        Get
            Return mMemberMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMemberMiddleInitial = Value
        End Set
    End Property

    ''' <summary>
    ''' Recomputed on every read, so the label always follows the current IsHousehold value: True
    ''' yields "Household" and False yields "Individual".
    ''' </summary>
    Public ReadOnly Property AlertType() As String
        Get
            If IsHousehold Then
                mAlertType = "Household"
            Else
                mAlertType = "Individual"
            End If
            Return mAlertType
        End Get
    End Property

#End Region

#Region " Construction "

    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.AlertMapping.GetMappings()
        Me.FieldValues.Load(FieldMappings)

        ' Only the name fields are set here, and each starts as an empty string.
        Me.mMemberFirstName = ""
        Me.mMemberLastName = ""
        Me.mMemberMiddleInitial = ""
    End Sub

#End Region

    ''' <summary>
    ''' Because this override is empty, the Alert message and active-date checks do not run for list
    ''' items.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
