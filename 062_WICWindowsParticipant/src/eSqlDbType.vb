Namespace Global.WIC.ServiceAgents.WicSystemService

    ''' <summary>
    ''' Parameter types for the stored procedure calls made through SystemServicesAgent.GetSprocDataSet.
    ''' Each value is the System.Data.SqlDbType of the same name, written into the parameter array as
    ''' its number.
    ''' </summary>
    Public Enum eSqlDbType As Integer
        Bit = SqlDbType.Bit
        [Char] = SqlDbType.Char
        Int = SqlDbType.Int
        VarChar = SqlDbType.VarChar
    End Enum

End Namespace
