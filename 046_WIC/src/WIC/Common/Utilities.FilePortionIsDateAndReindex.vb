Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Which records of a fixed-width bank file ImportManager.ProcessFile keeps: All (header,
        ''' detail, balance and trailer records), Detail (the detail records), Header (the summary
        ''' balance lines) or Footer (the trailer record).
        ''' </summary>
        Public Enum FilePortion
            All
            Detail
            Header
            Footer
        End Enum

        ''' <summary>
        ''' Whether a value is a date or text that reads as one, as Visual Basic's IsDate; files
        ''' that import WIC.Common.Utilities reach it as IsDate(value).
        ''' </summary>
        Public Shared Function IsDate(ByVal value As Object) As Boolean
            Return Microsoft.VisualBasic.Information.IsDate(value)
        End Function

        ''' <summary>
        ''' A database value, or the default of its type when it is DBNull or Nothing (see IsNull),
        ''' e.g. for SQL text: a null count gives 0.
        ''' </summary>
        Public Shared Function IsItNull(ByVal value As Object, ByVal type As SQLDBTypeEnum) As Object
            Return IsNull(value, type)
        End Function

        ''' <summary>
        ''' Rebuilds every index of a table (after a bulk insert), through the given data helper;
        ''' the connection is closed afterwards unless a transaction is running.
        ''' </summary>
        Public Shared Sub ReindexTable(ByVal tableName As String, ByVal dbHelper As DRALENIA.BPDS.DataAccess.DBHelper)
            Try
                dbHelper.ExecuteNonQuery("ALTER INDEX ALL ON " & tableName & " REBUILD")
            Finally
                If Not dbHelper.inTransaction AndAlso dbHelper.DatabaseConnection.State = ConnectionState.Open Then
                    dbHelper.DatabaseConnection.Close()
                End If
            End Try
        End Sub

    End Class

End Namespace
