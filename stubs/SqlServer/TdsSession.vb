' SqlServerStandIn: a plain stand-in of the SQL Server database server for this project's runs and tests.
' TdsSession: one client connection. Reads TDS packets and answers PRELOGIN (no encryption), LOGIN7 (login and
' password from the settings), SQL batches, RPC requests (sp_executesql and procedures by name), transaction
' manager requests (begin, commit, rollback, save) and attention.

Friend Class TdsSession
    Private ReadOnly client As System.Net.Sockets.TcpClient
    Private stream As Stream
    Private packetSize As Integer = 4096
    Private packetId As Integer
    Private eng As Engine

    Public Sub New(ByVal client As System.Net.Sockets.TcpClient)
        Me.client = client
    End Sub

    Public Sub Run()
        Try
            client.NoDelay = True
            stream = client.GetStream()
            Do
                Dim type, status As Integer
                Dim msg As Byte() = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                Dim w As New TdsWriter
                If eng IsNot Nothing Then eng.Out = w
                If eng IsNot Nothing AndAlso (status And &H18) <> 0 Then
                    ' a pooled connection is handed out again: reset it first
                    eng.Reset((status And &H10) <> 0)
                    w.EnvChangeBytes(18, {}, {})
                End If
                Select Case type
                    Case &H12 : Prelogin(w)
                    Case &H10
                        If Not Login(msg, w) Then
                            Send(w.ToArray())
                            Exit Do
                        End If
                    Case &H1 : Batch(msg, w)
                    Case &H3 : Rpc(msg, w)
                    Case &HE : TransactionManager(msg, w)
                    Case &H6
                        ' attention: requests run to their end before the next message is read, so only acknowledge it
                        If Program.Trace Then Program.Log("attention")
                        w.Done(TdsWriter.TokDone, TdsWriter.DoneAttn, 0, 0)
                    ' Bulk load and any other message type not matched above get an error from
                    ' this stub, while SQL Server accepts bulk load messages.
                    Case Else
                        w.ErrorToken(New SqlError(40000, "The SQL Server stand-in does not take TDS messages of type " & type & "."))
                        w.Done(TdsWriter.TokDone, TdsWriter.DoneError, 0, 0)
                End Select
                Send(w.ToArray())
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Program.Log("session ended: " & ex.ToString())
        Finally
            If eng IsNot Nothing Then eng.Close()
            client.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets

    Private Function ReadExactly(ByVal n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got As Integer = 0
        While got < n
            Dim k As Integer = stream.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    ''' <summary>One message: the packets up to the one marked end of message.</summary>
    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream
        status = 0
        Do
            Dim h As Byte() = ReadExactly(8)
            If h Is Nothing Then Return Nothing
            type = h(0)
            status = status Or h(1)
            Dim len As Integer = (CInt(h(2)) << 8) Or h(3)
            If len > 8 Then
                Dim body As Byte() = ReadExactly(len - 8)
                If body Is Nothing Then Return Nothing
                ms.Write(body, 0, body.Length)
            End If
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Sub Send(ByVal payload As Byte(), Optional ByVal type As Byte = &H4)
        Dim max As Integer = packetSize - 8
        Dim off As Integer = 0
        Do
            Dim n As Integer = Math.Min(max, payload.Length - off)
            Dim last As Boolean = off + n >= payload.Length
            packetId = (packetId + 1) Mod 256
            ' Every packet from this stub carries session id 51 in header bytes 4 and 5, whatever
            ' the connection, while SQL Server puts each connection's own session id there.
            Dim h As Byte() = {type, If(last, CByte(1), CByte(0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 51, CByte(packetId), 0}
            stream.Write(h, 0, 8)
            stream.Write(payload, off, n)
            off += n
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub

    ' ---------------------------------------------------------------- login

    ''' <summary>Answers with version 11.0, no encryption, no MARS.</summary>
    Private Sub Prelogin(ByVal w As TdsWriter)
        Dim opts As Byte()() = {New Byte() {11, 0, 0, 1, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim off As Integer = opts.Length * 5 + 1
        For k = 0 To opts.Length - 1
            w.U8(k)
            w.U8(off >> 8)
            w.U8(off And &HFF)
            w.U8(0)
            w.U8(opts(k).Length)
            off += opts(k).Length
        Next
        w.U8(&HFF)
        For Each o In opts
            w.Bytes(o)
        Next
    End Sub

    Private Function Login(ByVal msg As Byte(), ByVal w As TdsWriter) As Boolean
        Dim r As New TdsReader(msg)
        Dim field = Function(at As Integer) As String
                        r.Pos = at
                        Dim off As Integer = r.U16()
                        Dim n As Integer = r.U16()
                        r.Pos = off
                        Return r.Ucs2(n)
                    End Function
        r.Pos = 8
        Dim size As Integer = r.I32()
        Dim user As String = field(40)
        r.Pos = 44
        Dim poff As Integer = r.U16()
        Dim plen As Integer = r.U16()
        Dim pw As Byte() = msg.Skip(poff).Take(plen * 2).Select(Function(b) CByte((((b Xor &HA5) << 4) Or ((b Xor &HA5) >> 4)) And &HFF)).ToArray()
        Dim password As String = Encoding.Unicode.GetString(pw)
        Dim db As String = field(68)
        If db = "" Then db = Program.DefaultDatabase
        If user <> Program.Login OrElse password <> Program.Password Then
            Program.Log("login failed for '" & user & "'")
            w.ErrorToken(New SqlError(18456, "Login failed for user '" & user & "'.", 14))
            w.Done(TdsWriter.TokDone, TdsWriter.DoneError, 0, 0)
            Return False
        End If
        Try
            eng = New Engine(Program.OpenDatabase(db), db)
        Catch ex As Exception
            Program.Log("cannot open database " & db & ": " & ex.Message)
            w.ErrorToken(New SqlError(4060, "Cannot open database """ & db & """ requested by the login. The login failed. " & ex.Message, 11))
            w.Done(TdsWriter.TokDone, TdsWriter.DoneError, 0, 0)
            Return False
        End Try
        If size >= 512 AndAlso size <= 32767 Then packetSize = size
        w.EnvChange(1, db, "master")
        w.EnvChangeBytes(7, TdsWriter.Collation, {})
        w.EnvChange(2, "us_english", "")
        w.LoginAck()
        w.EnvChange(4, packetSize.ToString(), "4096")
        w.Done(TdsWriter.TokDone, 0, 0, 0)
        Return True
    End Function

    ' ---------------------------------------------------------------- requests

    Private Shared Function ToSqlError(ByVal ex As Exception) As SqlError
        If TypeOf ex Is SqlError Then Return CType(ex, SqlError)
        If TypeOf ex Is SqliteException Then Return Engine.Translate(CType(ex, SqliteException))
        Program.Log("error: " & ex.ToString())
        Return New SqlError(50000, ex.Message)
    End Function

    Private Sub Fail(ByVal w As TdsWriter, ByVal ex As Exception, ByVal token As Byte, Optional ByVal proc As String = "")
        Dim e As SqlError = ToSqlError(ex)
        If Program.Trace Then Program.Log("   error " & e.Number & ": " & e.Message)
        w.ErrorToken(e, proc)
        w.Done(token, TdsWriter.DoneError, 0, 0)
    End Sub

    Private Sub Batch(ByVal msg As Byte(), ByVal w As TdsWriter)
        Dim r As New TdsReader(msg)
        r.SkipAllHeaders()
        Dim sql As String = Encoding.Unicode.GetString(msg, r.Pos, msg.Length - r.Pos)
        Try
            eng.RunBatch(sql, New Scope)
            w.Done(TdsWriter.TokDone, 0, 0, 0)
        Catch ex As Exception
            Fail(w, ex, TdsWriter.TokDone)
        End Try
    End Sub

    Private Sub Rpc(ByVal msg As Byte(), ByVal w As TdsWriter)
        Dim r As New TdsReader(msg)
        r.SkipAllHeaders()
        While Not r.AtEnd
            Dim name As String
            Dim n As Integer = r.U16()
            If n = &HFFFF Then
                Dim id As Integer = r.U16()
                ' Only procedure id 10 gets a name here. Other well-known ids, such as sp_prepare
                ' or sp_execute, become "#id" and are refused in RunRpc, while SQL Server runs
                ' them.
                name = If(id = 10, "sp_executesql", "#" & id)
            Else
                name = r.Ucs2(n)
            End If
            r.U16()   ' option flags
            Dim args As New List(Of ProcArg)
            Dim readError As Exception = Nothing
            Try
                While Not r.AtEnd AndAlso r.Peek <> &HFF AndAlso r.Peek <> &HFE AndAlso r.Peek <> &H80
                    Dim a As New ProcArg With {.Name = r.BVarChar()}
                    a.IsOutput = (r.U8() And 1) <> 0
                    a.Info = r.ReadTypeInfo()
                    a.Value = r.ReadValue(a.Info)
                    args.Add(a)
                End While
            Catch ex As Exception
                readError = ex
            End Try
            Dim more As Boolean = Not r.AtEnd AndAlso readError Is Nothing
            If more Then r.U8()
            Dim proc As String = name.Split("."c).Last().Trim("["c, "]"c)
            Try
                If readError IsNot Nothing Then Throw readError
                Dim status As Integer = RunRpc(proc, args, w)
                w.ReturnStatus(status)
                For k = 0 To args.Count - 1
                    If args(k).IsOutput Then w.ReturnValue(k, args(k).Name, ColInfo.ForParam(args(k).Info), args(k).Value)
                Next
                w.Done(TdsWriter.TokDoneProc, If(more, TdsWriter.DoneMore, 0), 0, 0)
            Catch ex As Exception
                Fail(w, ex, TdsWriter.TokDoneProc, proc)
                Exit While
            End Try
        End While
    End Sub

    ''' <summary>sp_executesql(@stmt, @params, @p1 ...) runs the statement with the parameters as variables.</summary>
    Private Function RunRpc(ByVal proc As String, ByVal args As List(Of ProcArg), ByVal w As TdsWriter) As Integer
        If Program.Trace Then Program.Log("[" & eng.DbName & "] rpc " & proc & "(" & String.Join(", ", args.Select(Function(a) a.Name & "=" & Convert.ToString(a.Value))) & ")")
        If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            If proc.StartsWith("#") Then Throw New SqlError(40000, "The SQL Server stand-in runs only sp_executesql of the system procedures (asked for " & proc & ").")
            Return eng.CallProcedure(proc, args)
        End If
        Dim sc As New Scope With {.InProc = True}
        If args.Count > 1 AndAlso TypeOf args(1).Value Is String Then
            For Each item In TSql.SplitCommas(TSql.Tokenize(CStr(args(1).Value)))
                Dim sig = item.Where(Function(t) t.Kind <> TK.Space).ToList()
                If sig.Count = 0 OrElse sig(0).Kind <> TK.Var Then Continue For
                Dim typ = TSql.Join(item.Skip(item.IndexOf(sig(0)) + 1).TakeWhile(Function(t) Not t.Isw("OUTPUT", "OUT"))).Trim()
                sc.Vars(sig(0).Text) = New Variable With {.TypeName = typ.ToLowerInvariant()}
            Next
        End If
        For Each a In args.Skip(2)
            If Not sc.Vars.ContainsKey(a.Name) Then sc.Vars(a.Name) = New Variable
            eng.Assign(sc, a.Name, a.Value)
        Next
        eng.RunBatch(If(args.Count > 0, Convert.ToString(args(0).Value), ""), sc)
        For Each a In args.Skip(2)
            If a.IsOutput Then a.Value = sc.Vars(a.Name).Value
        Next
        Return sc.ReturnStatus
    End Function

    Private Sub TransactionManager(ByVal msg As Byte(), ByVal w As TdsWriter)
        Dim r As New TdsReader(msg)
        r.SkipAllHeaders()
        Try
            Dim req As Integer = r.U16()
            Select Case req
                Case 5
                    r.U8()
                    eng.BeginTran()
                Case 7, 8
                    Dim name As String = r.BVarChar()
                    Dim flags As Integer = If(r.AtEnd, 0, r.U8())
                    If req = 7 Then eng.CommitTran() Else eng.RollbackTran(name)
                    If (flags And 1) <> 0 Then eng.BeginTran()
                Case 9
                    eng.Savepoint(r.BVarChar())
                Case Else
                    Throw New SqlError(40000, "The SQL Server stand-in does not take distributed transactions.")
            End Select
            If Program.Trace Then Program.Log("[" & eng.DbName & "] transaction request " & req & ", open: " & eng.TranCount)
            w.Done(TdsWriter.TokDone, 0, 0, 0)
        Catch ex As Exception
            Fail(w, ex, TdsWriter.TokDone)
        End Try
    End Sub

End Class
