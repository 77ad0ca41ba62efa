' SqlServerStandIn: a plain stand-in of the SQL Server database server for this project's runs and tests.
' TSql: reads T-SQL into tokens, splits a batch into statements, and rewrites token by token only what SQLite
' does not take: owner prefixes (dbo.), [names], TOP n, ISNULL, LEFT/RIGHT, CONVERT and CAST, the date-part
' argument of DATEADD/DATEDIFF/DATEPART, + on strings, a datetime + a text (a date addition, not a concatenation),
' SCOPE_IDENTITY/@@IDENTITY, a decimal column's or variable's division (as decimals), table hints, INSERT without INTO, #temp tables (SQLite TEMP tables of the session,
' SELECT ... INTO #t made CREATE TEMP TABLE "#t" AS SELECT ...), table variables (DECLARE @t TABLE (...): a TEMP table
' "@t" of the session, as a #temp table), and, in CREATE TABLE, the filegroup (ON [PRIMARY]) and an IDENTITY column (made the table's rowid, so SQLite
' numbers the rows); a table with char(n)/varchar(n) columns gets triggers that drop, as SQL Server does, the trailing blanks that do not fit. CastColumns names the result columns a query gives as CAST(... AS bit/decimal/numeric) / CONVERT(bit, ...).

Friend Enum TK
    Space
    Word
    Quoted
    Str
    Num
    Var
    SysVar
    Op
    LParen
    RParen
    Comma
    Semi
    Dot
End Enum

