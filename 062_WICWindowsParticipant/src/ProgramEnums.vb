''' <summary>
''' Values the participant programs share.
''' </summary>
Public NotInheritable Class ProgramEnums

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Window icons, by their ResourceManager icon number.
    ''' </summary>
    Public Enum ResourceListIcons As Integer
        ParticipantMgmt = ResourceManager.IconResourceLocatorTypeEnum.Participant
    End Enum

End Class
