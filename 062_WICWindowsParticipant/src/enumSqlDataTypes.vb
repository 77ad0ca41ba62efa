''' <summary>
''' Parameter types for the stored procedure calls made through SystemServicesAgent.GetSprocDataSet.
''' Each value is the System.Data.SqlDbType of the same name, written into the parameter array as
''' its number.
''' </summary>
Public Enum enumSqlDataTypes As Integer
    sqlNVarChar = SqlDbType.NVarChar
End Enum
