''' <summary>
''' Only the values 0 to 3 exist; the last four names are aliases of the Custom members.
''' </summary>
Public Enum EventSubTypeEnum As Integer
    None = 0
    CustomLetter = 1
    CustomEmail = 2
    CustomFax = 3
    Print = CustomLetter
    PrintReceipt = CustomLetter
    EmailReceipt = CustomEmail
    FaxReceipt = CustomFax
End Enum
