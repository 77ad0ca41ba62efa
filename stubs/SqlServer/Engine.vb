' SqlServerStandIn: a plain stand-in of the SQL Server database server for this project's runs and tests.
' Engine: runs a T-SQL batch statement by statement on one SQLite connection. It keeps the batch's variables
' (DECLARE, SET, SELECT @v = ...), runs IF/ELSE, WHILE and BEGIN...END, reads a cursor (DECLARE c CURSOR FOR, OPEN, FETCH ... INTO, @@FETCH_STATUS), raises RAISERROR's message, calls procedures from db/procedures/<name>.sql
' (EXEC), keeps the transaction (BEGIN TRAN, COMMIT, ROLLBACK), runs ALTER INDEX ... REBUILD as REINDEX and hands
' every other statement, rewritten, to SQLite, writing rows and counts as TDS tokens. #temp tables are SQLite TEMP
' tables of the session's connection, dropped when a pooled connection is reset; a table variable (DECLARE @t TABLE)
' is a TEMP table "@t" too, dropped at the end of the batch (or procedure) that declared it. A result column written
' CAST(x AS bit) / CONVERT(bit, x), in the statement or in a view it reads, is given as a bit, as SQL Server does.

Friend Class Variable
    ''' <summary>The declared T-SQL type in lower case; "" where none was declared.</summary>
    Public TypeName As String = ""
    Public Value As Object = DBNull.Value
End Class

Friend Class Scope
    Public ReadOnly Vars As New Dictionary(Of String, Variable)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>True in an RPC or a procedure: statements end in DONEINPROC instead of DONE.</summary>
    Public InProc As Boolean
    Public ReturnStatus As Integer
    Public Returned As Boolean
End Class

''' <summary>One argument of a procedure call.</summary>
Friend Class ProcArg
    Public Name As String = ""
    Public Value As Object = DBNull.Value
    Public IsOutput As Boolean
    Public Info As TypeInfo
End Class

