''' <summary>
''' The create-participant wizard's choices for what follows a completed prescreening. The state
''' business rule SCREENAFTERPRESCREEN (BusinessRules.GetScreenAfterPrescreen) holds one of these
''' values, and the prescreen form preselects the matching "On completion" option.
''' </summary>
Public Class frmCreateParticipantWizard

    Public Enum AfterPrescreenOptions
        AddAnotherMember = 1
        GoBackToParticpantList = 2
        OpenParticipantFolder = 3
    End Enum

End Class
