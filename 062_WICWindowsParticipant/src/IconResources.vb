''' <summary>
''' Icons of the participant windows, by their ResourceManager icon number.
''' </summary>
Public Enum IconResources As Integer
    ParticipantLargeIcon = ResourceManager.IconResourceLocatorTypeEnum.Participant
End Enum
