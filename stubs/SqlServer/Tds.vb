' SqlServerStandIn: a plain stand-in of the SQL Server database server for this project's runs and tests.
' Tds: the TDS 7.4 pieces (MS-TDS): reading what the client sends (RPC parameters with their TYPE_INFO) and writing
' the tokens of the answer (COLMETADATA, ROW, DONE, ERROR, ENVCHANGE, LOGINACK, RETURNSTATUS, RETURNVALUE).

''' <summary>An error the client receives as an ERROR token (and so as a SqlException).</summary>
Friend Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public ReadOnly Severity As Byte

    Public Sub New(ByVal number As Integer, ByVal message As String, Optional ByVal severity As Byte = 16)
        MyBase.New(message)
        Me.Number = number
        Me.Severity = severity
    End Sub
End Class

''' <summary>The type of a column or a returned parameter, as the stand-in sends it.</summary>
Friend Class ColInfo
    Public Const INTN As Byte = &H26, BITN As Byte = &H68, DECIMALN As Byte = &H6A, MONEYN As Byte = &H6E,
        FLTN As Byte = &H6D, DATETIMN As Byte = &H6F, NVARCHAR As Byte = &HE7, VARBINARY As Byte = &HA5, GUID As Byte = &H24

    Public Name As String = ""
    Public Tds As Byte = NVARCHAR
    ''' <summary>Bytes: INTN/FLTN width, or NVARCHAR/VARBINARY max length; -1 = MAX (sent in PLP chunks).</summary>
    Public Size As Integer = 8000
    Public Prec As Byte = 18
    Public Scale As Byte = 0

    Public Sub New(ByVal tds As Byte, ByVal size As Integer, Optional ByVal prec As Byte = 18, Optional ByVal scale As Byte = 0)
        Me.Tds = tds
        Me.Size = size
        Me.Prec = prec
        Me.Scale = scale
    End Sub

    ''' <summary>The column type for a declared type (SQLite's declared type of the column) or, for expressions, for the values.</summary>
    Public Shared Function ForColumn(ByVal name As String, ByVal decl As String, ByVal values As IEnumerable(Of Object)) As ColInfo
        Dim d As String = If(decl, "").ToLowerInvariant().Trim()
        Dim args As String() = {}
        Dim p As Integer = d.IndexOf("("c)
        If p > 0 Then
            args = d.Substring(p + 1).TrimEnd(")"c, " "c).Split(","c).Select(Function(x) x.Trim()).ToArray()
            d = d.Substring(0, p).Trim()
        End If
        Dim nonNull = values.Where(Function(v) v IsNot Nothing AndAlso Not TypeOf v Is DBNull).ToList()
        Dim c As ColInfo
        Select Case d
            Case "int", "integer" : c = New ColInfo(INTN, If(nonNull.All(AddressOf FitsInt), 4, 8))
            Case "bigint" : c = New ColInfo(INTN, 8)
            Case "smallint" : c = New ColInfo(INTN, 2)
            Case "tinyint" : c = New ColInfo(INTN, 1)
            Case "bit", "boolean" : c = New ColInfo(BITN, 1)
            Case "decimal", "numeric"
                Dim pr As Integer = 18, sc As Integer = 0
                If args.Length > 0 Then Integer.TryParse(args(0), pr)
                If args.Length > 1 Then Integer.TryParse(args(1), sc)
                c = New ColInfo(DECIMALN, 17, CByte(Math.Min(38, Math.Max(1, pr))), CByte(Math.Min(pr, sc)))
            Case "money", "smallmoney" : c = New ColInfo(MONEYN, 8)
            Case "float", "real", "double" : c = New ColInfo(FLTN, 8)
            ' date, datetime2 and smalldatetime all go out as 8-byte DATETIMN. SQL Server sends
            ' date and datetime2 as their own DATEN and DATETIME2N types, and smalldatetime in 4
            ' bytes.
            Case "datetime", "smalldatetime", "date", "datetime2" : c = New ColInfo(DATETIMN, 8)
            Case "char", "varchar", "nchar", "nvarchar", "sysname"
                Dim n As Integer = 4000
                If args.Length > 0 AndAlso Not Integer.TryParse(args(0), n) Then n = 4000
                c = New ColInfo(NVARCHAR, Math.Min(8000, Math.Max(2, n * 2)))
            ' text and ntext go out as NVARCHAR(MAX), whereas SQL Server sends them as its own
            ' TEXT and NTEXT types.
            Case "text", "ntext" : c = New ColInfo(NVARCHAR, -1)
            Case "binary", "varbinary", "image", "blob"
                Dim n As Integer = 8000
                If args.Length > 0 AndAlso Not Integer.TryParse(args(0), n) Then n = 8000
                c = New ColInfo(VARBINARY, If(d = "image", -1, Math.Min(8000, Math.Max(1, n))))
            Case "uniqueidentifier", "guid" : c = New ColInfo(GUID, 16)
            Case Else : c = Infer(nonNull)
        End Select
        If c.Tds = NVARCHAR AndAlso c.Size > 0 AndAlso nonNull.Any(Function(v) SqlFunctions.NumberText(v).Length * 2 > c.Size) Then c.Size = If(nonNull.All(Function(v) SqlFunctions.NumberText(v).Length <= 4000), 8000, -1)
        If c.Tds = VARBINARY AndAlso c.Size > 0 AndAlso nonNull.Any(Function(v) TypeOf v Is Byte() AndAlso CType(v, Byte()).Length > c.Size) Then c.Size = -1
        c.Name = name
        Return c
    End Function

    Private Shared Function FitsInt(ByVal v As Object) As Boolean
        Try
            Dim l As Long = Convert.ToInt64(v, CultureInfo.InvariantCulture)
            Return l >= Integer.MinValue AndAlso l <= Integer.MaxValue
        Catch
            Return True
        End Try
    End Function

    Private Shared Function Infer(ByVal vals As List(Of Object)) As ColInfo
        If vals.Count = 0 Then Return New ColInfo(INTN, 4)
        Dim isInt = Function(v As Object) TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte
        If vals.All(isInt) Then Return New ColInfo(INTN, If(vals.All(AddressOf FitsInt), 4, 8))
        If vals.All(Function(v) isInt(v) OrElse TypeOf v Is Decimal) Then
            Dim sc As Integer = vals.Max(Function(v) If(TypeOf v Is Decimal, (Decimal.GetBits(CDec(v))(3) >> 16) And &HFF, 0))
            Return New ColInfo(DECIMALN, 17, 38, CByte(sc))
        End If
        If vals.All(Function(v) isInt(v) OrElse TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal) Then Return New ColInfo(FLTN, 8)
        If vals.All(Function(v) TypeOf v Is Boolean) Then Return New ColInfo(BITN, 1)
        If vals.All(Function(v) TypeOf v Is Date OrElse (TypeOf v Is String AndAlso SqlFunctions.IsStoredDate(CStr(v)))) Then Return New ColInfo(DATETIMN, 8)
        If vals.All(Function(v) TypeOf v Is Byte()) Then Return New ColInfo(VARBINARY, 8000)
        If vals.All(Function(v) TypeOf v Is Guid) Then Return New ColInfo(GUID, 16)
        Return New ColInfo(NVARCHAR, 8000)
    End Function

    ''' <summary>The type a returned parameter is sent in, for the type the client gave it.</summary>
    Public Shared Function ForParam(ByVal t As TypeInfo) As ColInfo
        Select Case t.Tds
            Case &H30 : Return New ColInfo(INTN, 1)
            Case &H34 : Return New ColInfo(INTN, 2)
            Case &H38 : Return New ColInfo(INTN, 4)
            Case &H7F : Return New ColInfo(INTN, 8)
            Case INTN : Return New ColInfo(INTN, t.Size)
            Case &H32, BITN : Return New ColInfo(BITN, 1)
            Case DECIMALN, &H6C, &H37, &H3F : Return New ColInfo(DECIMALN, 17, t.Prec, t.Scale)
            Case &H3C, &H7A, MONEYN : Return New ColInfo(MONEYN, 8)
            Case &H3B, &H3E, FLTN : Return New ColInfo(FLTN, 8)
            Case &H3A, &H3D, DATETIMN, &H28, &H2A, &H2B : Return New ColInfo(DATETIMN, 8)
            Case GUID : Return New ColInfo(GUID, 16)
            Case VARBINARY, &HAD, &H22 : Return New ColInfo(VARBINARY, If(t.Size < 0 OrElse t.Tds = &H22, -1, 8000))
        End Select
        Return New ColInfo(NVARCHAR, If(t.Size < 0 OrElse t.Tds = &H23 OrElse t.Tds = &H63, -1, 8000))
    End Function
End Class

''' <summary>The TYPE_INFO of a parameter the client sends.</summary>
Friend Class TypeInfo
    Public Tds As Byte
    Public Size As Integer
    Public Prec As Byte
    Public Scale As Byte
End Class

Friend Class TdsWriter
    Private ReadOnly ms As New MemoryStream
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' Latin1, case-insensitive, code page 1252

    Public Sub U8(ByVal v As Integer)
        ms.WriteByte(CByte(v And &HFF))
    End Sub

    Public Sub U16(ByVal v As Integer)
        U8(v)
        U8(v >> 8)
    End Sub

    Public Sub U32(ByVal v As Long)
        For k = 0 To 3
            U8(CInt((v >> (8 * k)) And &HFF))
        Next
    End Sub

    Public Sub U64(ByVal v As Long)
        U32(v And &HFFFFFFFFL)
        U32((v >> 32) And &HFFFFFFFFL)
    End Sub

    Public Sub Bytes(ByVal b As Byte())
        ms.Write(b, 0, b.Length)
    End Sub

    Public Sub BVarChar(ByVal s As String)
        s = If(s, "")
        If s.Length > 255 Then s = s.Substring(0, 255)
        U8(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub UsVarChar(ByVal s As String)
        s = If(s, "")
        U16(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function

    ''' <summary>Token with a USHORT length before its body.</summary>
    Private Sub Sized(ByVal token As Byte, ByVal body As TdsWriter)
        Dim b As Byte() = body.ToArray()
        U8(token)
        U16(b.Length)
        Bytes(b)
    End Sub

    Public Const TokDone As Byte = &HFD, TokDoneProc As Byte = &HFE, TokDoneInProc As Byte = &HFF
    Public Const DoneMore As Integer = &H1, DoneError As Integer = &H2, DoneCount As Integer = &H10, DoneAttn As Integer = &H20

    Public Sub Done(ByVal token As Byte, ByVal status As Integer, ByVal curCmd As Integer, ByVal count As Long)
        U8(token)
        U16(status)
        U16(curCmd)
        U64(count)
    End Sub

    Public Sub ErrorToken(ByVal e As SqlError, Optional ByVal procName As String = "")
        Dim b As New TdsWriter
        b.U32(e.Number)
        b.U8(1)
        b.U8(e.Severity)
        b.UsVarChar(e.Message)
        b.BVarChar("SqlServerStandIn")
        b.BVarChar(procName)
        ' The state and the line number are fixed at 1, and the server name is fixed. SQL Server
        ' sends the error's own state, its instance name and the line of the batch that raised it.
        b.U32(1)
        Sized(If(e.Severity <= 10, CByte(&HAB), CByte(&HAA)), b)
    End Sub

    Public Sub EnvChange(ByVal type As Integer, ByVal newValue As String, ByVal oldValue As String)
        Dim b As New TdsWriter
        b.U8(type)
        b.BVarChar(newValue)
        b.BVarChar(oldValue)
        Sized(&HE3, b)
    End Sub

    Public Sub EnvChangeBytes(ByVal type As Integer, ByVal newValue As Byte(), ByVal oldValue As Byte())
        Dim b As New TdsWriter
        b.U8(type)
        b.U8(newValue.Length)
        b.Bytes(newValue)
        b.U8(oldValue.Length)
        b.Bytes(oldValue)
        Sized(&HE3, b)
    End Sub

    Public Sub LoginAck()
        Dim b As New TdsWriter
        b.U8(1)
        ' Every login gets the same fixed TDS and program version bytes, whatever version the
        ' client asked for. SQL Server acknowledges the version it agreed on with the client.
        b.Bytes({&H74, &H0, &H0, &H4})
        b.BVarChar("SqlServerStandIn")
        b.Bytes({11, 0, 0, 1})
        Sized(&HAD, b)
    End Sub

    Public Sub ReturnStatus(ByVal v As Integer)
        U8(&H79)
        U32(v)
    End Sub

    Public Sub ReturnValue(ByVal ordinal As Integer, ByVal name As String, ByVal c As ColInfo, ByVal v As Object)
        U8(&HAC)
        U16(ordinal)
        BVarChar(name)
        U8(1)
        U32(0)
        U16(1)
        TypeInfo(c)
        Value(c, v)
    End Sub

    Public Sub ColMetadata(ByVal cols As List(Of ColInfo))
        U8(&H81)
        U16(cols.Count)
        For Each c In cols
            U32(0)
            ' Every column is flagged nullable whatever its declaration, and its user type is
            ' always 0. SQL Server clears the nullable flag for NOT NULL columns.
            U16(&H9)   ' nullable, updatable unknown
            TypeInfo(c)
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(ByVal cols As List(Of ColInfo), ByVal values As Object())
        U8(&HD1)
        For k = 0 To cols.Count - 1
            Value(cols(k), values(k))
        Next
    End Sub

    Private Sub TypeInfo(ByVal c As ColInfo)
        U8(c.Tds)
        Select Case c.Tds
            Case ColInfo.DECIMALN
                U8(17)
                U8(c.Prec)
                U8(c.Scale)
            Case ColInfo.NVARCHAR
                U16(If(c.Size < 0, &HFFFF, c.Size))
                ' Every string column carries this one collation, whereas SQL Server sends each
                ' column's own collation.
                Bytes(Collation)
            Case ColInfo.VARBINARY
                U16(If(c.Size < 0, &HFFFF, c.Size))
            Case Else
                U8(c.Size)
        End Select
    End Sub

    ''' <summary>Writes a value in the column's type; a value that does not convert goes as NULL.</summary>
    Private Sub Value(ByVal c As ColInfo, ByVal v As Object)
        Dim data As Byte() = Nothing
        If v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then
            ' A value that fails to convert is logged and sent as NULL, where SQL Server would
            ' fail the statement with a conversion error.
            Try
                data = Encode(c, v)
            Catch ex As Exception
                Program.Log("column " & c.Name & ": value '" & Convert.ToString(v) & "' sent as NULL (" & ex.Message & ")")
            End Try
        End If
        Select Case c.Tds
            Case ColInfo.NVARCHAR, ColInfo.VARBINARY
                If c.Size >= 0 Then
                    U16(If(data Is Nothing, &HFFFF, data.Length))
                    If data IsNot Nothing Then Bytes(data)
                ElseIf data Is Nothing Then
                    U64(-1)
                Else
                    U64(data.Length)
                    If data.Length > 0 Then
                        U32(data.Length)
                        Bytes(data)
                    End If
                    U32(0)
                End If
            Case Else
                If data Is Nothing Then
                    U8(0)
                Else
                    U8(data.Length)
                    Bytes(data)
                End If
        End Select
    End Sub

    Private Shared Function Encode(ByVal c As ColInfo, ByVal v As Object) As Byte()
        Dim inv = CultureInfo.InvariantCulture
        Select Case c.Tds
            Case ColInfo.INTN
                Dim l As Long = If(TypeOf v Is Boolean, If(CBool(v), 1L, 0L), CLng(Math.Truncate(Convert.ToDecimal(v, inv))))
                Return BitConverter.GetBytes(l).Take(c.Size).ToArray()
            Case ColInfo.BITN
                If TypeOf v Is String Then
                    Dim s As String = CStr(v).Trim().ToUpperInvariant()
                    Return {If(s = "1" OrElse s = "TRUE" OrElse s = "Y", CByte(1), CByte(0))}
                End If
                Return {If(Convert.ToDouble(v, inv) <> 0, CByte(1), CByte(0))}
            Case ColInfo.FLTN
                Return BitConverter.GetBytes(Convert.ToDouble(v, inv))
            Case ColInfo.MONEYN
                Dim m As Long = CLng(Decimal.Round(Convert.ToDecimal(v, inv) * 10000D))
                Return BitConverter.GetBytes(CInt(m >> 32)).Concat(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL))).ToArray()
            Case ColInfo.DECIMALN
                Dim d As Decimal = Decimal.Round(Convert.ToDecimal(v, inv), c.Scale, MidpointRounding.AwayFromZero)
                Dim mag As New System.Numerics.BigInteger(Math.Abs(d))
                For k = 1 To c.Scale
                    mag *= 10
                Next
                mag += New System.Numerics.BigInteger((Math.Abs(d) - Math.Truncate(Math.Abs(d))) * CDec(Math.Pow(10, c.Scale)))
                Dim raw As Byte() = mag.ToByteArray()
                Dim r(16) As Byte
                r(0) = If(d < 0, CByte(0), CByte(1))
                Array.Copy(raw, 0, r, 1, Math.Min(16, raw.Length))
                Return r
            Case ColInfo.DATETIMN
                Dim dt As Date = CDate(SqlFunctions.ToDate(v))
                ' Values below the datetime range are raised to its lowest value instead of
                ' failing, whereas SQL Server rejects datetime values outside that range.
                If dt < New Date(1753, 1, 1) Then dt = New Date(1753, 1, 1)
                Dim days As Integer = CInt((dt.Date - New Date(1900, 1, 1)).TotalDays)
                Dim ticks As Long = Math.Min(25919999L, CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3)))
                Return BitConverter.GetBytes(days).Concat(BitConverter.GetBytes(CUInt(ticks))).ToArray()
            Case ColInfo.GUID
                Return If(TypeOf v Is Guid, CType(v, Guid), New Guid(Convert.ToString(v, inv))).ToByteArray()
            Case ColInfo.VARBINARY
                If TypeOf v Is Byte() Then Return CType(v, Byte())
                Return Encoding.Default.GetBytes(SqlFunctions.NumberText(v))
            Case Else
                If TypeOf v Is Guid Then Return Encoding.Unicode.GetBytes(v.ToString().ToUpperInvariant())
                If TypeOf v Is Byte() Then Return Encoding.Unicode.GetBytes(Encoding.Default.GetString(CType(v, Byte())))
                Return Encoding.Unicode.GetBytes(SqlFunctions.NumberText(v))
        End Select
    End Function
