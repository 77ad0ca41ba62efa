' Shared helpers for the SQL builders: they read nullable values from a DataRow or an IDataReader
' with fallback values, append a condition to a WHERE clause, and turn .NET values into SQL
' literal text. Filter and FunctionBuilder write every value through GetValue.
Imports System.Text

Namespace DataAccess
    Public Class StringUtil

        Public Shared Function GetRowString(ByVal row As DataRow, ByVal fieldname As String) As String
            ' A DBNull column gives "" rather than Nothing.
            If row.IsNull(fieldname) Then
                Return ""
            Else
                Return CType(row.Item(fieldname), String)
            End If

        End Function

        Public Shared Function GetRowValue(ByVal row As DataRow, ByVal fieldname As String) As Object
            If row.IsNull(fieldname) Then
                ' DBNull gives the Integer 0, so a caller cannot tell a NULL from a stored zero.
                Return 0
            Else
                Return row.Item(fieldname)
            End If

        End Function


        Public Shared Function GetReaderString(ByVal reader As IDataReader, ByVal fieldname As String) As String
            Dim index As Integer

            With reader
                ' GetOrdinal throws when the reader has no column with that name.
                index = .GetOrdinal(fieldname)
                If Not (.IsDBNull(index)) Then
                    Return .GetString(index)
                Else
                    Return ""
                End If
            End With

        End Function

        Public Shared Function GetReaderValue(ByVal reader As IDataReader, ByVal fieldname As String) As Object
            Dim index As Integer

            With reader
                index = .GetOrdinal(fieldname)
                If Not (.IsDBNull(index)) Then
                    Return .GetValue(index)
                Else
                    Return 0
                End If
            End With

        End Function

        Public Shared Function GetReaderDateTime(ByVal reader As IDataReader, ByVal fieldname As String) As DateTime
            Dim index As Integer

            With reader
                index = .GetOrdinal(fieldname)
                If Not (.IsDBNull(index)) Then
                    Return .GetDateTime(index)
                Else
                    ' DBNull gives the default DateTime, which is DateTime.MinValue.
                    Return CType(Nothing, DateTime)
                End If
            End With

        End Function


        Public Shared Function NVL(ByVal obj As Object) As String
            ' DBNull becomes ""; anything else is converted with CType.
            If IsDBNull(obj) Then
                Return ""
            Else
                Return CType(obj, String)
            End If
        End Function

        ''' <summary>
        ''' Without a WHERE, one is added. With one, the condition is joined by AND, unless the text
        ''' ends in "(" after trailing spaces, in which case it is appended directly inside the open
        ''' group. "SELECT * FROM T" plus "A = 1" gives "SELECT * FROM T WHERE A = 1". The WHERE
        ''' test ignores case and matches the word anywhere in the text.
        ''' </summary>
        Public Shared Function AppendToWhereClause(ByVal sql As String, ByVal stringToAppend As String) As String
            If sql.ToUpper.IndexOf(" WHERE ") >= 0 Then
                If Not sql.TrimEnd.EndsWith("(") Then
                    Return sql & " AND " & stringToAppend
                Else
                    Return sql & stringToAppend
                End If
            Else
                Return sql & " WHERE " & stringToAppend
            End If
        End Function

        ''' <summary>
        ''' Strings are quoted with embedded quotes doubled, so it's becomes 'it''s'. DateTime
        ''' values become quoted ISO 8601 text with milliseconds, in the invariant culture. A
        ''' Token's text is written unquoted, any other value is written through its ToString, and
        ''' Nothing gives an empty string.
        ''' </summary>
        Public Shared Function GetValue(ByVal obj As Object) As String
            Dim strB As New System.Text.StringBuilder

            If TypeOf (obj) Is String Then
                strB.Append(obj)
                strB = strB.Replace("'", "''")
                strB.Insert(0, "'")
                strB.Append("'")
            ElseIf TypeOf (obj) Is DateTime Then
                strB.Append("'")
                strB.Append(CType(obj, DateTime).ToString("yyyy-MM-dd'T'HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture))
                strB.Append("'")
            ElseIf TypeOf (obj) Is Token Then
                ' Late-bound read of Token.Value.
                strB.Append(obj.Value)
            Else
                strB.Append(obj)
            End If

            Return strB.ToString

        End Function

    End Class
End Namespace
