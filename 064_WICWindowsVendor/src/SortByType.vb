''' <summary>
''' Names two sort kinds, Method and Property, with default values 0 and 1.
''' </summary>
Public Enum SortByType
    [Method]
    [Property]
End Enum
