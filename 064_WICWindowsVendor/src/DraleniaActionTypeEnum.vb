''' <summary>
''' Action of a save passed to the vendor services as its event id text.
''' </summary>
Public Enum DraleniaActionTypeEnum
    Add = 1
End Enum
