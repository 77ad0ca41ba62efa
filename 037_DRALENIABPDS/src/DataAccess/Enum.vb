Namespace DataAccess
Public Enum ColumnListUsage
    useForSelect = 0
    useForInsert = 1
End Enum

''' <summary>
''' The numbers are set explicitly and are not sequential. HasChanged compares DatabaseType against
''' Numeric.
''' </summary>
Public Enum DataType
    Numeric = 7
    VarChar = 16
    DateTime = 6
    Character = 2
    Blob = 1
    Bool = 3
End Enum

Public Enum OperatorType
    otEquals = 0
    otNotEquals = 1
    otLike = 2
    otIn = 3
    otNotIn = 4
    otLessThan = 5
    otLessThanOrEqualTo = 6
    otGreaterThan = 7
    otGreaterThanOrEqualTo = 8
    otSoundsLike = 9
    otBetween = 10
    otIsNull = 11
    otIsNotNull = 12
End Enum

Public Enum ComparerType
    ctNone = 0
    ctAnd = 1
    ctOr = 2
End Enum

Public Enum SortDirection
    sdAscending = 0
    sdDescending = 1
End Enum

''' <summary>
''' The numbers equal those of System.Data.ParameterDirection.
''' </summary>
Public Enum ParameterDirection
    Input = 1
    Ouput = 2
    InputOutput = 3
    ReturnValue = 6
End Enum
End Namespace
