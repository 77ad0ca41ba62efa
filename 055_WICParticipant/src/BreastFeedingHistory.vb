' Writes a participant's breastfeeding history from a typed DataSet to the database through two
' stored procedures. The constructor keeps the DataSet. SaveBfHistoryEntries inserts the first
' BFHistory row, then one row per BFReasonsStoppedHistory entry. Each insert joins the transaction
' DBHelper already has open; when none is open, it begins one and commits it around that single
' insert. Any exception triggers Rollback and DBHelper is closed before the exception is rethrown.
Option Strict On
Imports System.Data.SqlClient
Imports System.data.Sql
Imports WIC.Common
Imports WIC.Common.DBUtil

Public Class BreastfeedingHistory
    Inherits BusinessManagerBase

#Region " Member variables "

    ''' <summary>
    ''' The same DataSet object given to the constructor or the DataSet property;
    ''' SaveBfHistoryEntries reads from it and writes nothing back.
    ''' </summary>
    Private ds As dsBFHistory
    Public Property DataSet() As dsBFHistory
        Get
            Return ds
        End Get

        Set(ByVal Value As dsBFHistory)
            ds = Value
        End Set

    End Property
#End Region

#Region " Public Method - Methods called by business object "

    Public Sub New(ByVal bfHistoryDataSet As dsBFHistory)
        ds = bfHistoryDataSet

    End Sub

    Public Sub SaveBfHistoryEntries()

        Dim cmd As SqlCommand = Nothing

        Try
            ' Only the first row is saved and any further BFHistory rows are ignored. A missing or
            ' empty table skips straight to the reasons table.
            If ds.BFHistory IsNot Nothing AndAlso ds.BFHistory.Rows.Count > 0 Then
                Dim breastfeedingHistoryRow As dsBFHistory.BFHistoryRow
                breastfeedingHistoryRow = CType(ds.BFHistory.Rows(0), dsBFHistory.BFHistoryRow)

                ' The command gets no connection here; DBHelper's connection is passed to
                ' ExecuteNonQuery along with it.
                cmd = New SqlCommand("dbo.uspInsertIntoBFHistory")
                cmd.CommandType = CommandType.StoredProcedure

                ' The id goes as VarChar(8), each one-character code as Char(1), dates as DateTime
                ' and the user id as VarChar(20).
                cmd.Parameters.Add("@StateWicId", SqlDbType.VarChar, 8).Value = breastfeedingHistoryRow.StateWICID
                cmd.Parameters.Add("@CurrentDateTime", SqlDbType.DateTime).Value = breastfeedingHistoryRow.ChangedDTTM

                ' A parameter whose Value is Nothing is not sent at all by SqlClient, so empty
                ' fields are sent as DBNull.Value to reach the procedure as SQL NULL.
                If breastfeedingHistoryRow.EverBreastfed IsNot Nothing Then
                    cmd.Parameters.Add("@EverBreastFed", SqlDbType.Char, 1).Value = breastfeedingHistoryRow.EverBreastfed
                Else
                    cmd.Parameters.Add("@EverBreastFed", SqlDbType.Char, 1).Value = DBNull.Value
                End If

                If breastfeedingHistoryRow.CurrentlyBreastfed IsNot Nothing Then
                    cmd.Parameters.Add("@CurrentlyBreastfed", SqlDbType.Char, 1).Value = breastfeedingHistoryRow.CurrentlyBreastfed
                Else
                    cmd.Parameters.Add("@CurrentlyBreastfed", SqlDbType.Char, 1).Value = DBNull.Value
                End If

                If breastfeedingHistoryRow.AmountBreastfeeding IsNot Nothing Then
                    cmd.Parameters.Add("@AmountBreastfeeding", SqlDbType.Char, 1).Value = breastfeedingHistoryRow.AmountBreastfeeding
                Else
                    cmd.Parameters.Add("@AmountBreastfeeding", SqlDbType.Char, 1).Value = DBNull.Value
                End If

                If breastfeedingHistoryRow.BreastFeedingBegan IsNot Nothing Then
                    cmd.Parameters.Add("@BfStartDate", SqlDbType.DateTime).Value = breastfeedingHistoryRow.BreastFeedingBegan
                Else
                    cmd.Parameters.Add("@BfStartDate", SqlDbType.DateTime).Value = DBNull.Value
                End If

                If breastfeedingHistoryRow.BreastFeedingEnd IsNot Nothing Then
                    cmd.Parameters.Add("@BfQuitDate", SqlDbType.DateTime).Value = breastfeedingHistoryRow.BreastFeedingEnd
                Else
                    cmd.Parameters.Add("@BfQuitDate", SqlDbType.DateTime).Value = DBNull.Value
                End If

                If breastfeedingHistoryRow.SuppFeedBeganDate IsNot Nothing Then
                    cmd.Parameters.Add("@SuppFeedStartDate", SqlDbType.DateTime).Value = breastfeedingHistoryRow.SuppFeedBeganDate
                Else
                    cmd.Parameters.Add("@SuppFeedStartDate", SqlDbType.DateTime).Value = DBNull.Value
                End If

                If breastfeedingHistoryRow.CurrentlyBreastfedBeyondOneYear IsNot Nothing Then
                    cmd.Parameters.Add("@BfOverYearNow", SqlDbType.Char, 1).Value = breastfeedingHistoryRow.CurrentlyBreastfedBeyondOneYear
                Else
                    cmd.Parameters.Add("@BfOverYearNow", SqlDbType.Char, 1).Value = DBNull.Value
                End If

                If breastfeedingHistoryRow.CreateUserID IsNot Nothing Then
                    cmd.Parameters.Add("@UserId", SqlDbType.VarChar, 20).Value = breastfeedingHistoryRow.CreateUserID
                Else
                    cmd.Parameters.Add("@UserId", SqlDbType.VarChar, 20).Value = DBNull.Value
                End If

                ' Joining an open transaction lets a caller's larger save include this insert; the
                ' commit is left to that caller.
                If DBHelper.inTransaction Then
                    cmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)

                    ExecuteNonQuery(cmd, CType(DBHelper.DatabaseConnection, SqlConnection))
                Else
                    ' With no transaction open, this insert gets its own, which is committed
                    ' before the reason rows are written.
                    cmd.Transaction = CType(DBHelper.BeginTrans(), SqlTransaction)

                    ExecuteNonQuery(cmd, CType(DBHelper.DatabaseConnection, SqlConnection))

                    DBHelper.CommitTrans()
                End If
            End If

            ' Reason rows are written even when BFHistory had no rows. Each row gets a fresh
            ' command, and the previous command is disposed first.
            If ds.BFReasonsStoppedHistory IsNot Nothing Then
                For Each bfReasonStoppedRow As dsBFHistory.BFReasonsStoppedHistoryRow In ds.BFReasonsStoppedHistory
                    If cmd IsNot Nothing Then cmd.Dispose()
                    cmd = New SqlCommand("dbo.uspInsertIntoBFReasonsStoppedHistory")
                    cmd.CommandType = CommandType.StoredProcedure

                    cmd.Parameters.Add("@StateWicId", SqlDbType.VarChar, 8).Value = bfReasonStoppedRow.StateWICID
                    cmd.Parameters.Add("@CurrentDateTime", SqlDbType.DateTime).Value = bfReasonStoppedRow.ChangedDTTM

                    cmd.Parameters.Add("@ReasonBfStopped", SqlDbType.Char, 1).Value = bfReasonStoppedRow.StoppedBFReason

                    If bfReasonStoppedRow.CreateUserID IsNot Nothing Then
                        cmd.Parameters.Add("@UserId", SqlDbType.VarChar, 20).Value = bfReasonStoppedRow.CreateUserID
                    Else
                        cmd.Parameters.Add("@UserId", SqlDbType.VarChar, 20).Value = DBNull.Value
                    End If

                    ' Checked again for every row, since the BFHistory insert may have begun and
                    ' committed its own transaction.
                    If DBHelper.inTransaction Then
                        cmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)

                        ExecuteNonQuery(cmd, CType(DBHelper.DatabaseConnection, SqlConnection))
                    Else
                        cmd.Transaction = CType(DBHelper.BeginTrans(), SqlTransaction)

                        ExecuteNonQuery(cmd, CType(DBHelper.DatabaseConnection, SqlConnection))

                        DBHelper.CommitTrans()
                    End If
                Next
            End If
        Catch ex As Exception
            ' Rollback acts on whatever transaction DBHelper has open, then Throw rethrows the
            ' original exception with its stack trace intact.
            Rollback(DBHelper)
            Throw
        Finally
            ' Runs on success and failure alike. The last command is disposed here because the
            ' loop only disposes the ones before it.
            DBUtil.Close(DBHelper)
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try

    End Sub

#End Region

End Class
