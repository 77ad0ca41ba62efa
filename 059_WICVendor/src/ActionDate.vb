''' <summary>
''' The number of days allowed before an action is due for one event or follow-up type.
''' Description is filled from the local dictionary and is not stored.
''' </summary>
Public Class ActionDate
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "
    Private mEventFollowupId As Integer
    Private mDays As Integer
    Private mDescription As String
#End Region

#Region " Public Properties "

    Public Property EventFollowupId() As Integer
        Get
            Return mEventFollowupId
        End Get
        Set(ByVal Value As Integer)
            mEventFollowupId = Value
        End Set
    End Property

    Public Property Days() As Integer
        Get
            Return mDays
        End Get
        Set(ByVal Value As Integer)
            mDays = Value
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

#End Region

#Region " Object Constructor "

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.ActionDateMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mEventFollowupId = 0
        mDays = 0
        mDescription = String.Empty
    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