End Class

Friend Class TdsReader
    Private ReadOnly b As Byte()
    Public Pos As Integer
    Private Shared ReadOnly Ansi As Encoding = GetAnsi()

    Public Sub New(ByVal data As Byte())
        b = data
    End Sub

    Private Shared Function GetAnsi() As Encoding
        Try
            Return Encoding.GetEncoding(1252)
        Catch
            Return Encoding.GetEncoding(28591)
        End Try
    End Function

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= b.Length
        End Get
    End Property

    Public ReadOnly Property Peek As Integer
        Get
            Return b(Pos)
        End Get
    End Property

    Public Function U8() As Integer
        Pos += 1
        Return b(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return b(Pos - 2) Or (CInt(b(Pos - 1)) << 8)
    End Function

    Public Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(b, Pos - 4)
    End Function

    Public Function I64() As Long
        Pos += 8
        Return BitConverter.ToInt64(b, Pos - 8)
    End Function

    Public Function Bytes(ByVal n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(b, Pos, r, 0, n)
        Pos += n
        Return r
    End Function

    Public Function Ucs2(ByVal chars As Integer) As String
        Pos += chars * 2
        Return Encoding.Unicode.GetString(b, Pos - chars * 2, chars * 2)
    End Function

    Public Function BVarChar() As String
        Return Ucs2(U8())
    End Function

    ''' <summary>ALL_HEADERS (transaction descriptor, notifications) lead SQL batches, RPCs and TM requests.</summary>
    Public Sub SkipAllHeaders()
        Dim total As Integer = BitConverter.ToInt32(b, Pos)
        If total >= 4 AndAlso total <= b.Length - Pos Then Pos += total
    End Sub

    Public Function ReadTypeInfo() As TypeInfo
        Dim t As New TypeInfo With {.Tds = CByte(U8())}
        Select Case t.Tds
            Case &H1F : t.Size = 0
            Case &H30, &H32 : t.Size = 1
            Case &H34 : t.Size = 2
            Case &H38, &H3A, &H3B, &H7A : t.Size = 4
            Case &H3C, &H3D, &H3E, &H7F : t.Size = 8
            Case &H24, &H26, &H68, &H6D, &H6E, &H6F : t.Size = U8()
            Case &H6A, &H6C, &H37, &H3F
                t.Size = U8()
                t.Prec = CByte(U8())
                t.Scale = CByte(U8())
            Case &H28 : t.Size = 3
            Case &H29, &H2A, &H2B : t.Scale = CByte(U8())
            Case &HA5, &HAD
                t.Size = U16()
                If t.Size = &HFFFF Then t.Size = -1
            Case &HA7, &HAF, &HE7, &HEF
                t.Size = U16()
                If t.Size = &HFFFF Then t.Size = -1
                Pos += 5
            Case &H22 : t.Size = I32()
            Case &H23, &H63
                t.Size = I32()
                Pos += 5
            Case Else
                ' Parameter types not listed here, such as sql_variant, xml and table-valued
                ' parameters, are refused with this error. SQL Server accepts them.
                Throw New SqlError(8009, "The stand-in does not take parameters of TDS type 0x" & t.Tds.ToString("X2") & ".")
        End Select
        Return t
    End Function

    Public Function ReadValue(ByVal t As TypeInfo) As Object
        Dim data As Byte()
        Select Case t.Tds
            Case &H1F : Return DBNull.Value
            Case &H30, &H32, &H34, &H38, &H3A, &H3B, &H7A, &H3C, &H3D, &H3E, &H7F
                data = Bytes(t.Size)
            Case &HA5, &HAD, &HA7, &HAF, &HE7, &HEF
                If t.Size < 0 Then
                    data = ReadPlp()
                Else
                    Dim n As Integer = U16()
                    If n = &HFFFF Then Return DBNull.Value
                    data = Bytes(n)
                End If
            Case &H22, &H23, &H63
                Dim n As Integer = I32()
                If n = -1 Then Return DBNull.Value
                data = Bytes(n)
            Case Else
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                data = Bytes(n)
        End Select
        Return Decode(t, data)
    End Function

    Private Function ReadPlp() As Byte()
        Dim total As Long = I64()
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n As Integer = I32()
            If n = 0 Then Exit Do
            ms.Write(b, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function

    Private Function Decode(ByVal t As TypeInfo, ByVal d As Byte()) As Object
        If d Is Nothing Then Return DBNull.Value
        Select Case t.Tds
            Case &H30, &H34, &H38, &H7F, &H26
                Select Case d.Length
                    Case 1 : Return CLng(d(0))
                    Case 2 : Return CLng(BitConverter.ToInt16(d, 0))
                    Case 4 : Return CLng(BitConverter.ToInt32(d, 0))
                    Case Else : Return BitConverter.ToInt64(d, 0)
                End Select
            Case &H32, &H68 : Return d(0) <> 0
            Case &H3B, &H3E, &H6D : Return If(d.Length = 4, CDbl(BitConverter.ToSingle(d, 0)), BitConverter.ToDouble(d, 0))
            Case &H3C, &H7A, &H6E
                Dim m As Long = If(d.Length = 4, BitConverter.ToInt32(d, 0), (CLng(BitConverter.ToInt32(d, 0)) << 32) Or BitConverter.ToUInt32(d, 4))
                Return m / 10000D
            Case &H3A, &H3D, &H6F
                If d.Length = 4 Then Return New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, 0)).AddMinutes(BitConverter.ToUInt16(d, 2))
                Return New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(d, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, 4) / 0.3))
            Case &H6A, &H6C, &H37, &H3F
                Dim mag(16) As Byte
                Array.Copy(d, 1, mag, 0, d.Length - 1)
                Dim v As New System.Numerics.BigInteger(mag)
                Dim r As Decimal = CDec(v)
                For k = 1 To t.Scale
                    r /= 10D
                Next
                Return If(d(0) = 0, -r, r)
            Case &H24 : Return New Guid(d)
            Case &H28 : Return Date3(d, 0)
            ' A time parameter comes back as a formatted string rather than a time value.
            Case &H29 : Return New Date(TimeTicks(d, 0, d.Length, t.Scale)).ToString("HH:mm:ss.fffffff", CultureInfo.InvariantCulture)
            Case &H2A : Return Date3(d, d.Length - 3).AddTicks(TimeTicks(d, 0, d.Length - 3, t.Scale))
            ' A datetimeoffset parameter becomes a local Date and loses its offset, whereas SQL
            ' Server keeps the offset with the value.
            Case &H2B : Return Date3(d, d.Length - 5).AddTicks(TimeTicks(d, 0, d.Length - 5, t.Scale)).ToLocalTime()   ' sent as UTC
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(d)
            Case &HA7, &HAF, &H23 : Return Ansi.GetString(d)
            Case Else : Return d
        End Select
    End Function

    Private Shared Function Date3(ByVal d As Byte(), ByVal at As Integer) As Date
        Return New Date(1, 1, 1).AddDays(d(at) Or (CInt(d(at + 1)) << 8) Or (CInt(d(at + 2)) << 16))
    End Function

    Private Shared Function TimeTicks(ByVal d As Byte(), ByVal at As Integer, ByVal n As Integer, ByVal scale As Integer) As Long
        Dim v As Long = 0
        For k = n - 1 To 0 Step -1
            v = (v << 8) Or d(at + k)
        Next
        For k = scale To 6
            v *= 10
        Next
        Return v
    End Function
End Class