Friend Class Engine
    Implements IRewriteContext

    Public Conn As SqliteConnection
    Public DbName As String
    Public NoCount As Boolean
    ''' <summary>Where the answer's tokens go; Nothing while a database is made from schema.sql.</summary>
    Public Out As TdsWriter
    Private mTranCount As Integer
    ''' <summary>The batch's cursors by name: the query DECLARE ... CURSOR FOR gave, and the rows OPEN read that FETCH has not.</summary>
    Private ReadOnly cursorQueries As New Dictionary(Of String, List(Of Tok))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly cursorRows As New Dictionary(Of String, Queue(Of Object()))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>@@FETCH_STATUS: 0 when the last FETCH gave a row, -1 when none was left.</summary>
    Private mFetchStatus As Integer
    Public ReadOnly Property FetchStatus As Integer Implements IRewriteContext.FetchStatus
        Get
            Return mFetchStatus
        End Get
    End Property
    ''' <summary>
    ''' A transaction begun whose SQLite transaction waits for its first statement: as on SQL Server, BEGIN TRAN alone
    ''' locks nothing (059's VendorManager begins one and saves the violation classification on another connection).
    ''' </summary>
    Private mTranPending As Boolean
    Private tranId As Long
    Private textColumns As HashSet(Of String)
    Private dateColumns As HashSet(Of String)
    Private decimalColumns As HashSet(Of String)
    Private current As New Scope
    ''' <summary>Each view's columns written CAST(... AS bit/decimal/numeric), with their types; read from sqlite_master when first needed.</summary>
    Private viewCasts As Dictionary(Of String, Dictionary(Of String, String))

    Public Sub New(ByVal conn As SqliteConnection, ByVal dbName As String)
        Me.Conn = conn
        Me.DbName = dbName
    End Sub

    Public ReadOnly Property TranCount As Integer Implements IRewriteContext.TranCount
        Get
            Return mTranCount
        End Get
    End Property

    Public Function IsTextColumn(ByVal name As String) As Boolean Implements IRewriteContext.IsTextColumn
        If textColumns Is Nothing Then
            textColumns = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            dateColumns = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            decimalColumns = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim tables As New List(Of String)
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type IN ('table','view') UNION SELECT name FROM sqlite_temp_master WHERE type = 'table'", Conn)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        tables.Add(r.GetString(0))
                    End While
                End Using
            End Using
            For Each t In tables
                Using cmd As New SqliteCommand("PRAGMA table_info(""" & t.Replace("""", """""") & """)", Conn)
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            Dim typ As String = Convert.ToString(r.GetValue(2)).ToUpperInvariant()
                            If typ.Contains("CHAR") OrElse typ.Contains("TEXT") OrElse typ = "SYSNAME" Then textColumns.Add(Convert.ToString(r.GetValue(1)))
                            If typ.Contains("DATE") Then dateColumns.Add(Convert.ToString(r.GetValue(1)))
                            If typ.Contains("DECIMAL") OrElse typ.Contains("NUMERIC") OrElse typ.Contains("MONEY") Then decimalColumns.Add(Convert.ToString(r.GetValue(1)))
                        End While
                    End Using
                End Using
            Next
        End If
        Return textColumns.Contains(name)
    End Function

    Public Function IsDecimalColumn(ByVal name As String) As Boolean Implements IRewriteContext.IsDecimalColumn
        IsTextColumn(name)
        Return decimalColumns.Contains(name)
    End Function

    Public Function IsDecimalVar(ByVal name As String) As Boolean Implements IRewriteContext.IsDecimalVar
        Dim v As Variable = Nothing
        Return current.Vars.TryGetValue(name, v) AndAlso (v.TypeName.StartsWith("decimal") OrElse v.TypeName.StartsWith("numeric") OrElse v.TypeName.Contains("money"))
    End Function

    ''' <summary>A column some table declares datetime, smalldatetime, date or datetime2.</summary>
    Public Function IsDateColumn(ByVal name As String) As Boolean Implements IRewriteContext.IsDateColumn
        IsTextColumn(name)
        Return dateColumns.Contains(name)
    End Function

    Public Function IsDateVar(ByVal name As String) As Boolean Implements IRewriteContext.IsDateVar
        Dim v As Variable = Nothing
        If Not current.Vars.TryGetValue(name, v) Then Return False
        Return v.TypeName.Contains("date") OrElse (v.TypeName = "" AndAlso TypeOf v.Value Is Date)
    End Function

    Public Function IsTableVar(ByVal name As String) As Boolean Implements IRewriteContext.IsTableVar
        Dim v As Variable = Nothing
        Return current.Vars.TryGetValue(name, v) AndAlso v.TypeName = "table"
    End Function

    Public Function IsTextVar(ByVal name As String) As Boolean Implements IRewriteContext.IsTextVar
        Dim v As Variable = Nothing
        If Not current.Vars.TryGetValue(name, v) Then Return False
        Return v.TypeName.Contains("char") OrElse v.TypeName.Contains("text") OrElse (v.TypeName = "" AndAlso TypeOf v.Value Is String)
    End Function

    ' ---------------------------------------------------------------- batches

    Public Sub RunSchema(ByVal text As String)
        RunBatch(text, New Scope)
        textColumns = Nothing
    End Sub

    Public Function RunBatch(ByVal sql As String, ByVal sc As Scope) As Integer
        Dim stmts = TSql.SplitStatements(TSql.Tokenize(sql))
        Dim saved As Scope = current
        current = sc
        Try
            Dim i As Integer = 0
            While i < stmts.Count AndAlso Not sc.Returned
                ' An error thrown by a statement leaves this loop and ends the whole batch, while
                ' SQL Server goes on with the next statement after a statement-level error such as
                ' a key violation.
                i = RunUnit(stmts, i, sc, True)
            End While
        Finally
            current = saved
            ' the batch's table variables go with it
            For Each kv In sc.Vars.Where(Function(x) x.Value.TypeName = "table").ToList()
                sc.Vars.Remove(kv.Key)
                Try
                    RunSql("DROP TABLE IF EXISTS temp.""" & kv.Key.ToLowerInvariant().Replace("""", """""") & """")
                Catch
                End Try
                textColumns = Nothing
            Next
        End Try
        Return sc.ReturnStatus
    End Function

    ''' <summary>Runs (or, with run False, skips) one statement, one BEGIN...END block or one IF...ELSE.</summary>
    Private Function RunUnit(ByVal stmts As List(Of List(Of Tok)), ByVal i As Integer, ByVal sc As Scope, ByVal run As Boolean) As Integer
        Dim s = stmts(i)
        Dim kw As String = TSql.FirstWord(s)
        Dim kw2 As String = TSql.FirstWord(s, 1)
        If kw = "BEGIN" AndAlso kw2 <> "TRAN" AndAlso kw2 <> "TRANSACTION" AndAlso kw2 <> "DISTRIBUTED" Then
            Dim j As Integer = i + 1
            ' BEGIN TRY runs as a plain block and a BEGIN CATCH block is always skipped, so an
            ' error inside TRY ends the batch instead of passing control to CATCH as on SQL
            ' Server.
            Dim isCatch As Boolean = kw2 = "CATCH"
            While j < stmts.Count AndAlso TSql.FirstWord(stmts(j)) <> "END"
                j = RunUnit(stmts, j, sc, run AndAlso Not isCatch AndAlso Not sc.Returned)
            End While
            Return j + 1
        End If
        If kw = "IF" Then
            Dim ok As Boolean = run AndAlso Not sc.Returned AndAlso EvalCondition(TSql.Rest(s), sc)
            Dim j As Integer = If(i + 1 < stmts.Count, RunUnit(stmts, i + 1, sc, ok), i + 1)
            If j < stmts.Count AndAlso TSql.FirstWord(stmts(j)) = "ELSE" Then
                Dim rest = TSql.Rest(stmts(j))
                If rest.Any(Function(t) t.Kind <> TK.Space) Then
                    stmts(j) = rest
                    j = RunUnit(stmts, j, sc, run AndAlso Not ok)
                Else
                    j = If(j + 1 < stmts.Count, RunUnit(stmts, j + 1, sc, run AndAlso Not ok), j + 1)
                End If
            End If
            Return j
        End If
        If kw = "WHILE" Then
            ' WHILE condition statement-or-block: the next unit runs while the condition holds, then is stepped over
            While run AndAlso Not sc.Returned AndAlso EvalCondition(TSql.Rest(s), sc)
                RunUnit(stmts, i + 1, sc, True)
            End While
            Return If(i + 1 < stmts.Count, RunUnit(stmts, i + 1, sc, False), i + 1)
        End If
        If run AndAlso Not sc.Returned Then RunStatement(s, sc)
        Return i + 1
    End Function

    Private Sub RunStatement(ByVal s As List(Of Tok), ByVal sc As Scope)
        Dim kw As String = TSql.FirstWord(s)
        If Program.Trace Then Program.Log("[" & DbName & "] " & TSql.Join(s).Trim())
        Select Case kw
            Case "BEGIN" : BeginTran()
            Case "COMMIT" : CommitTran()
            Case "ROLLBACK" : RollbackTran(TSql.Rest(s).Where(Function(t) t.IsName AndAlso Not t.Isw("TRAN", "TRANSACTION", "WORK")).Select(Function(t) t.Name).FirstOrDefault())
            Case "SAVE" : Savepoint(TSql.Rest(s, 2).Where(Function(t) t.IsName).Select(Function(t) t.Name).FirstOrDefault())
            ' PRINT sends nothing here, while SQL Server returns its text to the client as an
            ' informational message.
            Case "END", "ELSE", "PRINT", "GO", "" 
            Case "DECLARE"
                If TSql.FirstWord(s, 2) = "CURSOR" Then
                    ' A second DECLARE under a cursor name already declared replaces its query
                    ' here, while SQL Server raises an error until the first cursor is
                    ' deallocated.
                    cursorQueries(TSql.FirstWord(s, 1)) = s.SkipWhile(Function(t) Not t.Isw("FOR")).Skip(1).ToList()
                Else
                    DeclareVars(TSql.Rest(s), sc)
                End If
            Case "SET" : SetStatement(TSql.Rest(s), sc)
            Case "USE" : UseDatabase(TSql.Rest(s).First(Function(t) t.IsName).Name)
            Case "EXEC", "EXECUTE" : ExecStatement(TSql.Rest(s), sc)
            Case "RETURN"
                Dim e = TSql.Rest(s)
                If e.Any(Function(t) t.Kind <> TK.Space) Then sc.ReturnStatus = CInt(Convert.ToInt64(Scalar(e, sc), CultureInfo.InvariantCulture))
                sc.Returned = True
            Case "RAISERROR"
                ' RAISERROR ('message', severity, state): the message as an error of that severity (number 50000, as SQL Server
                ' numbers a message given in the statement).
                Dim args = TSql.Rest(s).Where(Function(t) t.Kind = TK.Str OrElse t.Kind = TK.Num).ToList()
                ' Every RAISERROR throws and ends the batch here, whatever its severity, and its
                ' %d/%s arguments are not substituted; SQL Server sends one of severity 10 or
                ' lower as an informational message and goes on.
                Throw New SqlError(50000, CStr(Scalar(New List(Of Tok) From {args(0)}, sc)), CByte(args(1).Text))
            Case "OPEN"
                Dim cols As List(Of ColInfo) = Nothing
                cursorRows(TSql.FirstWord(s, 1)) = New Queue(Of Object())(Fetch(cursorQueries(TSql.FirstWord(s, 1)), sc, cols, 0))
            Case "FETCH"
                ' FETCH [NEXT] FROM c INTO @a, @b ...: the next row of c into the variables, in order
                Dim rest = s.SkipWhile(Function(t) Not t.Isw("FROM")).Skip(1).ToList()
                Dim rows = cursorRows(TSql.FirstWord(rest))
                mFetchStatus = If(rows.Count > 0, 0, -1)
                If rows.Count > 0 Then
                    Dim row = rows.Dequeue()
                    Dim vars = rest.Where(Function(t) t.Kind = TK.Var).ToList()
                    For k = 0 To vars.Count - 1
                        Assign(sc, vars(k).Text, row(k))
                    Next
                End If
            Case "CLOSE" : cursorRows.Remove(TSql.FirstWord(s, 1))
            Case "DEALLOCATE" : cursorQueries.Remove(TSql.FirstWord(s, 1))
            Case "ALTER"
                If TSql.FirstWord(s, 1) = "INDEX" Then
                    ' ALTER INDEX ... ON t REBUILD (or REORGANIZE): SQLite keeps its indexes itself, so the
                    ' statement becomes REINDEX t, which fails, as SQL Server does, when there is no table t.
                    Dim onAt As Integer = s.FindIndex(Function(t) t.Isw("ON"))
                    ' DISABLE also ends the name list, so ALTER INDEX ... DISABLE rebuilds the
                    ' table's indexes here instead of disabling the index as SQL Server does.
                    Dim names = s.Skip(onAt + 1).TakeWhile(Function(t) Not t.Isw("REBUILD", "REORGANIZE", "DISABLE", "WITH", "SET")).Where(Function(t) t.IsName).ToList()
                    If onAt < 0 OrElse names.Count = 0 Then Throw New SqlError(102, "Incorrect syntax near 'INDEX'.")
                    Query(TSql.Tokenize("REINDEX """ & names.Last().Name.Replace("""", """""") & """"), sc, "REINDEX")
                Else
                    Query(s, sc, kw)
                End If
            Case "SELECT"
                Dim body = TSql.Rest(s)
                Dim f As Integer = TSql.NextSig(body, -1)
                If f < body.Count AndAlso body(f).Kind = TK.Var AndAlso TSql.NextSig(body, f) < body.Count AndAlso body(TSql.NextSig(body, f)).Text = "=" Then
                    AssignSelect(body, sc)
                Else
                    Query(s, sc, kw)
                End If
            Case Else
                ' A batch may call a procedure by its name alone, without EXEC.
                If ProcedureFile(kw) IsNot Nothing Then ExecStatement(s, sc) Else Query(s, sc, kw)
        End Select
    End Sub

    ' ---------------------------------------------------------------- variables

    Private Sub DeclareVars(ByVal body As List(Of Tok), ByVal sc As Scope)
        For Each item In TSql.SplitCommas(body)
            Dim f As Integer = TSql.NextSig(item, -1)
            If f >= item.Count OrElse item(f).Kind <> TK.Var Then Throw New SqlError(102, "Incorrect syntax near 'DECLARE'.")
            Dim eq As Integer = item.FindIndex(Function(t) t.Kind = TK.Op AndAlso t.Text = "=")
            Dim typeToks = item.Skip(f + 1).Take(If(eq < 0, item.Count, eq) - f - 1).ToList()
            Dim typ As String = TSql.Join(typeToks).Trim().ToLowerInvariant()
            If typ.StartsWith("table") Then
                ' DECLARE @t TABLE (columns): CREATE TEMP TABLE "@t" (columns), made anew; the rewriter reads @t
                ' in INSERT INTO @t, FROM @t, JOIN @t as that table while the variable is declared.
                Dim name As String = item(f).Text
                ' The TEMP table's name is shared by every scope on the connection, so a procedure
                ' that declares a table variable with its caller's name replaces the caller's
                ' table and drops it on return; on SQL Server the two are separate.
                RunSql("DROP TABLE IF EXISTS temp.""" & name.ToLowerInvariant().Replace("""", """""") & """")
                sc.Vars(name) = New Variable With {.TypeName = "table"}
                Dim create As List(Of Tok) = TSql.Tokenize("CREATE TABLE ")
                create.Add(item(f))
                create.AddRange(typeToks.SkipWhile(Function(t) Not t.Isw("TABLE")).Skip(1))
                Dim cols As List(Of ColInfo) = Nothing
                Dim affected As Integer
                ' The TEMP table lies inside SQLite's transaction, so a ROLLBACK undoes its rows,
                ' which SQL Server keeps in a table variable.
                Fetch(create, sc, cols, affected)
                textColumns = Nothing
                Continue For
            End If
            If typ.StartsWith("as ") Then typ = typ.Substring(3).Trim()
            ' A DECLARE run again, as in a WHILE body, makes the variable anew as NULL; on SQL
            ' Server a repeated DECLARE without a value leaves the variable as it was.
            sc.Vars(item(f).Text) = New Variable With {.TypeName = typ}
            If eq >= 0 Then Assign(sc, item(f).Text, Scalar(item.Skip(eq + 1).ToList(), sc))
        Next
    End Sub

    Private Sub SetStatement(ByVal body As List(Of Tok), ByVal sc As Scope)
        Dim f As Integer = TSql.NextSig(body, -1)
        If f >= body.Count Then Return
        If body(f).Kind = TK.Var Then
            Dim op As Integer = TSql.NextSig(body, f)
            If op >= body.Count Then Throw New SqlError(102, "Incorrect syntax near '" & body(f).Text & "'.")
            Dim v As Object = Scalar(body.Skip(op + 1).ToList(), sc)
            Dim name As String = body(f).Text
            ' Only += and -= read the old value; any other operator, such as *= or /=, acts as a
            ' plain = here, while SQL Server applies it to the old value.
            If body(op).Text = "+=" OrElse body(op).Text = "-=" Then
                Dim old As Object = GetVar(sc, name).Value
                If TypeOf old Is String AndAlso body(op).Text = "+=" Then
                    v = CStr(old) & SqlFunctions.NumberText(v)
                Else
                    ' A NULL old value makes Convert.ToDecimal throw, where SQL Server gives NULL;
                    ' a NULL text variable also lands here, since DBNull is no String.
                    v = Convert.ToDecimal(old) + If(body(op).Text = "+=", 1, -1) * Convert.ToDecimal(v)
                End If
            End If
            Assign(sc, name, v)
        ElseIf body(f).Isw("NOCOUNT") Then
            NoCount = TSql.FirstWord(body, 1) = "ON"
        End If
        ' other SET options (ANSI_NULLS, TRANSACTION ISOLATION LEVEL, DATEFORMAT ...) change nothing here
    End Sub

    Private Function GetVar(ByVal sc As Scope, ByVal name As String) As Variable
        Dim v As Variable = Nothing
        If Not sc.Vars.TryGetValue(name, v) Then Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
        Return v
    End Function

    Public Sub Assign(ByVal sc As Scope, ByVal name As String, ByVal value As Object)
        Dim v As Variable = GetVar(sc, name)
        v.Value = Coerce(v.TypeName, value)
    End Sub

    ''' <summary>A value in the form of a declared T-SQL type.</summary>
    Public Shared Function Coerce(ByVal typeName As String, ByVal v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Dim t As String = typeName
        If t.Contains("(") Then t = t.Substring(0, t.IndexOf("("c)).Trim()
        If t = "" Then Return v
        Dim inv = CultureInfo.InvariantCulture
        Try
            Select Case t
                Case "int", "integer", "bigint", "smallint", "tinyint"
                    If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
                    ' Text such as '1.5' becomes 1 here and a value out of the type's range stays
                    ' a Long, while SQL Server fails to convert '1.5' to int and raises an
                    ' arithmetic overflow for 300 into a tinyint.
                    Return CLng(Math.Truncate(Convert.ToDecimal(v, inv)))
                Case "bit" : Return If(TypeOf v Is String, CStr(v).Trim() = "1" OrElse CStr(v).Trim().ToLowerInvariant() = "true", Convert.ToDouble(v, inv) <> 0)
                ' Precision and scale were cut from the type name above, so 1.005 stays 1.005 in a
                ' decimal(10,2) variable, where SQL Server rounds it to 1.01.
                Case "decimal", "numeric", "money", "smallmoney" : Return Convert.ToDecimal(v, inv)
                Case "float", "real" : Return Convert.ToDouble(v, inv)
                Case "datetime", "smalldatetime", "date", "datetime2" : Return SqlFunctions.ToDate(v)
                Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname", "uniqueidentifier"
                    ' Lengths are cut off as well: 'abcdef' stays whole in a varchar(3) variable,
                    ' which SQL Server truncates to 'abc'.
                    Return If(TypeOf v Is Guid, v.ToString().ToUpperInvariant(), SqlFunctions.NumberText(v))
            End Select
        Catch ex As SqlError
            Throw
        Catch ex As Exception
            Throw New SqlError(245, "Conversion failed when converting the value '" & Convert.ToString(v, inv) & "' to data type " & t & ".")
        End Try
        Return v
    End Function

    ''' <summary>A value in the form SQLite keeps: dates as text, bits as 1/0, decimals as integers or reals.</summary>
    Private Shared Function ToSqlite(ByVal v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is Date Then Return SqlFunctions.FormatDate(CDate(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Guid Then Return v.ToString().ToUpperInvariant()
        If TypeOf v Is String Then Return TSql.NormalizeDateText(CStr(v))
        If TypeOf v Is Decimal Then
            Dim d As Decimal = CDec(v)
            If d = Decimal.Truncate(d) AndAlso Math.Abs(d) < 9.0E+18D Then Return CLng(d)
            Return CDbl(d)
        End If
        If TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return CLng(v)
        Return v
    End Function

    ' ---------------------------------------------------------------- SQLite

    Private Function MakeCommand(ByVal sql As String, ByVal toks As List(Of Tok), ByVal sc As Scope) As SqliteCommand
        If Program.Trace Then Program.Log("   sqlite: " & sql.Trim())
        StartPendingTran()
        Dim cmd As New SqliteCommand(sql, Conn)
        cmd.CommandTimeout = 10
        For Each name In toks.Where(Function(t) t.Kind = TK.Var AndAlso Not IsTableVar(t.Text)).Select(Function(t) t.Text.ToLowerInvariant()).Distinct()
            cmd.Parameters.Add(New SqliteParameter(name, ToSqlite(GetVar(sc, name).Value)))
            ' given whole to a text column (TSql.Rewrite names it name__text): a text as written
            If sql.Contains(name & "__text") Then cmd.Parameters.Add(New SqliteParameter(name & "__text", If(TypeOf GetVar(sc, name).Value Is String, GetVar(sc, name).Value, ToSqlite(GetVar(sc, name).Value))))
        Next
        Return cmd
    End Function

    ''' <summary>Runs a statement on SQLite and gives back its rows with column types.</summary>
    Private Function Fetch(ByVal toks As List(Of Tok), ByVal sc As Scope, ByRef cols As List(Of ColInfo), ByRef affected As Integer) As List(Of Object())
        Dim rows As New List(Of Object())
        Dim sql As String = TSql.Rewrite(toks, Me)
        If sql.TrimStart().StartsWith("CREATE", StringComparison.OrdinalIgnoreCase) Then textColumns = Nothing   ' SELECT ... INTO
        If TSql.FirstWord(toks) = "CREATE" OrElse TSql.FirstWord(toks) = "DROP" OrElse TSql.FirstWord(toks) = "ALTER" Then viewCasts = Nothing
        Using cmd = MakeCommand(sql, toks, sc)
            Dim r As SqliteDataReader
            Try
                r = cmd.ExecuteReader()
            Catch ex As SqliteException When ex.Message.Contains("ambiguous column name: ")
                ' a column named alone in a join's ON condition, which SQL Server reads in the tables joined so far
                Dim column As String = ex.Message.Substring(ex.Message.IndexOf("ambiguous column name: ") + 23).Trim()
                toks = New List(Of Tok)(toks)
                If Not TSql.QualifyJoinColumn(toks, column, AddressOf HasColumn) Then Throw Translate(ex)
                Return Fetch(toks, sc, cols, affected)
            End Try
            Using r
                Dim n As Integer = r.FieldCount
                affected = r.RecordsAffected
                If n = 0 Then
                    cols = Nothing
                    Return rows
                End If
                Dim names(n - 1), decls(n - 1) As String
                ' SQL Server names a column as the select list writes it, SQLite as the table declares it: a bracketed name keeps its case
                Dim written = toks.TakeWhile(Function(t) Not (t.Kind = TK.Word AndAlso t.Text.Equals("FROM", StringComparison.OrdinalIgnoreCase))).Where(Function(t) t.Kind = TK.Quoted).Select(Function(t) t.Text.Trim(""""c)).ToList()
                For k = 0 To n - 1
                    names(k) = r.GetName(k)
                    Dim asWritten = written.FirstOrDefault(Function(w) w.Equals(names(k), StringComparison.OrdinalIgnoreCase))
                    If asWritten IsNot Nothing Then names(k) = asWritten
                    ' SQL Server leaves a column without an alias unnamed; SQLite names it by its expression
                    If names(k).StartsWith("@") OrElse names(k).StartsWith("'") OrElse names(k).Contains("(") OrElse (names(k) <> "" AndAlso Char.IsDigit(names(k)(0))) Then names(k) = ""
                    Try
                        decls(k) = r.GetDataTypeName(k)
                    Catch
                        decls(k) = ""
                    End Try
                Next
                While Sqlite(Function() r.Read())
                    Dim vals(n - 1) As Object
                    For k = 0 To n - 1
                        vals(k) = SafeValue(r, k)
                    Next
                    rows.Add(vals)
                End While
                Dim casts As Dictionary(Of String, String) = CastColumns(TSql.Tokenize(sql))
                cols = New List(Of ColInfo)
                For k = 0 To n - 1
                    Dim kk As Integer = k
                    If String.IsNullOrEmpty(decls(k)) AndAlso names(k) <> "" AndAlso casts.ContainsKey(names(k)) Then decls(k) = casts(names(k))
                    cols.Add(ColInfo.ForColumn(names(k), decls(k), rows.Select(Function(x) x(kk))))
                Next
            End Using
        End Using
        Return rows
    End Function

    Private Function HasColumn(ByVal table As String, ByVal column As String) As Boolean
        Using cmd As New SqliteCommand("SELECT COUNT(*) FROM pragma_table_info(@t) WHERE name = @c COLLATE NOCASE", Conn)
            cmd.Parameters.Add(New SqliteParameter("@t", table))
            cmd.Parameters.Add(New SqliteParameter("@c", column))
            Return CLng(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>The columns a query's own select list, or a view it reads, writes CAST(... AS bit/decimal/numeric), with their types.</summary>
    Private Function CastColumns(ByVal L As List(Of Tok)) As Dictionary(Of String, String)
        Dim r As Dictionary(Of String, String) = TSql.CastColumns(L)
        If viewCasts Is Nothing Then
            viewCasts = New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
            Using cmd As New SqliteCommand("SELECT name, sql FROM sqlite_master WHERE type = 'view'", Conn)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        Dim b = TSql.CastColumns(TSql.Tokenize(rd.GetString(1)))
                        If b.Count > 0 Then viewCasts(rd.GetString(0)) = b
                    End While
                End Using
            End Using
        End If
        For Each t In L.Where(Function(x) x.IsName)
            Dim b As Dictionary(Of String, String) = Nothing
            If viewCasts.TryGetValue(t.Name, b) Then b.ToList().ForEach(Sub(kv) r(kv.Key) = kv.Value)
        Next
        Return r
    End Function

    Private Shared Function SafeValue(ByVal r As SqliteDataReader, ByVal k As Integer) As Object
        Try
            Return r.GetValue(k)
        Catch
            Try
                Return r.GetString(k)
            Catch
                Return DBNull.Value
            End Try
        End Try
    End Function

    ''' <summary>Runs f and turns SQLite's errors into the errors SQL Server gives for the same fault.</summary>
    Private Shared Function Sqlite(Of T)(ByVal f As Func(Of T)) As T
        Try
            Return f()
        Catch ex As SqliteException
            Throw Translate(ex)
        End Try
    End Function

    Public Shared Function Translate(ByVal ex As SqliteException) As SqlError
        Dim lines = ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim m As String = If(lines.Length = 0, "SQLite error", lines(lines.Length - 1).Trim())
        Dim after = Function(p As String) m.Substring(m.IndexOf(p, StringComparison.Ordinal) + p.Length).Trim()
        If m.Contains("no such table: ") Then Return New SqlError(208, "Invalid object name '" & after("no such table: ") & "'.")
        If m.Contains("no such column: ") Then Return New SqlError(207, "Invalid column name '" & after("no such column: ") & "'.")
        If m.Contains("no such function: ") Then Return New SqlError(195, "'" & after("no such function: ") & "' is not a recognized built-in function name.")
        ' A unique index violation, which SQL Server reports as 2601, also comes out as 2627 here.
        If m.Contains("UNIQUE constraint failed: ") Then Return New SqlError(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key (" & after("UNIQUE constraint failed: ") & ").", 14)
        If m.Contains("NOT NULL constraint failed: ") Then Return New SqlError(515, "Cannot insert the value NULL into column '" & after("NOT NULL constraint failed: ") & "'; column does not allow nulls.")
        If m.Contains("FOREIGN KEY constraint failed") Then Return New SqlError(547, "The statement conflicted with a FOREIGN KEY constraint.")
        If m.Contains("database is locked") OrElse m.Contains("busy") Then Return New SqlError(1222, "Lock request time out period exceeded.")
        If m.Contains("syntax error") OrElse m.Contains("incomplete input") Then Return New SqlError(102, "Incorrect syntax: " & m & ".", 15)
        Return New SqlError(50000, m)
    End Function

    Private Function Scalar(ByVal expr As List(Of Tok), ByVal sc As Scope) As Object
        Dim toks As New List(Of Tok) From {New Tok(TK.Word, "SELECT"), New Tok(TK.Space, " ")}
        toks.AddRange(expr)
        Dim cols As List(Of ColInfo) = Nothing
        Dim rows = Fetch(toks, sc, cols, 0)
        Return If(rows.Count > 0, rows(0)(0), DBNull.Value)
    End Function

    Private Function EvalCondition(ByVal cond As List(Of Tok), ByVal sc As Scope) As Boolean
        Dim toks As New List(Of Tok) From {New Tok(TK.Word, "CASE"), New Tok(TK.Space, " "), New Tok(TK.Word, "WHEN"), New Tok(TK.Space, " ")}
        toks.AddRange(cond)
        toks.Add(New Tok(TK.Space, " THEN 1 ELSE 0 END"))
        Return Convert.ToInt64(Scalar(toks, sc)) = 1
    End Function

    ''' <summary>SELECT @a = x, @b = y FROM ...: the variables take the values of the last row.</summary>
    Private Sub AssignSelect(ByVal body As List(Of Tok), ByVal sc As Scope)
        Dim d As Integer = 0
        Dim fromAt As Integer = body.Count
        For k = 0 To body.Count - 1
            If body(k).Kind = TK.LParen Then d += 1
            If body(k).Kind = TK.RParen Then d -= 1
            If d = 0 AndAlso body(k).Isw("FROM", "WHERE", "ORDER", "GROUP", "UNION") Then
                fromAt = k
                Exit For
            End If
        Next
        Dim names As New List(Of String)
        Dim toks As New List(Of Tok) From {New Tok(TK.Word, "SELECT"), New Tok(TK.Space, " ")}
        For Each item In TSql.SplitCommas(body.Take(fromAt).ToList())
            Dim f As Integer = TSql.NextSig(item, -1)
            Dim eq As Integer = TSql.NextSig(item, f)
            names.Add(item(f).Text)
            If toks.Count > 2 Then toks.Add(New Tok(TK.Comma, ","))
            toks.AddRange(item.Skip(eq + 1))
        Next
        toks.Add(New Tok(TK.Space, " "))
        toks.AddRange(body.Skip(fromAt))
        Dim cols As List(Of ColInfo) = Nothing
        Dim rows = Fetch(toks, sc, cols, 0)
        If rows.Count > 0 Then
            For k = 0 To names.Count - 1
                Assign(sc, names(k), rows(rows.Count - 1)(k))
            Next
        End If
    End Sub

    Private Sub Query(ByVal s As List(Of Tok), ByVal sc As Scope, ByVal kw As String)
        Dim cols As List(Of ColInfo) = Nothing
        Dim affected As Integer
        Dim rows = Fetch(s, sc, cols, affected)
        If Out Is Nothing Then Return
        Dim token As Byte = If(sc.InProc, TdsWriter.TokDoneInProc, TdsWriter.TokDone)
        If cols IsNot Nothing Then
            Out.ColMetadata(cols)
            For Each r In rows
                Out.Row(cols, r)
            Next
            Out.Done(token, TdsWriter.DoneMore Or If(NoCount, 0, TdsWriter.DoneCount), &HC1, rows.Count)
        Else
            Dim cmd As Integer = If(kw = "INSERT", &HC3, If(kw = "DELETE", &HC4, If(kw = "UPDATE", &HC5, 0)))
            Dim counted As Boolean = cmd <> 0 AndAlso Not NoCount
            Out.Done(token, TdsWriter.DoneMore Or If(counted, TdsWriter.DoneCount, 0), cmd, If(counted, Math.Max(0, affected), 0))
        End If
        If kw = "CREATE" OrElse kw = "ALTER" OrElse kw = "DROP" Then textColumns = Nothing
    End Sub

    ' ---------------------------------------------------------------- procedures

    Private Sub ExecStatement(ByVal body As List(Of Tok), ByVal sc As Scope)
        Dim i As Integer = TSql.NextSig(body, -1)
        Dim target As String = Nothing
        If i < body.Count AndAlso body(i).Kind = TK.Var Then
            target = body(i).Text
            i = TSql.NextSig(body, TSql.NextSig(body, i))
        End If
        If i >= body.Count OrElse Not body(i).IsName Then Throw New SqlError(40000, "The SQL Server stand-in runs EXEC only with a procedure name.")
        Dim name As String = body(i).Name
        While i + 2 < body.Count AndAlso body(i + 1).Kind = TK.Dot AndAlso body(i + 2).IsName
            i += 2
            name = body(i).Name
        End While
        Dim args As New List(Of ProcArg)
        Dim outVars As New Dictionary(Of ProcArg, String)
        For Each item In TSql.SplitCommas(body.Skip(i + 1).ToList())
            Dim sig = item.Where(Function(t) t.Kind <> TK.Space).ToList()
            If sig.Count = 0 Then Continue For
            Dim a As New ProcArg
            If sig.Count >= 3 AndAlso sig(0).Kind = TK.Var AndAlso sig(1).Text = "=" Then
                a.Name = sig(0).Text
                sig = sig.Skip(2).ToList()
            End If
            If sig(0).Kind = TK.Var AndAlso (sig.Count = 1 OrElse (sig.Count = 2 AndAlso sig(1).Isw("OUTPUT", "OUT"))) Then
                a.Value = GetVar(sc, sig(0).Text).Value
                If sig.Count = 2 Then
                    a.IsOutput = True
                    outVars(a) = sig(0).Text
                End If
            ElseIf sig.Count = 1 AndAlso sig(0).Isw("DEFAULT") Then
                a.Value = DBNull.Value
            Else
                a.Value = Scalar(sig, sc)
            End If
            args.Add(a)
        Next
        Dim status As Integer = CallProcedure(name, args)
        For Each kv In outVars
            Assign(sc, kv.Value, kv.Key.Value)
        Next
        If target IsNot Nothing Then Assign(sc, target, CLng(status))
    End Sub

    ''' <summary>db/procedures/&lt;name&gt;.sql, or Nothing when there is none.</summary>
    Private Function ProcedureFile(ByVal name As String) As String
        Dim dir As String = Path.Combine(Program.DbFolder, "procedures")
        If Not Directory.Exists(dir) Then Return Nothing
        Return Directory.GetFiles(dir, "*.sql").FirstOrDefault(Function(f) Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' Runs db/procedures/&lt;name&gt;.sql. Its line "-- Parameters: @a [type], @b [type] OUTPUT" names the
    ''' parameters in order; arguments bind by name (trailing blanks aside, as SQL Server compares names), else by position. Output values go back into the arguments.
    ''' </summary>
    Public Function CallProcedure(ByVal name As String, ByVal args As List(Of ProcArg)) As Integer
        Dim file As String = ProcedureFile(name)
        If file Is Nothing Then Throw New SqlError(2812, "Could not find stored procedure '" & name & "'.")
        Dim text As String = System.IO.File.ReadAllText(file)
        Dim ps As New Scope With {.InProc = True}
        Dim pars As New List(Of String)
        Dim header = text.Split({vbLf}, StringSplitOptions.None).FirstOrDefault(Function(l) l.TrimStart().StartsWith("-- Parameters:", StringComparison.OrdinalIgnoreCase))
        If header IsNot Nothing Then
            For Each item In TSql.SplitCommas(TSql.Tokenize(header.Substring(header.IndexOf(":"c) + 1)))
                Dim sig = item.Where(Function(t) t.Kind <> TK.Space).ToList()
                If sig.Count = 0 OrElse sig(0).Kind <> TK.Var Then Continue For
                Dim typ = sig.Skip(1).TakeWhile(Function(t) Not t.Isw("OUTPUT", "OUT"))
                pars.Add(sig(0).Text)
                ps.Vars(sig(0).Text) = New Variable With {.TypeName = TSql.Join(typ).ToLowerInvariant()}
            Next
        End If
        ' Parameters that no argument binds stay NULL, since the header gives no defaults, while
        ' SQL Server uses the procedure's default or raises an error when there is none.
        Dim bound As New Dictionary(Of ProcArg, String)
        For k = 0 To args.Count - 1
            Dim a = args(k)
            Dim p As String = pars.FirstOrDefault(Function(x) x.Equals(a.Name.TrimEnd(), StringComparison.OrdinalIgnoreCase))
            ' A named argument that matches no parameter binds by position here, while SQL Server
            ' rejects it as no parameter of the procedure.
            If p Is Nothing AndAlso k < pars.Count Then p = pars(k)
            If p Is Nothing Then Throw New SqlError(8144, "Procedure or function " & name & " has too many arguments specified.")
            Assign(ps, p, a.Value)
            bound(a) = p
        Next
        Dim savedNoCount As Boolean = NoCount
        Try
            ' #temp tables the procedure creates stay on the connection after it returns; SQL
            ' Server drops them when the procedure ends.
            RunBatch(text, ps)
        Finally
            NoCount = savedNoCount
        End Try
        For Each kv In bound
            ' The header's OUTPUT mark is not checked, so an argument marked OUTPUT gets its value
            ' back even when the parameter was not declared OUTPUT, which SQL Server rejects.
            If kv.Key.IsOutput Then kv.Key.Value = ps.Vars(kv.Value).Value
        Next
        Return ps.ReturnStatus
    End Function

    ' ---------------------------------------------------------------- transactions and databases

    Public Sub BeginTran()
        If mTranCount = 0 Then
            mTranPending = True
            tranId += 1
            Out?.EnvChangeBytes(8, BitConverter.GetBytes(tranId), {})
        End If
        mTranCount += 1
    End Sub

    Public Sub CommitTran()
        If mTranCount = 0 Then Throw New SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        mTranCount -= 1
        If mTranCount = 0 Then
            If Not mTranPending Then RunSql("COMMIT")
            mTranPending = False
            Out?.EnvChangeBytes(9, {}, BitConverter.GetBytes(tranId))
        End If
    End Sub

    ''' <summary>ROLLBACK ends the transaction; ROLLBACK name goes back to a savepoint of that name.</summary>
    Public Sub RollbackTran(Optional ByVal savepointName As String = Nothing)
        If mTranCount = 0 Then Throw New SqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        If Not String.IsNullOrEmpty(savepointName) AndAlso savepoints.Contains(savepointName) Then
            ' A name that is no savepoint here rolls back the whole transaction; SQL Server does
            ' that only for the outermost BEGIN TRAN's name and raises an error for any other.
            RunSql("ROLLBACK TO """ & savepointName.Replace("""", """""") & """")
            Return
        End If
        mTranCount = 0
        savepoints.Clear()
        If Not mTranPending Then RunSql("ROLLBACK")
        mTranPending = False
        Out?.EnvChangeBytes(10, {}, BitConverter.GetBytes(tranId))
    End Sub

    Private Sub StartPendingTran()
        If Not mTranPending Then Return
        mTranPending = False
        ' BEGIN IMMEDIATE takes SQLite's write lock even when the first statement only reads, so
        ' other connections cannot write until COMMIT or ROLLBACK.
        RunSql("BEGIN IMMEDIATE")
    End Sub

    Private Sub RunSql(ByVal sql As String)
        Using cmd As New SqliteCommand(sql, Conn)
            cmd.CommandTimeout = 10
            Sqlite(Function() cmd.ExecuteNonQuery())
        End Using
    End Sub

    Private ReadOnly savepoints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Public Sub Savepoint(ByVal name As String)
        ' Outside a transaction SAVE is ignored here, while SQL Server raises an error.
        If mTranCount = 0 OrElse String.IsNullOrEmpty(name) Then Return
        StartPendingTran()
        RunSql("SAVEPOINT """ & name.Replace("""", """""") & """")
        savepoints.Add(name)
    End Sub

    Public Sub UseDatabase(ByVal name As String)
        If name.Equals(DbName, StringComparison.OrdinalIgnoreCase) Then Return
        If mTranCount > 0 Then Throw New SqlError(226, "USE is not allowed within a transaction.")
        Dim c As SqliteConnection = Program.OpenDatabase(name)
        ' TEMP tables and table variables belong to the old SQLite connection and go with it,
        ' while #temp tables on SQL Server survive a USE.
        Conn.Dispose()
        Conn = c
        Out?.EnvChange(1, name, DbName)
        DbName = name
        textColumns = Nothing
    End Sub

    ''' <summary>What a pooled connection's reset asks: no open transaction, default options.</summary>
    Public Sub Reset(ByVal keepTransaction As Boolean)
        If mTranCount > 0 AndAlso Not keepTransaction Then RollbackTran()
        NoCount = False
        If Not keepTransaction Then DropTempTables()
    End Sub

    ''' <summary>A reset session starts without the #temp tables of the one before, as on SQL Server.</summary>
    Private Sub DropTempTables()
        Dim names As New List(Of String)
        Using cmd As New SqliteCommand("SELECT name FROM sqlite_temp_master WHERE type = 'table'", Conn)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    names.Add(r.GetString(0))
                End While
            End Using
        End Using
        For Each n In names
            RunSql("DROP TABLE temp.""" & n.Replace("""", """""") & """")
        Next
        If names.Count > 0 Then textColumns = Nothing
    End Sub

    Public Sub Close()
        Try
            If mTranCount > 0 AndAlso Not mTranPending Then RunSql("ROLLBACK")
        Catch
        End Try
        Conn.Dispose()
    End Sub

End Class
