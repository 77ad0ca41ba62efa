Imports WIC.Common

Public Class QUALATIABatchFileSequenceNumber : Inherits BusinessManagerBase


#Region "Methods"

  ''' <summary>
  ''' Returns 1 when the log has no rows for this batch type, otherwise the highest UNIQUEMESSAGEID
  ''' plus one. For example, stored IDs 5, 7 and 12 give 13. IDs are converted to bigint because
  ''' they are stored as text, and text ordering would rank "9" above "12".
  ''' </summary>
  Public Function GetNextSequenceNumber(ByVal batchTransType As String) As Long

    Dim nextNum As Long
    Dim strSQL As String

    Try

      strSQL = "SELECT COUNT(*) from EBTBATCHTRANSACTIONLOG" & vbCrLf &
               "where BATCHTRANSACTIONTYPE = '" & Replace(batchTransType, "'", "''") & "'"

      nextNum = DBHelper.ExecuteScalar(strSQL)

      ' COUNT is checked first because MAX over zero rows yields NULL rather than a number.
      If nextNum = 0 Then
        nextNum = 1
      Else

        strSQL = "SELECT MAX(convert(bigint, UNIQUEMESSAGEID)) from EBTBATCHTRANSACTIONLOG" & vbCrLf &
                 "where BATCHTRANSACTIONTYPE = '" & Replace(batchTransType, "'", "''") & "'"

        nextNum = DBHelper.ExecuteScalar(strSQL)
        nextNum = nextNum + 1

      End If

    Finally
      ' The connection is closed only outside a transaction, so a caller's open transaction keeps
      ' its connection.
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try

    'Return the Number
    Return nextNum

  End Function

  Public Sub ResetSequenceNumber(ByVal batchTransType As String, ByVal newSeqNum As Long)

    Dim nextNum As Long
    Dim strSQL As String = String.Empty

    nextNum = GetNextSequenceNumber(batchTransType)

    Try

      ' With IDs 1 to 9 logged and a request for 5, rows 5 to 9 are deleted, leaving 4 as the
      ' maximum, so the next number is 5.
      If newSeqNum < nextNum Then

        'If the new Seq Num is less than the existing, you have to delete
        'the entire range from the requested number up to the current number
        'Because you could be changing it to a sequence number within an EXISTING sequence, and
        'you need to release any numbers above it for reuse.
        strSQL = "DELETE FROM dbo.EBTBATCHTRANSACTIONLOG" & vbCrLf &
                 "WHERE BATCHTRANSACTIONTYPE = '" & Replace(batchTransType, "'", "''") & "'" & vbCrLf &
                 "AND convert(bigint, UNIQUEMESSAGEID) >= " & Convert.ToString(newSeqNum)

        DBHelper.ExecuteNonQuery(strSQL)

        ' Gaps below the requested number can leave the remaining maximum too low, so reserve it.
        If GetNextSequenceNumber(batchTransType) < newSeqNum Then
          ResetSequenceNumber(batchTransType, newSeqNum)
        End If

      Else
        'If the new Seq num is higher, you have to insert a "dummy" record
        '  that effectively "Reserves" those numbers.

        '-- Handle the case in which this process is happening with no logged on User.
        Dim userName As String = If(DBHelper.User Is Nothing _
                                    Or DBHelper.User = String.Empty, "BATCHUSER", DBHelper.User)


        ' The reserving row holds one less than the requested number. For example, a request for
        ' 50 stores 49, so the next call returns 50.
        newSeqNum = newSeqNum - 1


        strSQL = "INSERT INTO dbo.EBTBATCHTRANSACTIONLOG (UNIQUEMESSAGEID, TRANSACTIONBEGINDATE" & vbCrLf &
                 ", USERID, BATCHTRANSACTIONTYPE, TRANSACTIONENDDATE, OUTCOMETYPEID)" & vbCrLf &
                 "VALUES ('" + Convert.ToString(newSeqNum) + "', getdate(), '" & Replace(userName, "'", "''") & "'" & vbCrLf &
                 ", '" & Replace(batchTransType, "'", "''") & "', getdate(), 1111)"

        DBHelper.ExecuteNonQuery(strSQL)

      End If

    Finally
      If Not DBHelper.inTransaction Then
        If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End If
    End Try

  End Sub

#End Region

End Class
