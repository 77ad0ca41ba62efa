' Writes violation-type changes from a dsViolationTypes dataset to the dbo.ViolationType table,
' finds the next numeric ID, and checks whether a type is used in the Violation table.
' SaveViolationTypes walks the dataset rows and, by row state, hands each one to InsertQuery,
' UpdateQuery or DeleteQuery. Each of these builds its SQL text, runs it at once through DBHelper
' and then returns the text. Values go into the SQL as literals with every single quote doubled.
' Every method closes the shared DBHelper connection in its Finally block unless DBHelper reports
' an open transaction, so a caller inside a transaction keeps the connection open across all
' statements of one save.
Imports DRALENIA.BPDS
Imports WIC.Vendor.dsViolationTypes
Imports WIC.Common


Public Class ViolationTypeManagement
    Inherits BusinessManagerBase
    ''' <summary>
    ''' The dataset that SaveViolationTypes reads. It must be set through the constructor or the
    ''' DataSet property before saving, since the parameterless constructor leaves it Nothing.
    ''' </summary>
    Private ds As dsViolationTypes
    ''' <summary>
    ''' Set from DBHelper.User at the start of SaveViolationTypes and read by InsertQuery and
    ''' UpdateQuery for the create and modify user columns, so those two rely on a save having set
    ''' it first.
    ''' </summary>
    Private mUserID As String

#Region "Public Methods"

    ''' <summary>
    ''' Replaces the dataset that later saves read; swapping it does not touch the database.
    ''' </summary>
    Public Property DataSet() As dsViolationTypes
        Get
            Return ds
        End Get
        Set(ByVal Value As dsViolationTypes)
            ds = Value
        End Set
    End Property

    Sub New(ByVal ViolationTypesDataSet As dsViolationTypes)
        ds = ViolationTypesDataSet
    End Sub
    Sub New()

    End Sub

    ''' <summary>
    ''' Deletes every row with this ViolationTypeID in any category, since the WHERE clause tests
    ''' only the ID. Quotes in the ID are doubled, so O'X is sent as 'O''X'.
    ''' </summary>
    Public Sub DeleteViolationTypes(ByVal vViolationTypesId As String)
        Try
            Dim wSQLString As String = "DELETE" & vbCrLf & _
                                       "FROM   dbo.ViolationType" & vbCrLf & _
                                       "WHERE  ViolationTypeID = '" & Replace(vViolationTypesId, "'", "''") & "'"
            ' Runs immediately through DBHelper, and no dataset row is touched by this method.
            DBHelper.ExecuteNonQuery(wSQLString.ToString)
        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed only when no DBHelper transaction is active, so a caller's
            ' transaction keeps its connection.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    Public Sub SaveViolationTypes()
        Try
            Dim workquery As String
            mUserID = DBHelper.User
            ' A user name made only of spaces becomes empty. Any other name is kept untrimmed, so
            ' " bob" stays " bob".
            If mUserID.Trim.Length = 0 Then mUserID = String.Empty

            ' Rows are handled in table order, and each statement runs as soon as its row is
            ' reached. Unchanged rows match none of the three states and send no statement.
            For Each ViolationTypesRow As dsViolationTypes.dtViolationTypesRow In ds.dtViolationTypes.Rows
                If ViolationTypesRow.RowState = DataRowState.Added Then
                    workquery = InsertQuery(ViolationTypesRow)
                ElseIf ViolationTypesRow.RowState = DataRowState.Modified Then
                    workquery = UpdateQuery(ViolationTypesRow)
                ElseIf ViolationTypesRow.RowState = DataRowState.Deleted Then
                    workquery = DeleteQuery(ViolationTypesRow)
                End If
            Next
        Catch ex As Exception
            ' Errors are rethrown unchanged, so a failure on one row stops the loop and later rows
            ' send nothing. Statements already run are not undone here.
            Throw
        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A deleted row's current values cannot be read, so the WHERE key comes from the Original
    ''' version of the ViolationTypeID and Category columns, and only the row matching both is
    ''' removed.
    ''' </summary>
    Private Function DeleteQuery(ByVal ViolationTypesRow As dsViolationTypes.dtViolationTypesRow) As String

        Dim Query1 As String
        Try
            Query1 = "DELETE" & vbCrLf & _
                    "FROM   [dbo].[ViolationType]" & vbCrLf & _
                    "WHERE  ViolationTypeID = '" & Replace(ViolationTypesRow.Item("VIOLATIONTYPEID", DataRowVersion.Original).ToString, "'", "''") & "' " & vbCrLf & _
                    "AND    Category        = '" & Replace(ViolationTypesRow.Item("CATEGORY", DataRowVersion.Original).ToString, "'", "''") & "' "
            DBHelper.ExecuteNonQuery(Query1)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        ' The text returned is the statement already executed, not one left for the caller to run.
        Return Query1
    End Function

    ''' <summary>
    ''' The row's own ViolationTypeID is not used. The new ID comes from GetMaxViolationType, one
    ''' past the largest numeric ID, and is written as a quoted string such as '13'.
    ''' </summary>
    Private Function InsertQuery(ByVal ViolationTypesRow As dsViolationTypes.dtViolationTypesRow) As String
        Dim Query As String
        Try
            Dim _ClassificationQueryStr As String
            Dim _ViolationTypeID As Integer
            Dim _DaysToApply As String
            Dim _SanctionPoints As String
            Dim _Category As String

            _Category = ViolationTypesRow.Category

            _ViolationTypeID = GetMaxViolationType()

            Try
                ' Reading a null column of a typed row throws StrongTypingException, which the
                ' catch below maps to NULL, the same as an empty or non-numeric value. A numeric
                ' value is trimmed and written unquoted, so " 30" becomes 30.
                If Not (IsDBNull(ViolationTypesRow.DaysToApply)) AndAlso ViolationTypesRow.DaysToApply.ToString.Trim.Length > 0 AndAlso IsNumeric(ViolationTypesRow.DaysToApply.ToString.Trim) Then
                    _DaysToApply = ViolationTypesRow.DaysToApply.ToString.Trim
                Else
                    _DaysToApply = "NULL"
                End If
            Catch ex As StrongTypingException
                _DaysToApply = "NULL"
            Catch ex As Exception
                Throw
            End Try

            Try
                ' Unlike DaysToApply, a missing or non-numeric point value is written as 0, not
                ' NULL.
                If Not (IsDBNull(ViolationTypesRow.SanctionPoints)) AndAlso ViolationTypesRow.SanctionPoints.ToString.Trim.Length > 0 AndAlso IsNumeric(ViolationTypesRow.SanctionPoints.ToString.Trim) Then
                    _SanctionPoints = ViolationTypesRow.SanctionPoints.ToString.Trim
                Else
                    _SanctionPoints = "0"
                End If
            Catch ex As StrongTypingException
                _SanctionPoints = "0"
            Catch ex As Exception
                Throw
            End Try

            Try
                ' Classification is the one optional text value: it is trimmed, has quotes doubled
                ' and is wrapped in quotes, or is written as NULL when null or blank.
                If Not (IsDBNull(ViolationTypesRow.Classification)) AndAlso ViolationTypesRow.Classification.ToString.Trim.Length > 0 Then
                    _ClassificationQueryStr = "'" & ViolationTypesRow.Classification.ToString.Trim.Replace("'", "''") & "'"
                Else
                    _ClassificationQueryStr = "NULL"
                End If
            Catch ex As StrongTypingException
                _ClassificationQueryStr = "NULL"
            Catch ex As Exception
                Throw
            End Try

            ' UseFormula and SystemDefined are fixed at 'N', DaysDQ and both modify columns are
            ' NULL, and CreateDtTm comes from the server's GetDate(). SortValue is appended as its
            ' text form without quotes.
            Query = " INSERT INTO dbo.ViolationType" & vbCrLf & _
                           "             (Category," & vbCrLf & _
                           "              ViolationTypeID," & vbCrLf & _
                           "              Description," & vbCrLf & _
                           "              SanctionPoints," & vbCrLf & _
                           "              DaysToApply," & vbCrLf & _
                           "              UseFormula," & vbCrLf & _
                           "              DaysDQ," & vbCrLf & _
                           "              SortValue," & vbCrLf & _
                           "              CreateUserID," & vbCrLf & _
                           "              CreateDtTm," & vbCrLf & _
                           "              ModifyUserID," & vbCrLf & _
                           "              ModifyDtTm," & vbCrLf & _
                           "              Classification," & vbCrLf & _
                           "              SystemDefined," & vbCrLf & _
                           "              Active)" & vbCrLf & _
                           "      VALUES ('" & ViolationTypesRow.Category.Replace("'", "''") & "'," & vbCrLf & _
                           "              '" & _ViolationTypeID.ToString.Replace("'", "''") & "'," & vbCrLf & _
                           "              '" & ViolationTypesRow.Description.Replace("'", "''") & "'," & vbCrLf & _
                           "              " & _SanctionPoints & "," & vbCrLf & _
                           "              " & _DaysToApply & "," & vbCrLf & _
                           "              'N'," & vbCrLf & _
                           "              NULL," & vbCrLf & _
                           "              " & ViolationTypesRow.SortValue.ToString & "," & vbCrLf & _
                           "              '" & Replace(mUserID, "'", "''") & "'," & vbCrLf & _
                           "              GetDate()," & vbCrLf & _
                           "              NULL," & vbCrLf & _
                           "              NULL," & vbCrLf & _
                           "              " & _ClassificationQueryStr & "," & vbCrLf & _
                           "              'N'," & vbCrLf & _
                           "              '" & Replace(ViolationTypesRow.Active, "'", "''") & "')"

            DBHelper.ExecuteNonQuery(Query)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return Query

    End Function

    ''' <summary>
    ''' Handles nulls in DaysToApply, SanctionPoints and Classification the same way as InsertQuery.
    ''' The statement also rewrites the key columns, while the target row is found through the row's
    ''' OriginalViolationTypeID and OriginalCategory columns, so a type can move to a new ID or
    ''' category.
    ''' </summary>
    Private Function UpdateQuery(ByVal ViolationTypesRow As dsViolationTypes.dtViolationTypesRow) As String
        Dim Query As String

        Try


            Dim _ClassificationQueryStr As String
            Dim _DaysToApply As String
            Dim _SanctionPoints As String

            Try
                If Not (IsDBNull(ViolationTypesRow.DaysToApply)) AndAlso ViolationTypesRow.DaysToApply.ToString.Trim.Length > 0 AndAlso IsNumeric(ViolationTypesRow.DaysToApply.ToString.Trim) Then
                    _DaysToApply = ViolationTypesRow.DaysToApply.ToString.Trim
                Else
                    _DaysToApply = "NULL"
                End If
            Catch ex As StrongTypingException
                _DaysToApply = "NULL"
            Catch ex As Exception
                Throw
            End Try

            Try
                If Not (IsDBNull(ViolationTypesRow.SanctionPoints)) AndAlso ViolationTypesRow.SanctionPoints.ToString.Trim.Length > 0 AndAlso IsNumeric(ViolationTypesRow.SanctionPoints.ToString.Trim) Then
                    _SanctionPoints = ViolationTypesRow.SanctionPoints.ToString.Trim
                Else
                    _SanctionPoints = "0"
                End If
            Catch ex As StrongTypingException
                _SanctionPoints = "0"
            Catch ex As Exception
                Throw
            End Try

            Try
                If Not (IsDBNull(ViolationTypesRow.Classification)) AndAlso ViolationTypesRow.Classification.ToString.Trim.Length > 0 Then
                    _ClassificationQueryStr = "'" & ViolationTypesRow.Classification.ToString.Trim.Replace("'", "''") & "'"
                Else
                    _ClassificationQueryStr = "NULL"
                End If
            Catch ex As StrongTypingException
                _ClassificationQueryStr = "NULL"
            Catch ex As Exception
                Throw
            End Try

            ' Description is trimmed and each CRLF pair is removed before quoting, so "Late",
            ' CRLF, "fee" is stored as "Latefee". The create columns, UseFormula, DaysDQ and
            ' SystemDefined keep their stored values.
            Query = "UPDATE dbo.ViolationType" & vbCrLf & _
                           "SET    ViolationTypeID = '" & Replace(ViolationTypesRow.ViolationTypeID, "'", "''") & "'," & vbCrLf & _
                           "       Category        = '" & Replace(ViolationTypesRow.Category, "'", "''") & "'," & vbCrLf & _
                           "       Description     = '" & Trim(ViolationTypesRow.Description).Replace(ChrW(13) + ChrW(10), "").Replace("'", "''") & "'," & vbCrLf & _
                           "       SanctionPoints  = " & _SanctionPoints & "," & vbCrLf & _
                           "       DaysToApply     = " & _DaysToApply & "," & vbCrLf & _
                           "       SortValue       = " & ViolationTypesRow.SortValue & "," & vbCrLf & _
                           "       Classification  = " & _ClassificationQueryStr & "," & vbCrLf & _
                           "       Active          = '" & Replace(ViolationTypesRow.Active, "'", "''") & "'," & vbCrLf & _
                           "       ModifyUserID    = '" & Replace(mUserID, "'", "''") & "'," & vbCrLf & _
                           "       ModifyDtTm      = GetDate()" & vbCrLf & _
                           "WHERE  ViolationTypeID = '" & Replace(ViolationTypesRow.OriginalViolationTypeID, "'", "''") & "' " & vbCrLf & _
                           "AND    Category        = '" & Replace(ViolationTypesRow.OriginalCategory, "'", "''") & "'"
            DBHelper.ExecuteNonQuery(Query)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return Query.ToString

    End Function

    ''' <summary>
    ''' Returns one more than the largest ID that SQL Server's IsNumeric accepts. For example,
    ''' IDs "3", "12" and "X" give 13. If no ID is numeric, MAX returns NULL, which is taken
    ''' as 0, so the result is 1.
    ''' </summary>
    Public Function GetMaxViolationType() As Integer
        Try
            Dim Query As String
            Dim MaxViolationType As Integer

            Query = "SELECT ISNULL(MAX(CAST(ViolationTypeID AS INT)), 0) + 1 AS NextViolationType" & vbCrLf & _
                    "FROM   ViolationType" & vbCrLf & _
                    "WHERE  IsNumeric(ViolationTypeID) = 1"

            MaxViolationType = CInt(DBHelper.ExecuteScalar(Query))

            Return MaxViolationType

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Counts Violation records with this category and type ID; any count above zero returns True,
    ''' so a type used once counts as assigned.
    ''' </summary>
    Public Function ViolationIsAssigned(ByVal Category As String, ByVal ViolationTypeID As String) As Boolean
        Try

            Dim Query As String
            Dim Result As Boolean = False

            Query = "SELECT COUNT(*) AS NumViolationRecs" & vbCrLf & _
                    "FROM   Violation" & vbCrLf & _
                    "WHERE  Category        = '" & Replace(Category, "'", "''") & "'" & vbCrLf & _
                    "AND    ViolationTypeID = '" & Replace(ViolationTypeID, "'", "''") & "'"

            ' COUNT(*) always yields one row, so a type with no records gives 0 and therefore
            ' False.
            If DBHelper.ExecuteScalar(Query.ToString) > 0 Then
                Result = True
            Else
                Result = False
            End If

            Return Result
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region
End Class
