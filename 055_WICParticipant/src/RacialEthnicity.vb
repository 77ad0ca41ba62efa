''' <summary>
''' Race ids of the remote immunization registry that QueuedCommunicationOfParticipants sends a participant's
''' race to (DetermineEvneniaRacialIDFromRacialCode): 0 when the participant declined to answer, like the
''' registry's 0 for an unknown gender or marital status, then the races in the order that method lists them.
''' </summary>
Public Enum RacialEthnicity As Integer
    DeclineToAnswer = 0
    Hispanic_Latno_Spanish_Heritage = 1
    Americanspan_Ameri_Indian_AK_Native = 2
    Asian = 3
    Black_Or_African_Amer = 4
    Native_Hawaiina_Pacific_Islander = 5
    White_Or_Caucasian = 6
End Enum
