''' <summary>
''' Message numbers (ResourceManager.xml) of the checks made when a staff member saves a
''' participant's contact.
''' </summary>
Public Enum StaffParticipantSaveErrors As Integer
    ''' <summary>"The contact date must be later than {date of most previous goal setting record}."</summary>
    EducationDateOlder = 10130
End Enum
