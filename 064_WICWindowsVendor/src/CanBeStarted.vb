''' <summary>
''' Opening types of the closing follow-up rules (ClosingFollowupActivity.Type). A BeginOnly type
''' can be started but is closed by no follow-up, so the event tree skips it.
''' </summary>
Public Enum CanBeStarted As Integer
    BeginOnly = 3
End Enum
