''' <summary>
''' Seven statuses, 1 through 7; an unset variable holds 0, which names none of them.
''' </summary>
Public Enum CurrentStatusEnum As Integer
    Applicant = 1
    Waiting_List = 2
    Enrolled = 3
    Administrative_Terminated = 4
    Disqualified = 5
    Denied = 6
    Probation = 7
End Enum
