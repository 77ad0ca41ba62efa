Imports DRALENIA.BPDS.DataAccess


Namespace WIC.Common
''' <summary>
'''  Helper functions and methods to assist in constructing SQL commands and parameter values.
''' </summary>
Public Module modSqlCommand

#Region " Public Methods "

#Region " AddParameter "

    ' Insert SqlParameters into the collection of the data adapter command object.
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Boolean)
        ' In Visual Basic True is -1, and -1 And 1 gives 1, so the bit is 1 for True and 0 for
        ' False.
        cmd.Parameters.Add(ParameterName, SqlDbType.Bit).Value = CType(Value And 1, Byte)
    End Sub

    ' Insert SqlParameters into the collection of the data adapter command object.
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Byte)
        ' Zero is added as a real value, unlike empty strings, empty GUIDs and unset dates, which
        ' add nothing.
        cmd.Parameters.Add(ParameterName, SqlDbType.TinyInt).Value = Value
    End Sub

    ' Insert SqlParameters into the collection of the data adapter command object.
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Byte())

        ' Nothing and zero-length arrays add no parameter, so the command runs without that
        ' argument.
        If Value IsNot Nothing AndAlso Value.Length > 0 Then
            cmd.Parameters.Add(ParameterName, SqlDbType.VarBinary).Value = Value
        End If

    End Sub

    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Char)

        ' CStr of a Char is always one character, so this test always passes and the parameter is
        ' always added.
        If Not String.IsNullOrEmpty(CStr(Value)) Then
            cmd.Parameters.Add(ParameterName, SqlDbType.VarChar).Value = Value
        End If

    End Sub

    ' Insert SqlParameters into the collection of the data adapter command object.
    ' * use SqlDbType.DateTime instead of SqlDbType.SmallDateTime
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As System.DateTime)

        ' Both bounds are strict: MinValue, the default of an unset Date, and MaxValue add no
        ' parameter.
        If System.DateTime.MinValue < Value AndAlso System.DateTime.MaxValue > Value Then
            cmd.Parameters.Add(ParameterName, SqlDbType.DateTime).Value = Value
        End If

    End Sub

    ''' <summary>
    ''' All numeric overloads add zero as a value; only the reference-like types and dates have an
    ''' empty marker.
    ''' </summary>
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Decimal)
        cmd.Parameters.Add(ParameterName, SqlDbType.Decimal).Value = Value
    End Sub


    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Double)
        cmd.Parameters.Add(ParameterName, SqlDbType.Float).Value = Value
    End Sub


    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Integer)
        cmd.Parameters.Add(ParameterName, SqlDbType.Int).Value = Value
    End Sub


    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Long)
        cmd.Parameters.Add(ParameterName, SqlDbType.BigInt).Value = Value
    End Sub


    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Short)
        cmd.Parameters.Add(ParameterName, SqlDbType.SmallInt).Value = Value
    End Sub


    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Single)
        cmd.Parameters.Add(ParameterName, SqlDbType.Real).Value = Value
    End Sub

    ' * include CType(NULL, STRING) and CType(NULL, VARCHAR)
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As String)

        ' Nothing and "" are both skipped; a string of spaces is still added.
        If Not String.IsNullOrEmpty(Value) Then
            cmd.Parameters.Add(ParameterName, SqlDbType.VarChar).Value = Value
        End If

    End Sub

    ' * include CType(NULL, GUID) and CType(NULL, UNIQUEIDENTIFIER)
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Guid)

        ' Guid.Empty serves as the unset marker and adds no parameter.
        If Not Value.Equals(Guid.Empty) Then
            cmd.Parameters.Add(ParameterName, SqlDbType.UniqueIdentifier).Value = Value
        End If

    End Sub

    ' * include TINYINT
    ' * Handle NULL
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Object)

        ' Nothing and DBNull add no parameter. A boxed Nullable with a value arrives as its
        ' underlying type and is matched; a runtime type not listed below, such as SByte or
        ' TimeSpan, adds nothing and raises no error.
        If Value IsNot Nothing AndAlso Not TypeOf Value Is DBNull Then

            If TypeOf Value Is Boolean Then
                AddParameter(cmd, ParameterName, CBool(Value))
            ElseIf TypeOf Value Is Byte Then
                AddParameter(cmd, ParameterName, CByte(Value))
            ElseIf TypeOf Value Is Byte() Then
                AddParameter(cmd, ParameterName, CType(Value, Byte()))
            ElseIf TypeOf Value Is Char Then
                AddParameter(cmd, ParameterName, CChar(Value))
            ElseIf TypeOf Value Is System.DateTime Then
                AddParameter(cmd, ParameterName, CDate(Value))
            ElseIf TypeOf Value Is Decimal Then
                AddParameter(cmd, ParameterName, CDec(Value))
            ElseIf TypeOf Value Is Double Then
                AddParameter(cmd, ParameterName, CDbl(Value))
            ElseIf TypeOf Value Is Integer Then
                AddParameter(cmd, ParameterName, CInt(Value))
            ElseIf TypeOf Value Is Long Then
                AddParameter(cmd, ParameterName, CLng(Value))
            ElseIf TypeOf Value Is Short Then
                AddParameter(cmd, ParameterName, CShort(Value))
            ElseIf TypeOf Value Is Single Then
                AddParameter(cmd, ParameterName, CSng(Value))
            ElseIf TypeOf Value Is String Then
                AddParameter(cmd, ParameterName, CStr(Value))
            ElseIf TypeOf Value Is Guid Then
                Dim guidValue As Guid = CType(Value, Guid)
                AddParameter(cmd, ParameterName, guidValue)
            End If

        End If

    End Sub

    ' * include TINYINT
    ' * Handle NULL
    Public Sub AddParameter(ByVal cmd As SqlClient.SqlCommand, ByVal ParameterName As String, ByVal Value As Object, ByVal CastType As System.Type)

        ' Any conversion failure, for example CInt(DBNull.Value) or CInt("abc"), is swallowed, and
        ' the parameter is simply not added.
        Try

            ' Unlike the Object overload, Nothing is converted first: CInt(Nothing) gives 0, which
            ' is added, while CStr(Nothing), CDate(Nothing) and a Guid from Nothing land on values
            ' the typed overloads skip.
            If CastType Is GetType(Boolean) Then
                AddParameter(cmd, ParameterName, CBool(Value))
            ElseIf CastType Is GetType(Byte) Then
                AddParameter(cmd, ParameterName, CByte(Value))
            ElseIf CastType Is GetType(Byte()) Then
                AddParameter(cmd, ParameterName, CType(Value, Byte()))
            ElseIf CastType Is GetType(Char) Then
                AddParameter(cmd, ParameterName, CChar(Value))
            ElseIf CastType Is GetType(System.DateTime) Then
                AddParameter(cmd, ParameterName, CDate(Value))
            ElseIf CastType Is GetType(Decimal) Then
                AddParameter(cmd, ParameterName, CDec(Value))
            ElseIf CastType Is GetType(Double) Then
                AddParameter(cmd, ParameterName, CDbl(Value))
            ElseIf CastType Is GetType(Integer) Then
                AddParameter(cmd, ParameterName, CInt(Value))
            ElseIf CastType Is GetType(Long) Then
                AddParameter(cmd, ParameterName, CLng(Value))
            ElseIf CastType Is GetType(Short) Then
                AddParameter(cmd, ParameterName, CShort(Value))
            ElseIf CastType Is GetType(Single) Then
                AddParameter(cmd, ParameterName, CSng(Value))
            ElseIf CastType Is GetType(String) Then
                AddParameter(cmd, ParameterName, CStr(Value))
            ElseIf CastType Is GetType(Guid) Then
                Dim guidValue As Guid = CType(Value, Guid)
                AddParameter(cmd, ParameterName, guidValue)
            End If

        Catch ex As Exception
            ' Do nothing if we hit an exception.
        End Try

    End Sub

#End Region

#Region " ExecuteNonQuery "

    '''<summary>
    ''' Execute the ExecuteNonQuery method.
    '''</summary>
    Public Sub ExecuteNonQuery(ByVal cmd As SqlClient.SqlCommand, ByVal DBHelper As DBHelper)

        ' If in transaction, then use the current transaction from the DBHelper.
        If DBHelper.inTransaction = True Then
            ' SqlClient refuses to run a command on a connection with a pending transaction unless
            ' Transaction is set to it, so this must happen before executing; outside a
            ' transaction the property is left as it is.
            cmd.Transaction = (DBHelper.Transaction)
        End If

        ' Execute the method.
        DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

    End Sub

    '''<summary>
    ''' Execute the ExecuteNonQuery method with an update.
    '''</summary>
    Public Sub ExecuteNonQueryUpdate(ByVal cmd As SqlClient.SqlCommand, ByVal DBHelper As DBHelper)

        ' If not in transaction, begin a new transaction from the DBHelper.
        If DBHelper.inTransaction = False Then

            ' Get a new transaction.
            cmd.Transaction = DBHelper.BeginTrans()

            ' Execute the method.
            DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

            ' Commit the transaction.
            DBHelper.CommitTrans()

        Else

            ' If in transaction, then use the current transaction from the DBHelper.
            cmd.Transaction = (DBHelper.Transaction)

            ' Execute the method.
            DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

        End If

    End Sub

#End Region

#Region " ExecuteScalar "

    '''<summary>
    ''' Execute the ExecuteScalar method.
    '''</summary>
    Public Function ExecuteScalar(ByVal cmd As SqlClient.SqlCommand, ByVal DBHelper As DBHelper) As Object

        ' If in transaction, then use the current transaction from the DBHelper.
        If DBHelper.inTransaction = True Then
            ' Same rule as ExecuteNonQuery: the command must carry the open transaction before it
            ' runs.
            cmd.Transaction = (DBHelper.Transaction)
        End If

        ' Execute the method.
        Return (DBUtil.ExecuteScalar(cmd, DBHelper.DatabaseConnection))

    End Function

    '''<summary>
    ''' Execute the ExecuteScalar method with an update.
    '''</summary>
    Public Function ExecuteScalarUpdate(ByVal cmd As SqlClient.SqlCommand, ByVal DBHelper As DBHelper) As Object

        ' Outside a transaction this call owns one: it begins, executes and commits, so the write
        ' stands alone. Inside a caller's transaction it only joins, and the caller commits. If
        ' execution throws, CommitTrans is not reached and nothing here rolls back.
        Dim Result As Object = Nothing

        ' If not in transaction, begin a new transaction from the DBHelper.
        If DBHelper.inTransaction = False Then

            ' Get a new transaction.
            cmd.Transaction = DBHelper.BeginTrans()

            ' Execute the method.
            Result = (DBUtil.ExecuteScalar(cmd, DBHelper.DatabaseConnection))

            ' Commit the transaction.
            DBHelper.CommitTrans()

        Else

            ' If in transaction, then use the current transaction from the DBHelper.
            cmd.Transaction = (DBHelper.Transaction)

            ' Execute the method.
            Result = (DBUtil.ExecuteScalar(cmd, DBHelper.DatabaseConnection))

        End If

        Return (Result)

    End Function

#End Region

#Region " ExecuteDataTable "

    '''<summary>
    ''' Execute the ExecuteDataTable method.
    '''</summary>
    Public Function ExecuteDataTable(ByVal cmd As SqlClient.SqlCommand, ByVal DBHelper As DBHelper) As DataTable

        ' If in transaction, then use the current transaction from the DBHelper.
        If DBHelper.inTransaction = True Then
            ' Same rule as ExecuteNonQuery: the command must carry the open transaction before it
            ' runs.
            cmd.Transaction = (DBHelper.Transaction)
        End If

        ' Execute the method.
        Return (DBUtil.ExecuteDataTable(cmd, DBHelper.DatabaseConnection))

    End Function

    '''<summary>
    ''' Execute the ExecuteDataTable method with an update.
    '''</summary>
    Public Function ExecuteDataTableUpdate(ByVal cmd As SqlClient.SqlCommand, ByVal DBHelper As DBHelper) As DataTable

        ' Same ownership as ExecuteScalarUpdate: commit only a transaction begun here, never the
        ' caller's.
        Dim Result As DataTable = Nothing

        ' If not in transaction, begin a new transaction from the DBHelper.
        If DBHelper.inTransaction = False Then

            ' Get a new transaction.
            cmd.Transaction = DBHelper.BeginTrans()

            ' Execute the method.
            Result = (DBUtil.ExecuteDataTable(cmd, DBHelper.DatabaseConnection))

            ' Commit the transaction.
            DBHelper.CommitTrans()

        Else

            ' If in transaction, then use the current transaction from the DBHelper.
            cmd.Transaction = (DBHelper.Transaction)

            ' Execute the method.
            Result = (DBUtil.ExecuteDataTable(cmd, DBHelper.DatabaseConnection))

        End If

        Return (Result)

    End Function

#End Region

#Region " ExecuteDataSet "

    '''<summary>
    ''' Execute the ExecuteDataSet method.
    '''</summary>
    Public Function ExecuteDataSet(ByVal cmd As SqlClient.SqlCommand, ByVal DBHelper As DBHelper) As DataSet

        ' If in transaction, then use the current transaction from the DBHelper.
        If DBHelper.inTransaction = True Then
            ' Same rule as ExecuteNonQuery: the command must carry the open transaction before it
            ' runs.
            cmd.Transaction = (DBHelper.Transaction)
        End If

        ' Execute the method.
        Return (DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection))

    End Function

    '''<summary>
    ''' Execute the ExecuteDataSet method with an update.
    '''</summary>
    Public Function ExecuteDataSetUpdate(ByVal cmd As SqlClient.SqlCommand, ByVal DBHelper As DBHelper) As DataSet

        ' Same ownership as ExecuteScalarUpdate: commit only a transaction begun here, never the
        ' caller's.
        Dim Result As DataSet = Nothing

        ' If not in transaction, begin a new transaction from the DBHelper.
        If DBHelper.inTransaction = False Then

            ' Get a new transaction.
            cmd.Transaction = DBHelper.BeginTrans()

            ' Execute the method.
            Result = (DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection))

            ' Commit the transaction.
            DBHelper.CommitTrans()

        Else

            ' If in transaction, then use the current transaction from the DBHelper.
            cmd.Transaction = (DBHelper.Transaction)

            ' Execute the method.
            Result = (DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection))

        End If

        Return (Result)

    End Function

#End Region

#Region " Rollback "

    ''' <summary>
    ''' The Update methods do not roll back when execution throws, so a transaction they began is
    ''' ended through here.
    ''' </summary>
    Public Sub Rollback(ByVal DBHelper As DBHelper)

        DBUtil.Rollback(DBHelper)

    End Sub

#End Region

#Region " Close "

    Public Sub Close(ByVal DBHelper As DBHelper)

        DBUtil.Close(DBHelper)

    End Sub

#End Region

#End Region

#Region " Common Procedures "

#Region " CommandText "

    Public Function ToDebugSQL(ByVal cmd As SqlClient.SqlCommand) As String

        If Not (cmd Is Nothing) Then

            Dim DeclareSQL As String = String.Empty
            Dim ExecSQL As String = String.Empty
            Dim ValuesSQL As String = String.Empty

            If cmd.CommandType = CommandType.StoredProcedure Then
                ExecSQL = "EXEC " & cmd.CommandText
            Else
                ExecSQL = cmd.CommandText
            End If

            ' Declarations and arguments follow the Parameters order; since arguments are passed
            ' by name, that order does not affect binding.
            For i As Integer = 0 To cmd.Parameters.Count - 1

                ' Build the declarations.
                If DeclareSQL.Length > 0 Then
                    DeclareSQL &= vbCrLf
                End If
                DeclareSQL &= "DECLARE " & cmd.Parameters(i).ParameterName

                ' Build the values.
                If ValuesSQL.Length > 0 Then
                    ValuesSQL &= ("," & vbCrLf)
                End If
                ' Each argument is written as @p = @p, so it binds to the declared variable of the
                ' same name.
                ValuesSQL &= vbTab & cmd.Parameters(i).ParameterName & " = " & cmd.Parameters(i).ParameterName

                ' Build the declare statement.
                Dim Value As Object = cmd.Parameters(i).Value
                If Value IsNot Nothing AndAlso Not TypeOf (Value) Is DBNull Then
                    If TypeOf (Value) Is Boolean Then
                        ' Same bit rule as AddParameter(Boolean): True is -1, and -1 And 1 gives
                        ' 1.
                        DeclareSQL &= " BIT = " & CType(Value And 1, Byte).ToString
                    ElseIf TypeOf (Value) Is Byte Then
                        DeclareSQL &= " VARBINARY(1) = " & CStr(Value)
                    ElseIf TypeOf (Value) Is Byte() Then
                        DeclareSQL &= " VARBINARY(MAX) = 0x"
                        Dim sb As New System.Text.StringBuilder
                        Dim buffer As Byte() = CType(Value, Byte())
                        For j As Integer = 0 To buffer.Count - 1
                            ' Each byte becomes two lower-case hex digits: {10, 255} gives 0x0aff.
                            ' An empty array leaves just 0x, an empty binary literal.
                            sb.Append(System.Convert.ToString(buffer(j), 16).PadLeft(2, "0"c))
                        Next
                        If sb.Length > 0 Then
                            DeclareSQL &= sb.ToString
                        End If
                    ElseIf TypeOf (Value) Is Char Then
                        ' Asc returns the character code in the current ANSI code page, so "A"
                        ' gives CHAR(65).
                        DeclareSQL &= " VARCHAR(1) = CHAR(" & Asc(Value) & ")"
                    ElseIf TypeOf (Value) Is Date Then
                        ' Milliseconds are kept to three digits so the value matches what was
                        ' sent.
                        DeclareSQL &= " DATETIME = '" & CType(Value, DateTime).ToString("MM/dd/yyyy HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture) & "'"
                    ElseIf TypeOf (Value) Is Decimal Then
                        DeclareSQL &= " NUMERIC(38, 17) = '" & Convert.ToString(Value, System.Globalization.CultureInfo.InvariantCulture) & "'"
                    ElseIf TypeOf (Value) Is Double Then
                        DeclareSQL &= " NUMERIC(38, 17) = '" & Convert.ToString(Value, System.Globalization.CultureInfo.InvariantCulture) & "'"
                    ElseIf TypeOf (Value) Is Integer Then
                        ' Integer types are declared NUMERIC(38) and quoted; SQL Server converts
                        ' the quoted text when it is assigned.
                        DeclareSQL &= " NUMERIC(38) = '" & Value & "'"
                    ElseIf TypeOf (Value) Is Long Then
                        DeclareSQL &= " NUMERIC(38) = '" & Value & "'"
                    ElseIf TypeOf (Value) Is Short Then
                        DeclareSQL &= " NUMERIC(38) = '" & Value & "'"
                    ElseIf TypeOf (Value) Is Single Then
                        DeclareSQL &= " NUMERIC(38, 17) = '" & Convert.ToString(Value, System.Globalization.CultureInfo.InvariantCulture) & "'"
                    ElseIf TypeOf (Value) Is String Then
                        ' Doubling quotes keeps the literal intact: O'Neil becomes 'O''Neil'.
                        DeclareSQL &= " VARCHAR(MAX) = '" & Replace(CStr(Value), "'", "''") & "'"
                    ElseIf TypeOf (Value) Is Guid Then
                        Dim guidValue As Guid = CType(Value, Guid)
                        DeclareSQL &= " UNIQUEIDENTIFIER = '" & guidValue.ToString & "'"
                    End If
                Else
                    ' DBNull
                    ' Nullable
                    If TypeOf (Value) Is Boolean Then
                        DeclareSQL &= " BIT = NULL"
                    ElseIf TypeOf (Value) Is Byte Then
                        DeclareSQL &= " VARCHAR(1) = NULL"
                    ElseIf TypeOf (Value) Is Byte() Then
                        DeclareSQL &= " VARBINARY(MAX) = NULL"
                    ElseIf TypeOf (Value) Is Char Then
                        DeclareSQL &= " VARCHAR(1) = NULL"
                    ElseIf TypeOf (Value) Is Date Then
                        DeclareSQL &= " DATETIME = NULL"
                    ElseIf TypeOf (Value) Is Decimal Then
                        DeclareSQL &= " NUMERIC(38, 17) = NULL"
                    ElseIf TypeOf (Value) Is Double Then
                        DeclareSQL &= " NUMERIC(38, 17) = NULL"
                    ElseIf TypeOf (Value) Is Integer Then
                        DeclareSQL &= " NUMERIC(38) = NULL"
                    ElseIf TypeOf (Value) Is Long Then
                        DeclareSQL &= " NUMERIC(38) = NULL"
                    ElseIf TypeOf (Value) Is Short Then
                        DeclareSQL &= " NUMERIC(38) = NULL"
                    ElseIf TypeOf (Value) Is Single Then
                        DeclareSQL &= " NUMERIC(38, 17) = NULL"
                    ElseIf TypeOf (Value) Is String Then
                        DeclareSQL &= " VARCHAR(MAX) = NULL"
                    ElseIf TypeOf (Value) Is Guid Then
                        Dim guidValue As Guid = CType(Value, Guid)
                        DeclareSQL &= " UNIQUEIDENTIFIER = NULL"
                    Else
                        DeclareSQL &= " " & cmd.Parameters(i).SqlDbType.ToString.ToUpper & " = NULL"
                    End If
                End If

            Next i

            ' Two line breaks leave one blank line between the declarations and the command.
            If DeclareSQL.Length > 0 Then
                DeclareSQL &= (vbCrLf & vbCrLf)
            End If

            If ValuesSQL.Length > 0 Then
                ' The leading break puts the argument list on the line below EXEC and the
                ' procedure name.
                ValuesSQL = vbCrLf & ValuesSQL
            End If

            ToDebugSQL = DeclareSQL & ExecSQL

            ' Only a stored procedure call gets the argument list; text commands already use the @
            ' names, which the DECLAREs supply.
            If cmd.CommandType = CommandType.StoredProcedure Then
                ToDebugSQL &= ValuesSQL
            End If

            ' Return the full debug string.
            Return (ToDebugSQL)

        End If

        Return (String.Empty)

    End Function

#End Region

#End Region

End Module
End Namespace