Friend Class Tok
    Public Kind As TK
    Public Text As String

    Public Sub New(ByVal kind As TK, ByVal text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub

    ''' <summary>The word in upper case; "" for other tokens.</summary>
    Public ReadOnly Property Up As String
        Get
            Return If(Kind = TK.Word, Text.ToUpperInvariant(), "")
        End Get
    End Property

    ''' <summary>A name without its quotes.</summary>
    Public ReadOnly Property Name As String
        Get
            If Kind = TK.Quoted Then Return Text.Substring(1, Text.Length - 2).Replace("""""", """")
            Return Text
        End Get
    End Property

    Public Function Isw(ByVal ParamArray words() As String) As Boolean
        If Kind <> TK.Word Then Return False
        Return words.Contains(Up)
    End Function

    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TK.Word OrElse Kind = TK.Quoted
        End Get
    End Property
End Class

''' <summary>What the rewriter asks of the session: column and variable types, the transaction count.</summary>
Friend Interface IRewriteContext
    Function IsTextColumn(ByVal name As String) As Boolean
    Function IsTextVar(ByVal name As String) As Boolean
    Function IsDateColumn(ByVal name As String) As Boolean
    Function IsDateVar(ByVal name As String) As Boolean
    ''' <summary>True for a table variable (DECLARE @t TABLE) of the batch.</summary>
    Function IsTableVar(ByVal name As String) As Boolean
    ReadOnly Property TranCount As Integer
    ReadOnly Property FetchStatus As Integer
    ''' <summary>A column some table declares decimal, numeric or money, or a variable declared so.</summary>
    Function IsDecimalColumn(ByVal name As String) As Boolean
    Function IsDecimalVar(ByVal name As String) As Boolean
End Interface

Friend Module TSql

    Private ReadOnly Hints As String() = {"NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "READUNCOMMITTED",
        "READCOMMITTED", "TABLOCK", "TABLOCKX", "XLOCK", "PAGLOCK", "NOWAIT", "SERIALIZABLE", "REPEATABLEREAD"}
    Private ReadOnly TextTypes As String() = {"CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT", "SYSNAME", "UNIQUEIDENTIFIER"}
    Private ReadOnly NotOperand As String() = {"SELECT", "WHERE", "AND", "OR", "NOT", "THEN", "ELSE", "WHEN", "ON", "SET",
        "RETURN", "IN", "IS", "LIKE", "BY", "AS", "CASE", "VALUES", "FROM", "HAVING", "BETWEEN", "PRINT", "IF", "EXISTS"}
    Private ReadOnly StringFunctions As String() = {"LTRIM", "RTRIM", "TRIM", "UPPER", "LOWER", "SUBSTR", "SUBSTRING",
        "REPLACE", "TSQL_LEFT", "TSQL_RIGHT", "CHAR", "NCHAR", "SPACE", "REPLICATE", "STR", "DATENAME", "NEWID", "STUFF"}
    Private ReadOnly DateFunctions As String() = {"GETDATE", "GETUTCDATE", "DATEADD", "TSQL_DATEPLUS"}

    Private Function IsWordChar(ByVal c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c OrElse c = "#"c OrElse c = "@"c
    End Function

    Public Function Tokenize(ByVal sql As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i As Integer = 0
        Dim n As Integer = sql.Length
        While i < n
            Dim c As Char = sql(i)
            Dim nx As Char = If(i + 1 < n, sql(i + 1), ChrW(0))
            Dim j As Integer = i + 1
            If Char.IsWhiteSpace(c) Then
                While j < n AndAlso Char.IsWhiteSpace(sql(j))
                    j += 1
                End While
                r.Add(New Tok(TK.Space, sql.Substring(i, j - i)))
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While j < n AndAlso sql(j) <> ChrW(10)
                    j += 1
                End While
                r.Add(New Tok(TK.Space, " "))
            ElseIf c = "/"c AndAlso nx = "*"c Then
                j = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                j = If(j < 0, n, j + 2)
                r.Add(New Tok(TK.Space, " "))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                Dim s As Integer = If(c = "'"c, i, i + 1)
                j = s + 1
                Do
                    If j >= n Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & sql.Substring(s + 1) & "'.")
                    If sql(j) = "'"c Then
                        If j + 1 < n AndAlso sql(j + 1) = "'"c Then j += 2 Else Exit Do
                    Else
                        j += 1
                    End If
                Loop
                j += 1
                r.Add(New Tok(TK.Str, sql.Substring(s, j - s)))
            ElseIf c = "["c Then
                Dim sb As New StringBuilder("""")
                While j < n
                    If sql(j) = "]"c Then
                        If j + 1 < n AndAlso sql(j + 1) = "]"c Then
                            sb.Append("]"c)
                            j += 2
                            Continue While
                        End If
                        j += 1
                        Exit While
                    End If
                    sb.Append(If(sql(j) = """"c, """""", sql(j).ToString()))
                    j += 1
                End While
                r.Add(New Tok(TK.Quoted, sb.Append(""""c).ToString()))
            ElseIf c = """"c Then
                While j < n
                    If sql(j) = """"c Then
                        If j + 1 < n AndAlso sql(j + 1) = """"c Then
                            j += 2
                            Continue While
                        End If
                        Exit While
                    End If
                    j += 1
                End While
                j = Math.Min(j + 1, n)
                r.Add(New Tok(TK.Quoted, sql.Substring(i, j - i)))
            ElseIf c = "@"c Then
                Dim kind As TK = If(nx = "@"c, TK.SysVar, TK.Var)
                If kind = TK.SysVar Then j += 1
                While j < n AndAlso IsWordChar(sql(j))
                    j += 1
                End While
                r.Add(New Tok(kind, sql.Substring(i, j - i)))
            ElseIf c = "0"c AndAlso (nx = "x"c OrElse nx = "X"c) Then
                j = i + 2
                While j < n AndAlso Uri.IsHexDigit(sql(j))
                    j += 1
                End While
                Dim hex As String = sql.Substring(i + 2, j - i - 2)
                If hex.Length Mod 2 = 1 Then hex = "0" & hex
                r.Add(New Tok(TK.Num, "X'" & hex & "'"))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                    j += 1
                End While
                If j + 1 < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso (Char.IsDigit(sql(j + 1)) OrElse sql(j + 1) = "+"c OrElse sql(j + 1) = "-"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(sql(j))
                        j += 1
                    End While
                End If
                r.Add(New Tok(TK.Num, sql.Substring(i, j - i)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                While j < n AndAlso IsWordChar(sql(j))
                    j += 1
                End While
                r.Add(New Tok(TK.Word, sql.Substring(i, j - i)))
            Else
                Select Case c
                    Case "("c : r.Add(New Tok(TK.LParen, "("))
                    Case ")"c : r.Add(New Tok(TK.RParen, ")"))
                    Case ","c : r.Add(New Tok(TK.Comma, ","))
                    Case ";"c : r.Add(New Tok(TK.Semi, ";"))
                    Case "."c : r.Add(New Tok(TK.Dot, "."))
                    Case Else
                        Dim two As String = c & nx
                        Dim k As Integer = r.Count - 1
                        While k >= 0 AndAlso r(k).Kind = TK.Space
                            k -= 1
                        End While
                        Dim apart As String = If(k >= 0 AndAlso r(k).Kind = TK.Op, r(k).Text & c, "")
                        If {"<>", "<=", ">="}.Contains(apart) Then
                            ' A comparison written apart ("> =", 049 ObligationValueForOutstandingFIsIssued) is one operator to SQL Server.
                            r.RemoveRange(k, r.Count - k)
                            r.Add(New Tok(TK.Op, apart))
                        ElseIf {"<>", "!=", "<=", ">=", "||", "!<", "!>", "+=", "-="}.Contains(two) Then
                            j = i + 2
                            r.Add(New Tok(TK.Op, If(two = "!<", ">=", If(two = "!>", "<=", two))))
                        Else
                            r.Add(New Tok(TK.Op, c.ToString()))
                        End If
                End Select
            End If
            i = j
        End While
        Return r
    End Function

    ''' <summary>The tokens' text; a number run into a word (= 1where) is ended before the word, as SQL Server reads it.</summary>
    Public Function Join(ByVal L As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        Dim prev As Tok = Nothing
        For Each t In L
            If prev IsNot Nothing AndAlso prev.Kind = TK.Num AndAlso t.Kind = TK.Word Then sb.Append(" "c)
            sb.Append(t.Text)
            prev = t
        Next
        Return sb.ToString()
    End Function

    Public Function FirstWord(ByVal L As List(Of Tok), Optional ByVal nth As Integer = 0) As String
        For Each t In L
            If t.Kind <> TK.Space Then
                If nth = 0 Then Return t.Up
                nth -= 1
            End If
        Next
        Return ""
    End Function

    ''' <summary>The statement's tokens after its first word (and the nth after it).</summary>
    Public Function Rest(ByVal L As List(Of Tok), Optional ByVal skip As Integer = 1) As List(Of Tok)
        Dim i As Integer = -1
        For k = 1 To skip
            i = NextSig(L, i)
        Next
        Return L.Skip(i + 1).ToList()
    End Function

    Public Function NextSig(ByVal L As List(Of Tok), ByVal i As Integer) As Integer
        i += 1
        While i < L.Count AndAlso L(i).Kind = TK.Space
            i += 1
        End While
        Return i
    End Function

    Public Function PrevSig(ByVal L As List(Of Tok), ByVal i As Integer) As Integer
        i -= 1
        While i >= 0 AndAlso L(i).Kind = TK.Space
            i -= 1
        End While
        Return i
    End Function

    Public Function MatchParen(ByVal L As List(Of Tok), ByVal open As Integer) As Integer
        Dim d As Integer = 0
        For k = open To L.Count - 1
            If L(k).Kind = TK.LParen Then d += 1
            If L(k).Kind = TK.RParen Then
                d -= 1
                If d = 0 Then Return k
            End If
        Next
        Throw New SqlError(102, "Incorrect syntax near '('.")
    End Function

    Private Function MatchParenBack(ByVal L As List(Of Tok), ByVal close As Integer) As Integer
        Dim d As Integer = 0
        For k = close To 0 Step -1
            If L(k).Kind = TK.RParen Then d += 1
            If L(k).Kind = TK.LParen Then
                d -= 1
                If d = 0 Then Return k
            End If
        Next
        Return 0
    End Function

    ''' <summary>Splits a list at its commas outside parentheses.</summary>
    Public Function SplitCommas(ByVal L As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim d As Integer = 0
        For Each t In L
            If t.Kind = TK.LParen Then d += 1
            If t.Kind = TK.RParen Then d -= 1
            If t.Kind = TK.Comma AndAlso d = 0 Then
                r.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(t)
            End If
        Next
        If cur.Any(Function(x) x.Kind <> TK.Space) OrElse r.Count > 0 Then r.Add(cur)
        Return r
    End Function

    ''' <summary>
    ''' Splits a batch into statements: at semicolons and GO, and where a word that starts a statement stands
    ''' outside parentheses and CASE (SELECT after INSERT ... VALUES (...) or INSERT ... SELECT ..., SET after
    ''' UPDATE ... SET, and so on).
    ''' </summary>
    Public Function SplitStatements(ByVal toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim result As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim curKw As String = ""
        Dim depth, caseDepth As Integer
        Dim hasValues, hasSet, inTrigger As Boolean
        Dim words As Integer
        Dim prev As Tok = Nothing
        Dim flush = Sub()
                        If cur.Any(Function(x) x.Kind <> TK.Space) Then result.Add(cur)
                        cur = New List(Of Tok)
                        curKw = ""
                        hasValues = False
                        hasSet = False
                        words = 0
                    End Sub
        For Each t In toks
            If t.Kind = TK.LParen Then depth += 1
            If t.Kind = TK.RParen Then depth -= 1
            If depth = 0 AndAlso t.Kind = TK.Semi AndAlso Not inTrigger Then
                flush()
                Continue For
            End If
            If depth = 0 AndAlso t.Kind = TK.Word Then
                Dim u As String = t.Up
                If u = "CASE" Then
                    caseDepth += 1
                ElseIf u = "END" AndAlso caseDepth > 0 Then
                    caseDepth -= 1
                ElseIf u = "END" AndAlso inTrigger Then
                    inTrigger = False
                ElseIf caseDepth = 0 AndAlso curKw <> "" AndAlso StartsStatement(u, curKw, prev, hasValues, hasSet) Then
                    flush()
                End If
                If u = "GO" AndAlso curKw = "" Then
                    flush()
                    Continue For
                End If
                ' an INSERT has its rows once VALUES or its SELECT is read: a later SELECT starts a statement
                If u = "VALUES" OrElse (u = "SELECT" AndAlso curKw = "INSERT") Then hasValues = True
                If u = "SET" Then hasSet = True
                If curKw = "" Then curKw = u
                ' CREATE TABLE (#t) ends where the next statement starts, as other statements do
                If curKw = "CREATE" AndAlso u = "TABLE" AndAlso words = 1 Then curKw = "CREATE TABLE"
                ' a SQLite trigger's body (BEGIN ... END) keeps its statements' semicolons
                If curKw = "CREATE" AndAlso u = "TRIGGER" AndAlso words = 1 Then inTrigger = True
                words += 1
            End If
            cur.Add(t)
            If t.Kind <> TK.Space Then prev = t
        Next
        flush()
        Return result
    End Function

    Private Function StartsStatement(ByVal u As String, ByVal curKw As String, ByVal prev As Tok, ByVal hasValues As Boolean, ByVal hasSet As Boolean) As Boolean
        If curKw = "CREATE" OrElse curKw = "ALTER" Then Return False
        Dim p As String = If(prev Is Nothing, "", prev.Up)
        Select Case u
            Case "SELECT"
                If curKw = "INSERT" AndAlso Not hasValues Then Return False
                If curKw = "WITH" Then Return False
                Return Not {"UNION", "ALL", "EXCEPT", "INTERSECT", "FOR"}.Contains(p)   ' FOR: DECLARE c CURSOR FOR SELECT
            Case "SET"
                Return curKw <> "UPDATE" OrElse hasSet
            Case "INSERT", "UPDATE", "DELETE"
                Return p <> "ON" AndAlso p <> "FOR"
            Case "DECLARE", "EXEC", "EXECUTE", "RETURN", "PRINT", "IF", "ELSE", "WHILE", "BEGIN", "END", "COMMIT",
                 "ROLLBACK", "SAVE", "USE", "TRUNCATE", "DROP", "CREATE", "ALTER", "GO", "RAISERROR", "OPEN", "CLOSE", "DEALLOCATE"
                Return True
            Case "FETCH"
                ' a cursor's FETCH, not OFFSET n ROWS FETCH NEXT m ROWS ONLY
                Return p <> "ROWS" AndAlso p <> "ROW"
        End Select
        Return False
    End Function

    Private Function W(ByVal text As String) As Tok
        Return New Tok(TK.Word, text)
    End Function

    ''' <summary>
    ''' A call of a scalar user function of db/functions/&lt;name&gt;.sql, as the expression that file holds (in
    ''' parentheses) with each parameter its "-- Parameters: @a, @b" line names replaced by the call's argument;
    ''' Nothing when there is no such file.
    ''' </summary>
    Private Function UserFunction(ByVal name As String, ByVal L As List(Of Tok), ByVal open As Integer) As List(Of Tok)
        Dim dir As String = Path.Combine(Program.DbFolder, "functions")
        If Not Directory.Exists(dir) Then Return Nothing
        Dim file As String = Directory.GetFiles(dir, "*.sql").FirstOrDefault(Function(f) Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase))
        If file Is Nothing Then Return Nothing
        Dim lines = System.IO.File.ReadAllLines(file)
        Dim header = lines.FirstOrDefault(Function(ln) ln.TrimStart().StartsWith("-- Parameters:", StringComparison.OrdinalIgnoreCase))
        Dim pars = If(header Is Nothing, New String() {}, header.Substring(header.IndexOf(":"c) + 1).Split(","c).Select(Function(x) x.Trim().Split(" "c)(0).ToLowerInvariant()).ToArray())
        Dim args = SplitCommas(L.GetRange(open + 1, MatchParen(L, open) - open - 1))
        Dim body = Tokenize("(" & String.Join(vbLf, lines.Where(Function(ln) Not ln.TrimStart().StartsWith("--"))) & ")")
        Dim result As New List(Of Tok)
        For Each token In body
            Dim k As Integer = If(token.Kind = TK.Var, Array.IndexOf(pars, token.Text.ToLowerInvariant()), -1)
            If k >= 0 AndAlso k < args.Count Then
                result.Add(New Tok(TK.LParen, "("))
                result.AddRange(args(k))
                result.Add(New Tok(TK.RParen, ")"))
            Else
                result.Add(token)
            End If
        Next
        Return result
    End Function

    ''' <summary>Rewrites one statement into the SQLite form.</summary>
    Public Function Rewrite(ByVal src As List(Of Tok), ByVal ctx As IRewriteContext) As String
        Dim L As New List(Of Tok)(src)
        SelectInto(L)
        SelectAssignedNames(L)
        ForXmlPath(L)
        UnionOperandParens(L)
        Dim limits As New List(Of KeyValuePair(Of Integer, String))
        Dim depth As Integer = 0
        Dim isCreateTable As Boolean = FirstWord(L) = "CREATE" AndAlso FirstWord(L, 1) = "TABLE"
        Dim seqRow As String = Nothing
        ' a CREATE TABLE's char(n)/varchar(n) columns, each with its size, and the expressions that store them as SQL Server does
        Dim fitWhen As New List(Of String), fitSet As New List(Of String)
        Dim i As Integer = 0
        While i < L.Count
            Dim t As Tok = L(i)
            Dim nx As Integer = NextSig(L, i)
            Dim nt As Tok = If(nx < L.Count, L(nx), Nothing)
            Dim pv As Integer = PrevSig(L, i)
            Select Case t.Kind
                Case TK.LParen
                    If nt IsNot Nothing AndAlso nt.Isw(Hints) Then
                        ' table hints: WITH (NOLOCK) or (NOLOCK)
                        Dim close As Integer = MatchParen(L, i)
                        Dim start As Integer = If(pv >= 0 AndAlso L(pv).Isw("WITH"), pv, i)
                        L.RemoveRange(start, close - start + 1)
                        i = start
                        Continue While
                    End If
                    If nt IsNot Nothing AndAlso nt.Isw("MAX") AndAlso NextSig(L, nx) < L.Count AndAlso L(NextSig(L, nx)).Kind = TK.RParen Then
                        L.RemoveRange(i, NextSig(L, nx) - i + 1)   ' varchar(max) -> varchar
                        Continue While
                    End If
                    depth += 1
                Case TK.RParen
                    For k = limits.Count - 1 To 0 Step -1
                        If limits(k).Key = depth Then
                            L.Insert(i, New Tok(TK.Space, " LIMIT " & limits(k).Value & " "))
                            limits.RemoveAt(k)
                            i += 1
                        End If
                    Next
                    depth -= 1
                Case TK.Str
                    If Not IsDateMadeText(L, PrevSig(L, i)) AndAlso Not IsForTextColumn(L, i, ctx) Then L(i) = New Tok(TK.Str, NormalizeDateLiteral(t.Text))
                    ' SQL Server compares strings as if the shorter were padded with blanks (SERIALNO = '30000421 '
                    ' finds 30000421): a literal compared by = or <> loses its trailing blanks (an all-blank one stays).
                    Dim pe As Integer = PrevSig(L, i)
                    If t.Text.EndsWith(" '") AndAlso t.Text.Substring(1).TrimEnd("'"c, " "c) <> "" AndAlso pe >= 0 AndAlso L(pe).Kind = TK.Op AndAlso {"=", "<>", "!="}.Contains(L(pe).Text) Then
                        L(i) = New Tok(TK.Str, L(i).Text.Substring(0, L(i).Text.Length - 1).TrimEnd(" "c) & "'")
                    End If
                Case TK.Var
                    If ctx.IsTableVar(t.Text) Then
                        ' a table variable: the session's TEMP table "@t" (made by DECLARE @t TABLE, see Engine)
                        L(i) = New Tok(TK.Quoted, """" & t.Text.ToLowerInvariant() & """")
                        If isCreateTable AndAlso pv >= 0 AndAlso L(pv).Isw("TABLE") AndAlso PrevSig(L, pv) >= 0 AndAlso L(PrevSig(L, pv)).Isw("CREATE") Then L.Insert(pv, W("TEMP "))
                        i += 1
                        Continue While
                    End If
                    ' one given whole to a text column is bound as written (name__text, see Engine.MakeCommand)
                    L(i) = New Tok(TK.Var, t.Text.ToLowerInvariant() & If(IsForTextColumn(L, i, ctx), "__text", ""))
                Case TK.Op
                    ' a decimal divided: SQL Server divides as decimals; SQLite, which keeps a whole decimal as an integer
                    ' (4.00 as 4), would divide whole numbers (4 / 12 = 0); so too a name the statement gives a decimal's sum, and a decimal
                    ' column in parentheses, (t.c) / ...
                    Dim pn As Integer = If(pv >= 0 AndAlso L(pv).Text = ")", PrevSig(L, pv), -1), po As Integer = If(pn >= 0, PrevSig(L, pn), -1)
                    If po >= 0 AndAlso L(po).Text = "." Then po = If(PrevSig(L, po) >= 0, PrevSig(L, PrevSig(L, po)), -1)
                    If t.Text = "/" AndAlso pv >= 0 AndAlso ((L(pv).IsName AndAlso (ctx.IsDecimalColumn(L(pv).Name) OrElse IsDecimalAlias(L, L(pv).Name, ctx))) OrElse (L(pv).Kind = TK.Var AndAlso ctx.IsDecimalVar(L(pv).Text)) OrElse
                        (po >= 0 AndAlso L(pn).IsName AndAlso ctx.IsDecimalColumn(L(pn).Name) AndAlso L(po).Text = "(" AndAlso (PrevSig(L, po) < 0 OrElse Not L(PrevSig(L, po)).IsName OrElse NotOperand.Contains(L(PrevSig(L, po)).Text.ToUpperInvariant())))) Then
                        L.Insert(i, New Tok(TK.Space, " * 1.0 "))
                        i += 1
                    End If
                Case TK.SysVar
                    Select Case t.Text.ToUpperInvariant()
                        Case "@@IDENTITY" : L(i) = W("last_insert_rowid()")
                        Case "@@ROWCOUNT" : L(i) = W("changes()")
                        Case "@@TRANCOUNT" : L(i) = New Tok(TK.Num, ctx.TranCount.ToString())
                        Case "@@ERROR" : L(i) = New Tok(TK.Num, "0")
                        Case "@@FETCH_STATUS" : L(i) = New Tok(TK.Num, ctx.FetchStatus.ToString())
                        Case "@@SPID" : L(i) = New Tok(TK.Num, "51")
                        Case "@@VERSION", "@@SERVERNAME" : L(i) = New Tok(TK.Str, "'SqlServerStandIn'")
                        Case Else : Throw New SqlError(137, "Must declare the scalar variable """ & t.Text & """.")
                    End Select
                Case TK.Word, TK.Quoted
                    If t.Kind = TK.Word AndAlso t.Text.StartsWith("#") Then
                        ' a #temp table: SQLite takes the name quoted; CREATE TABLE #t makes a TEMP table, which
                        ' lives as long as the session's connection (and is dropped when a pooled one is reset)
                        L(i) = New Tok(TK.Quoted, """" & t.Text & """")
                        If isCreateTable AndAlso pv >= 0 AndAlso L(pv).Isw("TABLE") AndAlso PrevSig(L, pv) >= 0 AndAlso L(PrevSig(L, pv)).Isw("CREATE") Then L.Insert(pv, W("TEMP "))
                        i += 1
                        Continue While
                    End If
                    If isCreateTable AndAlso depth = 0 AndAlso t.Isw("ON") AndAlso pv >= 0 AndAlso L(pv).Kind = TK.RParen Then
                        ' the filegroup after the column list (ON [PRIMARY]): SQLite has none
                        L.RemoveRange(i, L.Count - i)
                        Continue While
                    End If
                    If isCreateTable AndAlso t.Isw("IDENTITY") AndAlso pv >= 0 Then
                        ' An IDENTITY column (int IDENTITY(1,1)) becomes an INTEGER column that is the table's rowid:
                        ' a row inserted without it gets the next number, which @@IDENTITY and SCOPE_IDENTITY()
                        ' read back. That takes the table's one-column primary key on it (PRIMARY KEY (Id)), or,
                        ' when the table names no primary key, PRIMARY KEY here; a column of a wider primary key
                        ' is given no number. The increment is not kept: numbers go up by 1. A seed other than 1 makes
                        ' the column AUTOINCREMENT (its table key moved onto it) with the seed less 1 as its sequence.
                        Dim last As Integer = If(nt IsNot Nothing AndAlso nt.Kind = TK.LParen, MatchParen(L, nx), i)
                        Dim seed As Long = 1
                        If last > i Then Long.TryParse(L(NextSig(L, nx)).Text, seed)
                        L.RemoveRange(i, last - i + 1)
                        Dim typeStart As Integer = If(L(pv).Kind = TK.RParen, PrevSig(L, MatchParenBack(L, pv)), pv)
                        L.RemoveRange(typeStart, pv - typeStart + 1)
                        Dim keyAt As Integer = L.FindIndex(Function(x) x.Isw("PRIMARY"))
                        If seed <> 1 AndAlso keyAt > typeStart Then
                            L.RemoveRange(PrevSig(L, keyAt), MatchParen(L, NextSig(L, NextSig(L, keyAt))) - PrevSig(L, keyAt) + 1)
                            keyAt = -1
                        End If
                        If seed <> 1 Then seqRow = "; INSERT INTO sqlite_sequence (name, seq) VALUES ('" & FirstWord(L, 2) & "', " & (seed - 1) & ")"
                        L.Insert(typeStart, W(If(keyAt >= 0, "INTEGER", If(seed <> 1, "INTEGER PRIMARY KEY AUTOINCREMENT", "INTEGER PRIMARY KEY"))))
                        i = typeStart + 1
                        Continue While
                    End If
                    If t.Name.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso i + 1 < L.Count AndAlso L(i + 1).Kind = TK.Dot Then
                        ' owner prefix: dbo.X and db.dbo.X become X
                        L.RemoveRange(i, 2)
                        If i >= 2 AndAlso L(i - 1).Kind = TK.Dot AndAlso L(i - 2).IsName Then
                            L.RemoveRange(i - 2, 2)
                            i -= 2
                        End If
                        Continue While
                    End If
                    If i + 2 < L.Count AndAlso L(i + 1).Kind = TK.Dot AndAlso L(i + 2).Kind = TK.Dot Then
                        L.RemoveRange(i, 3)   ' db..X
                        Continue While
                    End If
                    If t.Kind = TK.Word AndAlso Not (pv >= 0 AndAlso L(pv).Kind = TK.Dot) Then
                        Dim u As String = t.Up
                        If nt IsNot Nothing AndAlso nt.Kind = TK.LParen AndAlso u <> "TOP" Then
                            Select Case u
                                Case "ISNULL" : L(i) = W("ifnull")
                                Case "LEFT" : L(i) = W("tsql_left")
                                Case "RIGHT" : L(i) = W("tsql_right")
                                Case "SCOPE_IDENTITY" : L(i) = W("last_insert_rowid")
                                Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                                    Dim a As Integer = NextSig(L, nx)
                                    If a < L.Count AndAlso L(a).Kind = TK.Word Then L(a) = New Tok(TK.Str, "'" & L(a).Text.ToLowerInvariant() & "'")
                                Case "CONVERT"
                                    Dim close As Integer = MatchParen(L, nx)
                                    Dim c As Integer = nx + 1
                                    Dim d As Integer = 0
                                    While c < close AndAlso Not (d = 0 AndAlso L(c).Kind = TK.Comma)
                                        If L(c).Kind = TK.LParen Then d += 1
                                        If L(c).Kind = TK.RParen Then d -= 1
                                        c += 1
                                    End While
                                    Dim typ As String = Join(L.GetRange(nx + 1, c - nx - 1)).Trim()
                                    L.RemoveRange(nx + 1, c - nx - 1)
                                    L.Insert(nx + 1, New Tok(TK.Str, "'" & typ & "'"))
                                    L(i) = W("tsql_convert")
                                Case "CAST"
                                    Dim close As Integer = MatchParen(L, nx)
                                    Dim asIdx As Integer = -1
                                    Dim d As Integer = 0
                                    For k = nx + 1 To close - 1
                                        If L(k).Kind = TK.LParen Then d += 1
                                        If L(k).Kind = TK.RParen Then d -= 1
                                        If d = 0 AndAlso L(k).Isw("AS") Then asIdx = k
                                    Next
                                    If asIdx > 0 Then
                                        Dim typ As String = Join(L.GetRange(asIdx + 1, close - asIdx - 1)).Trim()
                                        L.RemoveRange(asIdx, close - asIdx)
                                        L.Insert(nx + 1, New Tok(TK.Str, "'" & typ & "'"))
                                        L.Insert(nx + 2, New Tok(TK.Comma, ","))
                                        L(i) = W("tsql_convert")
                                    End If
                                Case Else
                                    Dim fn As List(Of Tok) = UserFunction(t.Name, L, nx)
                                    If fn IsNot Nothing Then
                                        L.RemoveRange(i, MatchParen(L, nx) - i + 1)
                                        L.InsertRange(i, fn)
                                        Continue While
                                    End If
                            End Select
                        Else
                            Select Case u
                                Case "TOP"
                                    If pv >= 0 AndAlso L(pv).Isw("SELECT", "DISTINCT", "ALL") AndAlso nt IsNot Nothing Then
                                        Dim last As Integer = nx
                                        Dim lim As String = nt.Text
                                        If nt.Kind = TK.LParen Then
                                            last = MatchParen(L, nx)
                                            lim = Join(L.GetRange(nx, last - nx + 1))
                                        End If
                                        Dim percentAt As Integer = NextSig(L, last)
                                        If percentAt < L.Count AndAlso L(percentAt).Isw("PERCENT") Then last = percentAt
                                        L.RemoveRange(i, last - i + 1)
                                        limits.Add(New KeyValuePair(Of Integer, String)(depth, lim))
                                        Continue While
                                    End If
                                Case "CURRENT_TIMESTAMP"
                                    L(i) = W("getdate()")
                                Case "INSERT"
                                    If nt IsNot Nothing AndAlso nt.IsName AndAlso Not nt.Isw("INTO", "OR", "ON") Then L.Insert(nx, W("INTO "))
                                Case "UPDATE"
                                    If nt IsNot Nothing AndAlso nt.IsName AndAlso UpdateFromJoin(L, nx) Then
                                        i += 1
                                        Continue While
                                    End If
                                Case "DELETE"
                                    If nt IsNot Nothing AndAlso nt.IsName AndAlso Not nt.Isw("FROM", "ON") AndAlso DeleteFromJoin(L, i, nx) Then
                                        i += 1
                                        Continue While
                                    End If
                                    If nt IsNot Nothing AndAlso nt.IsName AndAlso Not nt.Isw("FROM", "ON") Then L.Insert(nx, W("FROM "))
                            End Select
                        End If
                        If isCreateTable AndAlso TextTypes.Contains(u) AndAlso pv >= 0 AndAlso L(pv).IsName Then
                            ' SQL Server compares text without regard to case: so do the stand-in's text columns.
                            Dim after As Integer = i
                            If nt IsNot Nothing AndAlso nt.Kind = TK.LParen Then after = MatchParen(L, nx)
                            Dim nn As Integer = NextSig(L, after)
                            If Not (nn < L.Count AndAlso L(nn).Isw("COLLATE")) Then L.Insert(after + 1, New Tok(TK.Space, " COLLATE NOCASE"))
                            If after > i AndAlso L(NextSig(L, nx)).Kind = TK.Num AndAlso {"CHAR", "VARCHAR", "NCHAR", "NVARCHAR"}.Contains(u) Then
                                Dim c As String = """" & L(pv).Name.Replace("""", """""") & """", n As String = L(NextSig(L, nx)).Text
                                fitWhen.Add("length(NEW." & c & ") > " & n)
                                fitSet.Add(c & " = CASE WHEN length(rtrim(" & c & ")) <= " & n & " THEN substr(" & c & ", 1, " & n & ") ELSE " & c & " END")
                            End If
                        End If
                    End If
            End Select
            i += 1
        End While
        For Each kv In limits
            L.Add(New Tok(TK.Space, " LIMIT " & kv.Value))
        Next
        DatePlus(L, ctx)
        Concatenation(L, ctx)
        NumberComparison(L, ctx)
        If fitSet.Count > 0 Then
            ' SQL Server drops the trailing blanks of a text that do not fit its char(n)/varchar(n) column ('1 ' into
            ' varchar(1) is stored '1'; other text too long stays whole here): a trigger after each insert and update does so.
            Dim tableAt As Integer = L.FindIndex(Function(x) x.Isw("TABLE"))
            Dim tn As String = L(NextSig(L, tableAt)).Text, temp As String = If(L.Take(tableAt).Any(Function(x) x.Text.Trim().ToUpperInvariant() = "TEMP"), "TEMP ", "")
            For Each ev In {"INSERT", "UPDATE"}
                seqRow &= "; CREATE " & temp & "TRIGGER """ & L(NextSig(L, tableAt)).Name.Replace("""", """""") & "_fit_" & ev & """ AFTER " & ev & " ON " & tn &
                    " WHEN " & String.Join(" OR ", fitWhen) & " BEGIN UPDATE " & tn & " SET " & String.Join(", ", fitSet) & " WHERE rowid = NEW.rowid; END"
            Next
        End If
        Return Join(L) & seqRow
    End Function

    ''' <summary>
    ''' The result columns written CAST(x AS bit) or CONVERT(bit, x) (rewritten: tsql_convert('bit', ...)), or as decimal,
    ''' numeric, char or varchar, and named by an alias, in a statement or a view's definition, with their types: SQL Server
    ''' gives such a column as a bit, a decimal or text (of no rows or nulls too), while SQLite knows a column's type only
    ''' when it is read straight from a table column.
    ''' </summary>
    Public Function CastColumns(ByVal L As List(Of Tok)) As Dictionary(Of String, String)
        Dim r As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim notAlias As String() = {"FROM", "END", "ORDER", "GROUP", "UNION", "LIMIT", "EXCEPT", "INTERSECT", "COLLATE", "ESCAPE"}
        For k = 0 To L.Count - 1
            If Not L(k).Isw("TSQL_CONVERT") Then Continue For
            Dim open As Integer = NextSig(L, k)
            If open >= L.Count OrElse L(open).Kind <> TK.LParen Then Continue For
            Dim typ As Integer = NextSig(L, open)
            If typ >= L.Count OrElse L(typ).Kind <> TK.Str OrElse Not {"bit", "decimal", "numeric", "char", "varchar", "nchar", "nvarchar"}.Contains(L(typ).Text.Trim("'"c).Split("("c)(0).Trim().ToLowerInvariant()) Then Continue For
            Dim a As Integer = NextSig(L, MatchParen(L, open))
            Dim saidAs As Boolean = a < L.Count AndAlso L(a).Isw("AS")
            If saidAs Then a = NextSig(L, a)
            If a < L.Count AndAlso L(a).IsName AndAlso (saidAs OrElse L(a).Kind = TK.Quoted OrElse Not (L(a).Isw(NotOperand) OrElse L(a).Isw(notAlias))) Then r(L(a).Name) = L(typ).Text.Trim("'"c)
        Next
        Return r
    End Function

    ''' <summary>
    ''' DELETE a FROM t a [JOIN ...] WHERE ... (a: t's aliasName or t's name) becomes DELETE FROM t WHERE rowid IN
    ''' (SELECT a.rowid FROM t a [JOIN ...] WHERE ...); False, and nothing changed, for another DELETE.
    ''' </summary>
    Private Function DeleteFromJoin(ByVal L As List(Of Tok), ByVal del As Integer, ByVal target As Integer) As Boolean
        Dim tEnd As Integer = target
        While tEnd + 2 < L.Count AndAlso L(tEnd + 1).Kind = TK.Dot AndAlso L(tEnd + 2).IsName
            tEnd += 2
        End While
        Dim f As Integer = NextSig(L, tEnd)
        If f >= L.Count OrElse Not L(f).Isw("FROM") Then Return False
        Dim table As List(Of Tok) = FromTable(L, f, L(tEnd).Name)
        If table Is Nothing Then Return False
        Dim targetToks As List(Of Tok) = L.GetRange(target, tEnd - target + 1)
        Dim head As New List(Of Tok) From {New Tok(TK.Space, " "), W("FROM"), New Tok(TK.Space, " ")}
        head.AddRange(table)
        head.AddRange({New Tok(TK.Space, " "), W("WHERE"), New Tok(TK.Space, " "), W("rowid"), New Tok(TK.Space, " "), W("IN"), New Tok(TK.Space, " "),
                       New Tok(TK.LParen, "("), W("SELECT"), New Tok(TK.Space, " ")})
        head.AddRange(targetToks)
        head.AddRange({New Tok(TK.Dot, "."), W("rowid"), New Tok(TK.Space, " ")})
        L.RemoveRange(target, tEnd - target + 1)
        L.InsertRange(del + 1, head)
        L.Add(New Tok(TK.RParen, ")"))
        Return True
    End Function

    ''' <summary>
    ''' UPDATE a SET a.c = ... FROM t a, u b WHERE ... (a: t's alias or t's name) becomes SQLite's UPDATE t AS a SET c = ...
    ''' FROM (SELECT 1), u b WHERE ...: the target stands out of the FROM list, and the ON condition of a JOIN that
    ''' follows it (FROM t a JOIN u b ON c) goes to the WHERE; False, and nothing changed, for another UPDATE.
    ''' </summary>
    Private Function UpdateFromJoin(ByVal L As List(Of Tok), ByVal target As Integer) As Boolean
        Dim st As Integer = NextSig(L, target)
        If st >= L.Count OrElse Not L(st).Isw("SET") Then Return False
        Dim f As Integer = -1
        Dim d As Integer = 0
        For k = st + 1 To L.Count - 1
            If L(k).Kind = TK.LParen Then d += 1
            If L(k).Kind = TK.RParen Then d -= 1
            If d = 0 AndAlso L(k).Isw("FROM") Then
                f = k
                Exit For
            End If
        Next
        If f < 0 Then Return False
        Dim aliasTok As Tok = L(target)
        Dim first, last As Integer
        Dim table As List(Of Tok) = FromTable(L, f, aliasTok.Name, first, last)
        If table Is Nothing Then Return False
        L.RemoveRange(first, last - first + 1)
        L.InsertRange(first, {New Tok(TK.LParen, "("), W("SELECT"), New Tok(TK.Space, " "), New Tok(TK.Num, "1"), New Tok(TK.RParen, ")")})
        Dim jn As Integer = NextSig(L, first + 4)
        If first = NextSig(L, f) AndAlso jn < L.Count AndAlso L(jn).Isw("JOIN", "INNER") Then
            ' the target's JOIN: FROM x WHERE (its ON condition) AND ...
            If L(jn).Isw("INNER") Then jn = NextSig(L, jn)
            Dim onAt As Integer = -1, condEnd As Integer = L.Count, whereAt As Integer = -1
            d = 0
            For k = jn + 1 To L.Count - 1
                If L(k).Kind = TK.LParen Then d += 1
                If L(k).Kind = TK.RParen Then d -= 1
                If d <> 0 Then Continue For
                If onAt < 0 AndAlso L(k).Isw("ON") Then
                    onAt = k
                ElseIf onAt >= 0 AndAlso condEnd = L.Count AndAlso (L(k).Kind = TK.Comma OrElse L(k).Isw("JOIN", "INNER", "LEFT", "RIGHT", "CROSS", "WHERE", "GROUP", "ORDER")) Then
                    condEnd = k
                End If
                If L(k).Isw("WHERE") Then whereAt = k
            Next
            If onAt < 0 Then Return False
            Dim cond As New List(Of Tok) From {New Tok(TK.Space, " "), New Tok(TK.LParen, "(")}
            cond.AddRange(L.GetRange(onAt + 1, condEnd - onAt - 1))
            cond.Add(New Tok(TK.RParen, ")"))
            If whereAt >= 0 Then
                cond.AddRange({New Tok(TK.Space, " "), W("AND"), New Tok(TK.Space, " ")})
                L.InsertRange(whereAt + 1, cond)
            Else
                cond.Insert(0, W(" WHERE"))
                L.AddRange(cond)
            End If
            L.RemoveRange(onAt, condEnd - onAt)
            L.RemoveRange(first, jn - first + 1)
        End If
        ' the columns set are named without their table (SET a.c = ... becomes SET c = ...)
        Dim j As Integer = st
        While j < f
            If L(j).Kind = TK.LParen Then d += 1
            If L(j).Kind = TK.RParen Then d -= 1
            Dim c As Integer = NextSig(L, j)
            If d = 0 AndAlso (j = st OrElse L(j).Kind = TK.Comma) AndAlso c + 2 < f AndAlso L(c).IsName AndAlso L(c + 1).Kind = TK.Dot Then
                L.RemoveRange(c, 2)
                f -= 2
            End If
            j += 1
        End While
        L.RemoveAt(target)
        L.InsertRange(target, table.Concat({New Tok(TK.Space, " "), W("AS"), New Tok(TK.Space, " "), aliasTok}))
        Return True
    End Function

    ''' <summary>
    ''' SQL Server reads a column named alone in a join's ON condition in the tables joined so far, SQLite in the whole
    ''' FROM clause (where another table has it too, it is ambiguous there): the column is named by the latest of the
    ''' tables joined so far that has it (hasColumn: table, column). False where none is named so.
    ''' </summary>
    Public Function QualifyJoinColumn(ByVal L As List(Of Tok), ByVal column As String, ByVal hasColumn As Func(Of String, String, Boolean)) As Boolean
        Dim joined As New List(Of KeyValuePair(Of String, String))   ' each table so far and the name it goes by
        Dim inOn As Boolean = False, changed As Boolean = False
        Dim i As Integer = 0
        While i < L.Count
            If L(i).Isw("FROM", "JOIN") Then
                If L(i).Isw("FROM") Then joined.Clear()
                inOn = False
                Dim t As Integer = NextSig(L, i)
                If t < L.Count AndAlso L(t).IsName Then
                    Dim a As Integer = NextSig(L, t)
                    If a < L.Count AndAlso L(a).Isw("AS") Then a = NextSig(L, a)
                    Dim hasAlias As Boolean = a < L.Count AndAlso L(a).IsName AndAlso Not L(a).Isw("ON", "WHERE", "LEFT", "RIGHT", "INNER", "OUTER", "FULL", "CROSS", "JOIN", "GROUP", "ORDER")
                    joined.Add(New KeyValuePair(Of String, String)(L(t).Name, If(hasAlias, L(a).Name, L(t).Name)))
                End If
            ElseIf L(i).Isw("ON") Then
                inOn = True
            ElseIf L(i).Isw("WHERE", "GROUP", "ORDER") Then
                inOn = False
            ElseIf inOn AndAlso L(i).IsName AndAlso L(i).Name.Equals(column, StringComparison.OrdinalIgnoreCase) AndAlso
                    Not (PrevSig(L, i) >= 0 AndAlso L(PrevSig(L, i)).Kind = TK.Dot) AndAlso Not (NextSig(L, i) < L.Count AndAlso L(NextSig(L, i)).Kind = TK.Dot) Then
                Dim owner = joined.LastOrDefault(Function(j) hasColumn(j.Key, column))
                If owner.Value IsNot Nothing Then
                    L.InsertRange(i, {New Tok(TK.Quoted, """" & owner.Value & """"), New Tok(TK.Dot, ".")})
                    changed = True
                    i += 2
                End If
            End If
            i += 1
        End While
        Return changed
    End Function

    ''' <summary>The table of the FROM list at f that is named, or aliased, aliasName (first and last: where it stands, with its alias); Nothing where none is.</summary>
    Private Function FromTable(ByVal L As List(Of Tok), ByVal f As Integer, ByVal aliasName As String, Optional ByRef first As Integer = 0, Optional ByRef last As Integer = 0) As List(Of Tok)
        Dim table As List(Of Tok) = Nothing
        Dim d As Integer = 0
        For k = f + 1 To L.Count - 1
            If L(k).Kind = TK.LParen Then d += 1
            If L(k).Kind = TK.RParen Then d -= 1
            If L(k).Isw("WHERE") AndAlso d = 0 Then Exit For
            If d <> 0 OrElse Not L(k).IsName OrElse L(k).Isw("AS", "JOIN", "INNER", "LEFT", "OUTER", "ON") Then Continue For
            If PrevSig(L, k) >= 0 AndAlso L(PrevSig(L, k)).Kind = TK.Dot Then Continue For
            Dim e As Integer = k
            While e + 2 < L.Count AndAlso L(e + 1).Kind = TK.Dot AndAlso L(e + 2).IsName
                e += 2
            End While
            Dim a As Integer = NextSig(L, e)
            If a < L.Count AndAlso L(a).Isw("AS") Then a = NextSig(L, a)
            Dim named As Boolean = L(e).Name.Equals(aliasName, StringComparison.OrdinalIgnoreCase)
            Dim aliased As Boolean = a < L.Count AndAlso L(a).IsName AndAlso L(a).Name.Equals(aliasName, StringComparison.OrdinalIgnoreCase)
            If named OrElse aliased Then
                table = L.GetRange(k, e - k + 1)
                first = k
                last = If(aliased, a, e)
                Exit For
            End If
        Next
        Return table
    End Function

    ''' <summary>
    ''' The string concatenation idiom (SELECT ',' + x FROM ... WHERE ... ORDER BY k FOR XML PATH('')[, TYPE])
    ''' [.value('.', 'NVARCHAR(MAX)')] becomes (SELECT tsql_xml_concat(escape, ',' + x, 'A', k) FROM ... WHERE ...):
    ''' the values of the rows joined in the ORDER BY's order, NULL for no rows, with &amp; &lt; &gt; written as XML
    ''' writes them unless TYPE ... .value() reads them back. Only the unnamed-column form PATH('') is taken.
    ''' </summary>
    Private Sub ForXmlPath(ByVal L As List(Of Tok))
        Dim f As Integer = L.FindIndex(Function(t) t.Isw("FOR"))
        While f >= 0
            Dim x As Integer = NextSig(L, f)
            If x >= L.Count OrElse Not L(x).Isw("XML") Then
                f = L.FindIndex(f + 1, Function(t) t.Isw("FOR"))
                Continue While
            End If
            ' the subquery's parentheses around FOR XML
            Dim o As Integer = -1
            Dim d As Integer = 0
            For k = f - 1 To 0 Step -1
                If L(k).Kind = TK.RParen Then d += 1
                If L(k).Kind = TK.LParen Then
                    If d = 0 Then
                        o = k
                        Exit For
                    End If
                    d -= 1
                End If
            Next
            Dim sel As Integer = If(o >= 0, NextSig(L, o), -1)
            If o < 0 OrElse sel >= L.Count OrElse Not L(sel).Isw("SELECT") Then Throw New SqlError(40000, "The SQL Server stand-in runs FOR XML only as (SELECT ... FOR XML PATH('')).")
            Dim c As Integer = MatchParen(L, o)
            Dim escape As Boolean = True
            Dim dv As Integer = NextSig(L, c)
            If dv + 2 < L.Count AndAlso L(dv).Kind = TK.Dot AndAlso L(NextSig(L, dv)).Isw("VALUE") Then
                Dim vo As Integer = NextSig(L, NextSig(L, dv))
                If vo < L.Count AndAlso L(vo).Kind = TK.LParen Then
                    L.RemoveRange(c + 1, MatchParen(L, vo) - c)
                    escape = False
                End If
            End If
            ' the select list up to FROM, the ORDER BY keys, the rest between
            Dim fromAt, orderAt As Integer
            fromAt = -1 : orderAt = -1
            d = 0
            For k = sel + 1 To f - 1
                If L(k).Kind = TK.LParen Then d += 1
                If L(k).Kind = TK.RParen Then d -= 1
                If d <> 0 Then Continue For
                If fromAt < 0 AndAlso L(k).Isw("FROM") Then fromAt = k
                If L(k).Isw("ORDER") Then orderAt = k
            Next
            If fromAt < 0 Then fromAt = f
            Dim args As New List(Of Tok) From {W("tsql_xml_concat"), New Tok(TK.LParen, "("), New Tok(TK.Num, If(escape, "1", "0")), New Tok(TK.Comma, ",")}
            args.AddRange(L.GetRange(sel + 1, fromAt - sel - 1))
            Dim restEnd As Integer = If(orderAt >= 0, orderAt, f)
            If orderAt >= 0 Then
                Dim keys = SplitCommas(L.GetRange(NextSig(L, orderAt) + 1, f - NextSig(L, orderAt) - 1))
                For Each key In keys
                    Dim sig = key.Where(Function(t) t.Kind <> TK.Space).ToList()
                    Dim desc As Boolean = sig.Count > 0 AndAlso sig(sig.Count - 1).Isw("DESC")
                    If sig.Count > 0 AndAlso sig(sig.Count - 1).Isw("ASC", "DESC") Then sig.RemoveAt(sig.Count - 1)
                    args.AddRange({New Tok(TK.Comma, ","), New Tok(TK.Str, If(desc, "'D'", "'A'")), New Tok(TK.Comma, ",")})
                    args.AddRange(sig.SelectMany(Function(t) {t, New Tok(TK.Space, " ")}))
                Next
            End If
            args.Add(New Tok(TK.RParen, ")"))
            args.Add(New Tok(TK.Space, " "))
            args.AddRange(L.GetRange(fromAt, restEnd - fromAt))
            L.RemoveRange(sel + 1, c - sel - 1)
            L.Insert(sel + 1, New Tok(TK.Space, " "))
            L.InsertRange(sel + 2, args)
            f = L.FindIndex(sel, Function(t) t.Isw("FOR"))
        End While
    End Sub

    ''' <summary>
    ''' A select-list item written name = expression (SELECT REDEEMEDCYM = MIN(...), ...) becomes expression AS name;
    ''' @variable = expression (an assignment) stays.
    ''' </summary>
    Private Sub SelectAssignedNames(ByVal L As List(Of Tok))
        For s = 0 To L.Count - 1
            If Not L(s).Isw("SELECT") Then Continue For
            Dim itemStart As Integer = NextSig(L, s)
            Dim d As Integer = 0
            Dim k As Integer = itemStart
            While k <= L.Count
                Dim atEnd As Boolean = k = L.Count OrElse (d = 0 AndAlso (L(k).Kind = TK.Comma OrElse L(k).Kind = TK.Semi OrElse L(k).Kind = TK.RParen OrElse L(k).Isw("FROM", "WHERE", "INTO", "UNION", "GROUP", "ORDER")))
                If atEnd Then
                    Dim eq As Integer = If(itemStart < L.Count, NextSig(L, itemStart), L.Count)
                    If itemStart < k AndAlso L(itemStart).IsName AndAlso eq < k AndAlso L(eq).Kind = TK.Op AndAlso L(eq).Text = "=" Then
                        Dim name As Tok = L(itemStart)
                        L.Insert(k, New Tok(TK.Space, " "))
                        L.Insert(k + 1, W("AS"))
                        L.Insert(k + 2, New Tok(TK.Space, " "))
                        L.Insert(k + 3, name)
                        L.Insert(k + 4, New Tok(TK.Space, " "))
                        L.RemoveRange(itemStart, eq - itemStart + 1)
                        k += 5 - (eq - itemStart + 1)
                    End If
                    If k >= L.Count OrElse L(k).Kind <> TK.Comma Then Exit While
                    itemStart = NextSig(L, k)
                ElseIf L(k).Kind = TK.LParen Then
                    d += 1
                ElseIf L(k).Kind = TK.RParen Then
                    d -= 1
                End If
                k += 1
            End While
        Next
    End Sub

    ''' <summary>
    ''' SELECT list INTO t FROM ... becomes CREATE TABLE t AS SELECT list FROM ... (CREATE TEMP TABLE for a #temp
    ''' table, so that the session's later batches find it until it is dropped or the session ends).
    ''' </summary>
    Private Sub SelectInto(ByVal L As List(Of Tok))
        Dim s As Integer = NextSig(L, -1)
        If s >= L.Count OrElse Not L(s).Isw("SELECT") Then Return
        Dim d As Integer = 0
        For k = s + 1 To L.Count - 1
            If L(k).Kind = TK.LParen Then d += 1
            If L(k).Kind = TK.RParen Then d -= 1
            If d <> 0 Then Continue For
            If L(k).Isw("FROM", "WHERE", "UNION", "GROUP", "ORDER") Then Return
            If L(k).Isw("INTO") Then
                Dim last As Integer = NextSig(L, k)
                If last >= L.Count OrElse Not L(last).IsName Then Return
                While last + 2 < L.Count AndAlso L(last + 1).Kind = TK.Dot AndAlso L(last + 2).IsName
                    last += 2
                End While
                Dim name As List(Of Tok) = L.GetRange(NextSig(L, k), last - NextSig(L, k) + 1)
                Dim isTemp As Boolean = name(name.Count - 1).Text.StartsWith("#")
                L.RemoveRange(k, last - k + 1)
                L.Insert(k, New Tok(TK.Space, " "))
                Dim head As New List(Of Tok) From {W("CREATE"), New Tok(TK.Space, " ")}
                If isTemp Then head.AddRange({W("TEMP"), New Tok(TK.Space, " ")})
                head.AddRange({W("TABLE"), New Tok(TK.Space, " ")})
                head.AddRange(name)
                head.AddRange({New Tok(TK.Space, " "), W("AS"), New Tok(TK.Space, " ")})
                L.InsertRange(s, head)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' T-SQL takes a query of a UNION in parentheses, UNION (SELECT ...); SQLite takes it bare: the parentheses go.
    ''' </summary>
    Private Sub UnionOperandParens(ByVal L As List(Of Tok))
        For k = 0 To L.Count - 1
            If Not L(k).Isw("UNION") Then Continue For
            Dim open As Integer = NextSig(L, k)
            If open < L.Count AndAlso L(open).Isw("ALL") Then open = NextSig(L, open)
            If open >= L.Count OrElse L(open).Kind <> TK.LParen OrElse NextSig(L, open) >= L.Count OrElse Not L(NextSig(L, open)).Isw("SELECT") Then Continue For
            Dim close As Integer = MatchParen(L, open)
            L(close) = New Tok(TK.Space, " ")
            L(open) = New Tok(TK.Space, " ")
        Next
    End Sub

    ''' <summary>
    ''' SQL Server adds a datetime and a text as dates: the text is made a datetime (a time alone is that time on
    ''' day 0, 1900-01-01) and added, so APPOINTMENTDATE + '09:00' is that date at 09:00. Each a + b whose one
    ''' operand is a datetime (a datetime column, variable or date function) and the other a string becomes
    ''' tsql_dateplus(a, b); string + string stays a concatenation. A datetime + a number adds days (dateValue + 1),
    ''' where a datetime is also a name the statement gives a datetime (select @firstOfMonth as dateValue).
    ''' </summary>
    Private Sub DatePlus(ByVal L As List(Of Tok), ByVal ctx As IRewriteContext)
        Dim dateNames As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For a = 0 To L.Count - 1
            Dim n As Integer = NextSig(L, a)
            If L(a).Isw("AS") AndAlso n < L.Count AndAlso L(n).IsName AndAlso PrevSig(L, a) >= 0 AndAlso IsOperandEnd(L(PrevSig(L, a))) Then
                Dim le As Integer = PrevSig(L, a)
                If IsDatey(L, OperandStart(L, le), le, ctx) Then dateNames.Add(L(n).Name)
            End If
        Next
        Dim k As Integer = 0
        While k < L.Count
            If L(k).Kind = TK.Op AndAlso L(k).Text = "+" Then
                Dim le As Integer = PrevSig(L, k)
                Dim rs As Integer = NextSig(L, k)
                If le >= 0 AndAlso rs < L.Count AndAlso IsOperandEnd(L(le)) Then
                    Dim ls As Integer = OperandStart(L, le)
                    Dim re As Integer = OperandEnd(L, rs)
                    Dim leftDate As Boolean = IsDatey(L, ls, le, ctx) OrElse (ls = le AndAlso L(le).IsName AndAlso dateNames.Contains(L(le).Name))
                    If (leftDate AndAlso (IsStringy(L, rs, re, ctx) OrElse (rs = re AndAlso L(rs).Kind = TK.Num))) OrElse (IsStringy(L, ls, le, ctx) AndAlso IsDatey(L, rs, re, ctx)) Then
                        L.Insert(re + 1, New Tok(TK.RParen, ")"))
                        L(k) = New Tok(TK.Comma, ",")
                        L.Insert(ls, New Tok(TK.LParen, "("))
                        L.Insert(ls, W("tsql_dateplus"))
                        k = ls
                        Continue While
                    End If
                End If
            End If
            k += 1
        End While
    End Sub

    Private Function IsDatey(ByVal L As List(Of Tok), ByVal a As Integer, ByVal b As Integer, ByVal ctx As IRewriteContext) As Boolean
        If a < 0 OrElse a >= L.Count Then Return False
        Dim t As Tok = L(a)
        If t.Kind = TK.Var Then Return ctx.IsDateVar(t.Text)
        If t.Kind = TK.LParen Then
            Dim f As Integer = NextSig(L, a)
            Return f < b AndAlso IsDatey(L, f, OperandEnd(L, f), ctx)
        End If
        Dim n As Integer = NextSig(L, a)
        If t.Kind = TK.Word AndAlso n < L.Count AndAlso L(n).Kind = TK.LParen Then
            Dim f As Integer = NextSig(L, n)
            If f >= L.Count Then Return False
            Select Case t.Up
                Case "TSQL_CONVERT" : Return L(f).Text.ToUpperInvariant().Contains("DATE")
                Case "IFNULL", "COALESCE", "MAX", "MIN" : Return IsDatey(L, f, OperandEnd(L, f), ctx)
            End Select
            Return DateFunctions.Contains(t.Up)
        End If
        If t.IsName Then Return ctx.IsDateColumn(L(b).Name) AndAlso Not ctx.IsTextColumn(L(b).Name)
        Return False
    End Function

    ''' <summary>
    ''' T-SQL joins strings with +, SQLite with ||: a chain a + b + c whose operands include a string (a literal,
    ''' a text column, a text variable, a string function) becomes a || b || c. A string + a number is an addition
    ''' (T-SQL makes the string a number: LEFT(m, 4) + 1 is the next year), and so is a CASE whose one result is
    ''' such a sum: its string results are made numbers (0 + r), as T-SQL gives the CASE the number's type.
    ''' </summary>
    Private Sub Concatenation(ByVal L As List(Of Tok), ByVal ctx As IRewriteContext)
        Dim plus As New List(Of Integer)
        For k = 0 To L.Count - 1
            If L(k).Kind = TK.Op AndAlso L(k).Text = "+" Then
                Dim p As Integer = PrevSig(L, k)
                If p >= 0 AndAlso IsOperandEnd(L(p)) Then plus.Add(k)
            End If
        Next
        If plus.Count = 0 Then Return
        Dim mark(plus.Count - 1) As Boolean
        Dim numeric(plus.Count - 1) As Boolean
        Dim rightEnd(plus.Count - 1) As Integer
        For n = 0 To plus.Count - 1
            Dim le As Integer = PrevSig(L, plus(n))
            Dim rs As Integer = NextSig(L, plus(n))
            If rs >= L.Count Then Continue For
            rightEnd(n) = OperandEnd(L, rs)
            numeric(n) = L(le).Kind = TK.Num OrElse (L(rightEnd(n)).Kind = TK.Num AndAlso (rs = rightEnd(n) OrElse L(rs).Kind = TK.Op))
            mark(n) = Not numeric(n) AndAlso (IsStringy(L, OperandStart(L, le), le, ctx) OrElse IsStringy(L, rs, rightEnd(n), ctx))
        Next
        For n = 1 To plus.Count - 1
            If mark(n - 1) AndAlso NextSig(L, rightEnd(n - 1)) = plus(n) AndAlso Not numeric(n) Then mark(n) = True
        Next
        For n = plus.Count - 2 To 0 Step -1
            If mark(n + 1) AndAlso NextSig(L, rightEnd(n)) = plus(n + 1) AndAlso Not numeric(n) Then mark(n) = True
        Next
        For n = 0 To plus.Count - 1
            If mark(n) Then L(plus(n)) = New Tok(TK.Op, "||")
        Next
        For n = plus.Count - 1 To 0 Step -1
            If Not numeric(n) Then Continue For
            ' a CASE with this sum as a result: its other results that are strings become numbers
            Dim c As Integer = -1
            Dim d As Integer = 0
            For k = plus(n) - 1 To 0 Step -1
                If L(k).Kind = TK.RParen OrElse L(k).Isw("END") Then d += 1
                If L(k).Kind = TK.LParen OrElse L(k).Isw("CASE") Then d -= 1
                If d < 0 Then
                    If L(k).Isw("CASE") Then c = k
                    Exit For
                End If
            Next
            If c < 0 Then Continue For
            Dim e As Integer = OperandEnd(L, c)
            d = 0
            For k = e - 1 To c + 1 Step -1
                If L(k).Kind = TK.RParen OrElse L(k).Isw("END") Then d += 1
                If L(k).Kind = TK.LParen OrElse L(k).Isw("CASE") Then d -= 1
                If d <> 0 OrElse Not L(k).Isw("THEN", "ELSE") Then Continue For
                Dim v As Integer = NextSig(L, k)
                Dim ve As Integer = OperandEnd(L, v)
                Dim after As Integer = NextSig(L, ve)
                If after < L.Count AndAlso L(after).Isw("WHEN", "ELSE", "END") AndAlso IsStringy(L, v, ve, ctx) Then
                    L.InsertRange(v, {New Tok(TK.Num, "0"), New Tok(TK.Op, "+")})
                    For m = 0 To n
                        If plus(m) >= v Then plus(m) += 2
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' T-SQL compares a string with a number as numbers (RIGHT(m, 2) >= 10), SQLite a function's text as greater than
    ''' any number: a string function, a bracketed string expression or a chain of strings (C.ReportYear + C.ReportMonth)
    ''' compared with a number literal (or BETWEEN two) is made a number (0 + f(...), 0 + (STR(y, 4) + m), 0 + y || m).
    ''' </summary>
    Private Sub NumberComparison(ByVal L As List(Of Tok), ByVal ctx As IRewriteContext)
        Dim k As Integer = 0
        While k < L.Count
            Dim le As Integer = PrevSig(L, k)
            Dim rs As Integer = NextSig(L, k)
            If (L(k).Kind = TK.Op AndAlso {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(L(k).Text) OrElse L(k).Isw("BETWEEN")) AndAlso le >= 0 AndAlso rs < L.Count Then
                Dim f As Integer = -1
                If L(rs).Kind = TK.Num AndAlso IsOperandEnd(L(le)) Then f = OperandStart(L, le)
                If L(le).Kind = TK.Num Then f = rs
                If f >= 0 AndAlso (L(f).Kind = TK.LParen OrElse L(f).Kind = TK.Word AndAlso NextSig(L, f) < L.Count AndAlso L(NextSig(L, f)).Kind = TK.LParen OrElse
                        PrevSig(L, f) > 0 AndAlso L(PrevSig(L, f)).Kind = TK.Op AndAlso L(PrevSig(L, f)).Text = "||") AndAlso IsStringy(L, f, OperandEnd(L, f), ctx) Then
                    ' the last of a chain a || b: the whole chain is the number (|| binds before +)
                    While f < k AndAlso PrevSig(L, f) > 0 AndAlso L(PrevSig(L, f)).Kind = TK.Op AndAlso L(PrevSig(L, f)).Text = "||"
                        f = OperandStart(L, PrevSig(L, PrevSig(L, f)))
                    End While
                    L.InsertRange(f, {New Tok(TK.Num, "0"), New Tok(TK.Op, "+")})
                    If f < k Then k += 2
                End If
                ' a number made by CONVERT/CAST compared with a text literal (convert(bigint,UpcCD) = '11110000903'): the
                ' literal is made a number, as T-SQL does
                If L(rs).Kind = TK.Str AndAlso IsOperandEnd(L(le)) AndAlso L(OperandStart(L, le)).Isw("TSQL_CONVERT") AndAlso
                        System.Text.RegularExpressions.Regex.IsMatch(L(NextSig(L, NextSig(L, OperandStart(L, le)))).Text, "^'\s*(big|small|tiny)?int", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    L.InsertRange(rs, {New Tok(TK.Num, "0"), New Tok(TK.Op, "+")})
                End If
            End If
            k += 1
        End While
    End Sub

    Private Function IsOperandEnd(ByVal t As Tok) As Boolean
        Select Case t.Kind
            Case TK.Quoted, TK.Str, TK.Num, TK.Var, TK.RParen : Return True
            Case TK.Word : Return Not NotOperand.Contains(t.Up)
        End Select
        Return False
    End Function

    Private Function OperandStart(ByVal L As List(Of Tok), ByVal e As Integer) As Integer
        Dim t As Tok = L(e)
        If t.Kind = TK.RParen Then
            Dim lp As Integer = MatchParenBack(L, e)
            Dim p As Integer = PrevSig(L, lp)
            If p >= 0 AndAlso L(p).Kind = TK.Word AndAlso Not NotOperand.Contains(L(p).Up) Then Return p
            Return lp
        End If
        If t.Isw("END") Then
            Dim d As Integer = 0
            For k = e To 0 Step -1
                If L(k).Isw("END") Then d += 1
                If L(k).Isw("CASE") Then
                    d -= 1
                    If d = 0 Then Return k
                End If
            Next
        End If
        While PrevSig(L, e) >= 1 AndAlso L(PrevSig(L, e)).Kind = TK.Dot AndAlso L(PrevSig(L, e) - 1).IsName
            e = PrevSig(L, e) - 1
        End While
        Return e
    End Function

    Private Function OperandEnd(ByVal L As List(Of Tok), ByVal s As Integer) As Integer
        Dim t As Tok = L(s)
        If t.Kind = TK.Op AndAlso (t.Text = "-" OrElse t.Text = "+") AndAlso NextSig(L, s) < L.Count Then Return OperandEnd(L, NextSig(L, s))
        If t.Kind = TK.LParen Then Return MatchParen(L, s)
        If t.Isw("CASE") Then
            Dim d As Integer = 0
            For k = s To L.Count - 1
                If L(k).Isw("CASE") Then d += 1
                If L(k).Isw("END") Then
                    d -= 1
                    If d = 0 Then Return k
                End If
            Next
            Return L.Count - 1
        End If
        Dim n As Integer = NextSig(L, s)
        If t.Kind = TK.Word AndAlso n < L.Count AndAlso L(n).Kind = TK.LParen Then Return MatchParen(L, n)
        While t.IsName AndAlso s + 2 < L.Count AndAlso L(s + 1).Kind = TK.Dot AndAlso L(s + 2).IsName
            s += 2
        End While
        Return s
    End Function

    Private Function IsStringy(ByVal L As List(Of Tok), ByVal a As Integer, ByVal b As Integer, ByVal ctx As IRewriteContext) As Boolean
        If a < 0 OrElse a >= L.Count Then Return False
        Dim t As Tok = L(a)
        Select Case t.Kind
            Case TK.Str : Return True
            Case TK.Var : Return ctx.IsTextVar(t.Text)
            Case TK.LParen
                Dim f As Integer = NextSig(L, a)
                Return f < b AndAlso IsStringy(L, f, OperandEnd(L, f), ctx)
        End Select
        If t.Isw("CASE") Then
            For k = a To b
                If L(k).Isw("THEN") Then
                    Dim v As Integer = NextSig(L, k)
                    Return IsStringy(L, v, OperandEnd(L, v), ctx)
                End If
            Next
            Return False
        End If
        Dim n As Integer = NextSig(L, a)
        If t.Kind = TK.Word AndAlso n < L.Count AndAlso L(n).Kind = TK.LParen Then
            Dim f As Integer = NextSig(L, n)
            If f >= L.Count Then Return False
            Select Case t.Up
                Case "TSQL_CONVERT"
                    Dim typ As String = L(f).Text.ToUpperInvariant()
                    Return typ.Contains("CHAR") OrElse typ.Contains("TEXT")
                Case "IFNULL", "COALESCE", "NULLIF", "MAX", "MIN"
                    Return IsStringy(L, f, OperandEnd(L, f), ctx)
            End Select
            Return StringFunctions.Contains(t.Up)
        End If
        If t.IsName Then Return ctx.IsTextColumn(L(b).Name)
        Return False
    End Function

    ''' <summary>
    ''' The stand-in keeps dates as text 'yyyy-MM-dd HH:mm:ss.fff'; date literals the code writes ('1/15/2024',
    ''' '2024-01-15', '2024/01/15 12:00:00 AM' as 053 mirrors a reference table) are brought to that form so that they compare as SQL Server compares dates.
    ''' </summary>
    Private ReadOnly DateLiteral As New System.Text.RegularExpressions.Regex(
        "^'(\d{1,2}/\d{1,2}/\d{4}( \d{1,2}:\d{2}(:\d{2})?(\.\d{1,7})?( ?[AaPp][Mm])?)?|\d{4}-\d{2}-\d{2}([ T]\d{2}:\d{2}(:\d{2}(\.\d{1,7})?)?)?|\d{4}/\d{2}/\d{2} \d{2}:\d{2}:\d{2} [AaPp][Mm])'$")

    ''' <summary>A date that the code sends as a text parameter, brought to that form as a literal is.</summary>
    Public Function NormalizeDateText(ByVal s As String) As String
        Dim q As String = NormalizeDateLiteral("'" & s & "'")
        Return q.Substring(1, q.Length - 2)
    End Function

    ''' <summary>A literal compared (=, <>) with a date made text (CONVERT(varchar(10), d, 101) = '12/16/2026') is compared as text.</summary>
    Private Function IsDateMadeText(ByVal L As List(Of Tok), ByVal op As Integer) As Boolean
        If op < 1 OrElse L(op).Kind <> TK.Op OrElse Not {"=", "<>", "!="}.Contains(L(op).Text) OrElse L(PrevSig(L, op)).Kind <> TK.RParen Then Return False
        Dim f As Integer = OperandStart(L, PrevSig(L, op))
        Return {"CONVERT", "TSQL_CONVERT"}.Contains(L(f).Up) AndAlso L(NextSig(L, NextSig(L, f))).Text.ToUpperInvariant().Contains("CHAR")
    End Function

    ''' <summary>A name the statement gives (AS name) to an expression of a decimal column: SUM(... FI.PAIDAMT ...) AS AMT.</summary>
    Private Function IsDecimalAlias(ByVal L As List(Of Tok), ByVal name As String, ByVal ctx As IRewriteContext) As Boolean
        For j As Integer = 1 To L.Count - 1
            Dim n As Integer = NextSig(L, j)
            If Not L(j).Isw("AS") OrElse n >= L.Count OrElse Not L(n).IsName OrElse Not L(n).Name.Equals(name, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim depth As Integer = 0
            For k As Integer = j - 1 To 0 Step -1
                depth += If(L(k).Kind = TK.RParen, 1, If(L(k).Kind = TK.LParen, -1, 0))
                If depth < 0 OrElse (depth = 0 AndAlso (L(k).Kind = TK.Comma OrElse L(k).Isw("SELECT"))) Then Exit For
                If L(k).IsName AndAlso ctx.IsDecimalColumn(L(k).Name) Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' A literal or variable given whole to a text column (textcol = '12/01/2026', SET textcol = @v, INSERT INTO t (..., textcol)
    ''' VALUES (..., 'x')): SQL Server stores and compares it as written, so a date-like text there keeps its form.
    ''' </summary>
    Private Function IsForTextColumn(ByVal L As List(Of Tok), ByVal i As Integer, ByVal ctx As IRewriteContext) As Boolean
        Dim p As Integer = PrevSig(L, i), n As Integer = NextSig(L, i), col As Integer = -1
        If p < 1 OrElse (n < L.Count AndAlso L(n).Kind = TK.Op) Then Return False
        If L(p).Kind = TK.Op AndAlso {"=", "<>", "!="}.Contains(L(p).Text) Then col = PrevSig(L, p)
        If (L(p).Kind = TK.Comma OrElse L(p).Kind = TK.LParen) AndAlso n < L.Count AndAlso (L(n).Kind = TK.Comma OrElse L(n).Kind = TK.RParen) Then
            ' the item's place in a VALUES list, and the column at that place in the column list before it
            Dim open As Integer = i, depth As Integer = 0, place As Integer = 0
            Do
                open -= 1
                If L(open).Kind = TK.RParen Then depth += 1
                If L(open).Kind = TK.LParen Then depth -= 1
                If depth = 0 AndAlso L(open).Kind = TK.Comma Then place += 1
            Loop Until open = 0 OrElse depth < 0
            Dim v As Integer = PrevSig(L, open), cl As Integer = If(v > 0, PrevSig(L, v), -1)
            If depth < 0 AndAlso v > 0 AndAlso L(v).Isw("VALUES") AndAlso cl >= 0 AndAlso L(cl).Kind = TK.RParen Then
                Dim k As Integer = MatchParenBack(L, cl)
                For j = k + 1 To cl - 1
                    If L(j).Kind = TK.Comma Then place -= 1
                    If place = 0 AndAlso L(j).IsName Then col = j
                Next
            End If
        End If
        Return col >= 0 AndAlso L(col).IsName AndAlso ctx.IsTextColumn(L(col).Name) AndAlso Not ctx.IsDateColumn(L(col).Name)
    End Function

    Private Function NormalizeDateLiteral(ByVal s As String) As String
        If s.Length < 10 OrElse s.Length > 30 OrElse Not DateLiteral.IsMatch(s) Then Return s
        Dim d As Date
        ' A time with its seconds left out before the fraction (022 EBTManageUtil's '12/19/2026 23:59.59') is read as SQL Server
        ' reads hh:mm.fff, the seconds 00.
        Dim text As String = System.Text.RegularExpressions.Regex.Replace(s.Substring(1, s.Length - 2), "( \d{1,2}:\d{2})\.", "$1:00.")
        If Date.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return "'" & SqlFunctions.FormatDate(d) & "'"
        Return s
    End Function

End Module
