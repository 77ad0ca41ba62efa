' Moves monitor-area rows between the typed dataset dsMonitorArea and the database through three
' stored procedures. The dataset given to the constructor, or set through DataSet, is the shared
' state. GetMonitorAreaData fills its MonitorArea table, UpdateMonitorAreaData sends its rows back
' with one call per row, and DeleteMonitorArea removes a single ID. All three use the shared
' DBHelper connection. Writes join DBHelper's open transaction when there is one; otherwise each
' statement runs in its own transaction, which is committed at once.
Imports System.Data.SqlClient

Imports WIC.Common


 
Public Class MonitorAreaWrapper
    Inherits BusinessManagerBase

    ''' <summary>
    ''' ds must be set before GetMonitorAreaData is called, since that method fills ds.MonitorArea.
    ''' If ds is Nothing, UpdateMonitorAreaData skips its loop and sends nothing.
    ''' </summary>
    Private ds As dsMonitorArea

    Public Property DataSet() As dsMonitorArea
        Get
            Return ds
        End Get
        Set(ByVal Value As dsMonitorArea)
            ds = Value
        End Set
    End Property

    Public Sub New(ByVal maDataSet As dsMonitorArea)
        ds = maDataSet
    End Sub

    ''' <summary> 
    ''' uspGetMonitorAreaData
    ''' </summary> 
    ''' <returns>System.Void</returns> 
    ''' <remarks /> 
    Public Sub GetMonitorAreaData()
        Dim cmd As SqlCommand
        Dim da As New SqlDataAdapter

        Try
            ' SqlDataAdapter.Fill opens a closed connection for the duration of the fill, so no
            ' explicit Open is needed here.
            cmd = New SqlCommand("uspGetMonitorAreaData", DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure
            da.SelectCommand = cmd
            da.Fill(ds.MonitorArea)
        Catch ex As Exception
            Throw ex
        Finally
            ' The shared connection is closed whenever it is found open, even after a failed fill
            ' and regardless of who opened it.
            If (Not DBHelper.DatabaseConnection Is Nothing) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary> 
    ''' uspUpdateInsertMonitorAreaData
    ''' </summary> 
    ''' <returns>System.Void</returns> 
    ''' <remarks /> 
    Public Sub UpdateMonitorAreaData(ByVal userId As String)
        Dim cmd As SqlCommand
        Dim VTParam As SqlParameter
        Dim CurrentVTId As String
        Dim dsMonitorAreaRow As dsMonitorArea.MonitorAreaRow
        Dim CurrentDate As DateTime
        ' Captured before any work is done. When no outer transaction exists, this method owns the
        ' connection and closes it in Finally; inside a caller's transaction the connection is
        ' left open so the caller can continue.
        Dim ownsConnection As Boolean = Not DBHelper.inTransaction

        ' One timestamp is taken for the whole batch, so every row saved in this call is sent with
        ' the same @CurrentDateTime.
        CurrentDate = DateTime.Now

        Try
            If Not Me.ds Is Nothing Then
                For Each dsMonitorAreaRow In Me.ds.MonitorArea.Rows

                    ' The command has no connection of its own; DBUtil.ExecuteNonQuery is handed
                    ' DBHelper.DatabaseConnection.
                    cmd = New SqlCommand("dbo.uspUpdateInsertMonitorAreaData")
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Add("@MonitorAreaID", SqlDbType.VarChar, 3).Value = dsMonitorAreaRow.MonitorAreaID.ToString()
                    cmd.Parameters.Add("@Description", SqlDbType.VarChar, 135).Value = dsMonitorAreaRow.Description.ToString()

                    ' The value is sent as decimal(3,0), so only whole numbers from -999 to 999
                    ' fit. For example, a SortValue of 5 becomes "5" and is parsed back to 5.
                    VTParam = New SqlParameter("@SortValue", SqlDbType.Decimal)
                    VTParam.Precision = 3
                    VTParam.Scale = 0
                    VTParam.Value = Integer.Parse(dsMonitorAreaRow.SortValue.ToString())
                    cmd.Parameters.Add(VTParam)

                    ' The row's Active value is compared with the text "True", so a Boolean True
                    ' becomes "Y" and anything else, including False, becomes "N".
                    cmd.Parameters.Add("@Active", SqlDbType.Char, 1).Value = If(dsMonitorAreaRow.Active.ToString() = "True", "Y", "N")

                    CurrentVTId = dsMonitorAreaRow.CurrentVtId.ToString()
                    ' An empty violation type is sent as database NULL, meaning the area has no
                    ' violation type. For example, "" becomes NULL, while "12" is sent unchanged.
                    If CurrentVTId = String.Empty Then
                        cmd.Parameters.Add("@ViolationTypeID", SqlDbType.VarChar, 3).Value = DBNull.Value
                    Else
                        cmd.Parameters.Add("@ViolationTypeID", SqlDbType.VarChar, 3).Value = CurrentVTId
                    End If

                    ' In VB, Nothing = String.Empty is True, so both an empty and a Nothing user
                    ' ID are sent as NULL.
                    If userId = String.Empty Then
                        cmd.Parameters.Add("@UserID", SqlDbType.VarChar, 20).Value = DBNull.Value
                    Else
                        cmd.Parameters.Add("@UserID", SqlDbType.VarChar, 20).Value = userId
                    End If

                    cmd.Parameters.Add("@CurrentDateTime", SqlDbType.DateTime).Value = CurrentDate

                    ' Inside a caller's transaction, every row joins it, so the caller commits or
                    ' rolls back all of them together. Otherwise each row gets its own transaction
                    ' that is committed immediately, so a failure on a later row leaves the
                    ' earlier rows saved.
                    If DBHelper.inTransaction Then
                        cmd.Transaction = DBHelper.Transaction
                        DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                    Else
                        cmd.Transaction = DBHelper.BeginTrans
                        DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                        DBHelper.CommitTrans()
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when this method owns it; see ownsConnection.
            If ownsConnection AndAlso (Not DBHelper.DatabaseConnection Is Nothing) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary> 
    ''' uspDeleteMonitorAreaData
    ''' </summary> 
    ''' <returns>System.Void</returns> 
    ''' <remarks /> 
    Public Sub DeleteMonitorArea(ByVal monitorAreaId As String)
        Dim cmd As SqlCommand

        ' Unlike the other two methods, this one has no Finally block and does not close the
        ' shared connection itself.
        cmd = New SqlCommand("dbo.uspDeleteMonitorAreaData")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@MonitorAreaID", SqlDbType.VarChar, 3).Value = monitorAreaId

        ' The same transaction rule as in UpdateMonitorAreaData applies: join the caller's
        ' transaction, or run in a new one and commit it at once.
        If DBHelper.inTransaction Then
            cmd.Transaction = DBHelper.Transaction
            DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
        Else
            cmd.Transaction = DBHelper.BeginTrans
            DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            DBHelper.CommitTrans()
        End If
    End Sub
End Class
