' Collects transaction errors as rows of a typed dataset and turns them into one message or an
' exception. AddError takes each error's description from the ErrorCodes table, which
' LoadErrorCodes fills from the reference dictionary. It must run first, or errors are recorded
' with empty descriptions. Errors accumulate across calls, and nothing here clears
' TransactionErrors.
Imports WIC.Common

Public Class QUALATIATransactionOutcome
    Inherits BusinessManagerBase

    ''' <summary>
    ''' One dataset holds both the ErrorCodes lookup and the TransactionErrors collected so far.
    ''' </summary>
    Private ds As dsQUALATIATransactionOutcome

    Public Property DataSet() As dsQUALATIATransactionOutcome
        Get
            Return ds
        End Get

        Set(ByVal value As dsQUALATIATransactionOutcome)
            ds = value
        End Set
    End Property

    Public Sub New(ByVal QUALATIATransactionOutcomeDataset As dsQUALATIATransactionOutcome)
        ds = QUALATIATransactionOutcomeDataset
    End Sub

    Public Sub AddError(ByVal transactionType As String, ByVal errorCode As String, Optional ByVal fileLine As String = "")
        Dim ucRow As dsQUALATIATransactionOutcome.ErrorCodesRow
        ' A six-character code is treated as common to all transactions: characters 2 to 5 are
        ' looked up under type "0000", so "XY1234" becomes type "0000", code "1234". Codes of any
        ' other length are looked up under the given type.
        If errorCode.Length = 6 Then
            ucRow = ds.ErrorCodes.FindByTransactionTypeErrorCode("0000", errorCode.Substring(2, 4))
        Else
            ucRow = ds.ErrorCodes.FindByTransactionTypeErrorCode(transactionType, errorCode)
        End If
        Dim toRow As dsQUALATIATransactionOutcome.TransactionErrorsRow = ds.TransactionErrors.NewTransactionErrorsRow
        toRow.error_cd = errorCode
        ' Concatenating with String.Empty turns a Nothing argument into "", so file_line is never
        ' null when ErrorText trims it.
        toRow.file_line = String.Empty & fileLine
        ' An unknown code still records an error row, with an empty description.
        If Not ucRow Is Nothing AndAlso Not ucRow.IsDescriptionNull Then
            toRow.error_desc = ucRow.Description
        Else
            toRow.error_desc = ""
        End If
        ds.TransactionErrors.Rows.Add(toRow)
    End Sub

    Public Function HasErrors() As Boolean
        ' Counts every error row, including any already in the dataset passed to the constructor.
        Return (ds.TransactionErrors.Rows.Count > 0)
    End Function

    Public Function ErrorText() As String
        Dim errText As New Text.StringBuilder
        For Each toRow As dsQUALATIATransactionOutcome.TransactionErrorsRow In ds.TransactionErrors
            ' The heading is added only before the first error, so an empty table yields "".
            If errText.ToString.Length = 0 Then
                errText.Append("QUALATIA Interface Transaction Error" & vbCrLf)
            End If
            If toRow.file_line.Trim.Length > 0 Then
                errText.Append("Line " & toRow.file_line & ", ")
            End If
            errText.Append(toRow.error_desc & " (" & toRow.error_cd & ")" & vbCrLf)
        Next
        Return errText.ToString
    End Function

    Public Sub CheckForErrors()
        If HasErrors() Then
            ' The exception's message is the full ErrorText.
            Throw New Exception(ErrorText)
        End If
    End Sub

    ''' <summary>
    ''' Fills ErrorCodes from the reference dictionary's JPMTRANSCODE category, whose id is the four-digit
    ''' transaction type followed by the error code ("0000" for codes common to every transaction).
    ''' </summary>
    Public Sub LoadErrorCodes()
        ' Runs on DBHelper's connection and transaction, so it joins any open transaction; it does
        ' not open the connection itself.
        Dim command As New SqlClient.SqlCommand("SELECT EXTERNALID, DESCRIPTION FROM dbo.REFERENCEDICTIONARY WHERE CATEGORY = @Category", DirectCast(DBHelper.DatabaseConnection, SqlClient.SqlConnection), DirectCast(DBHelper.Transaction, SqlClient.SqlTransaction))
        command.Parameters.AddWithValue("@Category", "JPMTRANSCODE")
        Try
            ' Cleared first so that a reload replaces the earlier codes.
            ds.ErrorCodes.Clear()
            Using reader As SqlClient.SqlDataReader = command.ExecuteReader()
                While reader.Read()
                    Dim id As String = CStr(reader(0)).Trim
                    ' Ids of four characters or fewer are skipped, and a repeated key keeps the
                    ' first row read; "30101234" becomes type "3010", code "1234".
                    If id.Length > 4 AndAlso ds.ErrorCodes.FindByTransactionTypeErrorCode(id.Substring(0, 4), id.Substring(4)) Is Nothing Then
                        ds.ErrorCodes.AddErrorCodesRow(id.Substring(0, 4), id.Substring(4), If(reader.IsDBNull(1), "", CStr(reader(1))))
                    End If
                End While
            End Using
        Finally
            ' The connection is closed only when no DBHelper transaction is open.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

End Class
