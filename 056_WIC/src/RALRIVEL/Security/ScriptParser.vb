Namespace WIC.Security

    ''' <summary>
    ''' Given a script, walk thru the script and break
    ''' it into smaller sql statements by parsing on
    ''' GO statements, interpreting the script as an actual
    ''' user would view it in Query Analyzer with respect
    ''' to how GOs are interpreted.
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ScriptParser

        ''' <summary>
        ''' Holds one script for the parser. The first line is removed by the constructor when it
        ''' starts with "set noexec off;".
        ''' </summary>
        Private mSqlToParse As String
        Private mSmallerSql As New System.Text.StringBuilder
        Private mIndex As Int32 = 0
        Private mIsTokenStart As Boolean = True
        Private mState As States = States.SQL
        Private mNestedSlashStarCnt As Integer = 0

        ''' <summary>
        ''' One entry per batch, in script order. The GO lines themselves are never included, and
        ''' batches that are blank after trimming are skipped.
        ''' </summary>
        Public SmallerSqlList As New System.Collections.Generic.List(Of String)

        ''' <summary>
        ''' Initialize the parser with the sql script to parse.
        ''' </summary>
        ''' <param name="sql"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal sql As String)
            Dim pos As Integer
            Dim sfirst As String

            ' If SET NOEXEC is ON, to cause the compiler to check the script
            ' without actually executing the script, then remove that from the sql script
            ' because we need to execute the script.
            pos = sql.IndexOf(vbCr)
            ' If there is no CR, the whole script counts as the first line. Stripping it then
            ' leaves an empty script.
            If pos < 0 Then pos = sql.Length
            sfirst = sql.Substring(0, pos).Trim
            ' The match is case-insensitive and needs the trailing semicolon. Only text up to the
            ' first CR is checked.
            If sfirst.ToLower.StartsWith("set noexec off;") Then
                mSqlToParse = sql.Substring(pos).Trim
            Else
                mSqlToParse = sql
            End If
        End Sub

        Private Sub AddToSmallerSql(ByVal c As Char)
            mSmallerSql.Append(c)
            mIndex += 1
        End Sub

        Private Sub AddToSmallerSql(ByVal s As String, ByVal len As Int32)
            mSmallerSql.Append(s)
            mIndex += len
        End Sub

        ''' <summary>
        ''' Past the end of the script this returns Chr(0). The GO check treats Chr(0) as end of
        ''' input.
        ''' </summary>
        Public Function C3() As Char
            ' Return 3rd Char past current mIndex
            If mSqlToParse.Length > (mIndex + 2) Then
                Return mSqlToParse.Substring((mIndex + 2), 1)
            Else
                Return Chr(0)
            End If
        End Function

        ''' <summary>
        ''' With fewer than four characters left, this falls back to the single character from C3.
        ''' In that case IsStartOfEscape can match only a quote.
        ''' </summary>
        Public Function C34() As String
            ' Return characters 3 thru 4 relative to current mIndex
            If mSqlToParse.Length > (mIndex + 3) Then
                Return mSqlToParse.Substring((mIndex + 2), 2)
            Else
                Return C3()
            End If
        End Function

        Private Function IsStartOfEscape(ByVal s As String) As Boolean
            If s.StartsWith("'") Then
                Return True
            End If

            Select Case s
                Case "/*"
                    Return True
                Case "--"
                    Return True
            End Select

            Return False
        End Function

        Public Enum States
            SQL
            DoubleHyphen
            SlashStar
            SqlString
        End Enum

        ''' <summary>
        ''' The counters and state are reset here, so Parse can be called again on the same
        ''' instance.
        ''' </summary>
        Public Sub Parse()
            Dim c As Char
            Dim sC2 As String

            SmallerSqlList.Clear()
            mSmallerSql.Length = 0
            mIndex = 0
            mState = States.SQL
            mIsTokenStart = True
            mNestedSlashStarCnt = 0

            While mIndex < mSqlToParse.Length
                c = mSqlToParse.Substring(mIndex, 1)
                sC2 = c
                ' At the last character sC2 is a single character, so two-character markers cannot
                ' match there.
                If mSqlToParse.Length > mIndex + 1 Then
                    sC2 = mSqlToParse.Substring(mIndex, 2)
                End If

                Select Case mState
                    Case States.SQL
                        CheckForGoOrStartOfEscapeString(c, sC2)

                    Case States.DoubleHyphen
                        CheckForEndOfDoubleHyphen(c, sC2)

                    Case States.SlashStar
                        CheckForEndOfSlashStar(c, sC2)

                    Case States.SqlString
                        CheckForEndOfSqlString(c, sC2)
                End Select
            End While

            ' Text after the last GO becomes the final batch.
            If mSmallerSql.ToString.Trim <> "" Then
                SmallerSqlList.Add(mSmallerSql.ToString)
            End If
        End Sub

        Private Sub CheckForEndOfSqlString(ByVal c1 As Char, ByVal c12 As String)

            ' A doubled quote is an escaped quote and keeps the string open. For example, 'it''s'
            ' stays one literal.
            If c12 = "''" Then
                AddToSmallerSql(c12, 2)
                Return
            End If

            If c1 = "'"c Then
                mState = States.SQL
                mIsTokenStart = True
            End If

            AddToSmallerSql(c1, 1)

        End Sub

        Private Sub CheckForEndOfSlashStar(ByVal c1 As Char, ByVal c12 As String)

            Select Case c12

                Case "*/"
                    mNestedSlashStarCnt -= 1
                    AddToSmallerSql(c12, 2)
                    If mNestedSlashStarCnt <> 0 Then
                        Return
                    End If
                    mIsTokenStart = True
                    mState = States.SQL

                Case "/*"
                    mNestedSlashStarCnt += 1
                    AddToSmallerSql(c12, 2)

                Case Else
                    AddToSmallerSql(c1, 1)
            End Select
        End Sub

        Private Sub CheckForEndOfDoubleHyphen(ByVal c1 As Char, ByVal c12 As String)
            ' Only CRLF ends a -- comment. A lone LF stays inside the comment.
            If c12 = vbCrLf Then
                mState = States.SQL
                mIsTokenStart = True
                AddToSmallerSql(c12, 2)
            Else
                AddToSmallerSql(c1, 1)
            End If
        End Sub

        Private Sub CheckForGoOrStartOfEscapeString(ByVal c1 As Char, ByVal c12 As String)
            ' GO is matched case-insensitively. It must start a token and be followed by
            ' whitespace, a quote, a comment, ";" or the end of the script.
            If mIsTokenStart AndAlso c12.ToUpper = "GO" Then
                If Char.IsWhiteSpace(Me.C3) OrElse Me.IsStartOfEscape(Me.C34) OrElse Me.C3 = ";"c OrElse Me.C3 = Chr(0) Then
                    ' we have a GO statement
                    ' When breaking up the script into smaller SQL statements,
                    ' Current GO statement is only meaningful to the Query Processor, and is
                    ' therefore not included in the SmallerSql statements..."
                    If (mSmallerSql.ToString.Trim <> "") Then
                        SmallerSqlList.Add(mSmallerSql.ToString)
                    End If
                    mSmallerSql.Length = 0
                    ' Only the two GO characters are skipped. Anything after them goes into the
                    ' next batch.
                    mIndex += 2
                    Return
                End If
            End If

            If c1 = "'"c Then
                mState = States.SqlString
                AddToSmallerSql(c1, 1)
            ElseIf c12 = "/*" Then
                mState = States.SlashStar
                mNestedSlashStarCnt = 1
                AddToSmallerSql(c12, 2)
            ElseIf c12 = "--" Then
                mState = States.DoubleHyphen
                AddToSmallerSql(c12, 2)
            Else
                ' A token starts only after whitespace or ";", so words like LOGO never split.
                mIsTokenStart = Char.IsWhiteSpace(c1)
                If c1 = ";"c Then
                    mIsTokenStart = True
                End If
                AddToSmallerSql(c1, 1)
            End If
        End Sub
    End Class
End Namespace
