''' <summary>
''' Message numbers (ResourceManager.xml) of general save errors.
''' </summary>
Public Enum GeneralErrors As Integer
    ''' <summary>"{Control Label} already exists."</summary>
    ItemAlreadyExists = 10375
End Enum
