''' <summary>
''' Data type codes of the stored procedure parameters handed to SystemManager.GetSprocDataSet,
''' which reads each code back as a SqlDbType.
''' </summary>
Public Enum ParamDataTypeEnum
    [Char] = SqlDbType.Char
    [Integer] = SqlDbType.Int
    SmallInteger = SqlDbType.Int
End Enum
