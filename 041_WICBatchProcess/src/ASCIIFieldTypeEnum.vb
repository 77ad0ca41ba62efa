''' <summary>
''' Kinds of field value a column in an ASCII file can hold.
''' </summary>
Public Enum ASCIIFieldTypeEnum
    afChar
    afDate
    afDecimal
    afNumString
    afInt
    afDouble
    afCharBoolean
End Enum
