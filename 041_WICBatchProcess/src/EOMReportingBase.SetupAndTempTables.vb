' Supplies shared setup for month-end reporting jobs. The constructor captures the owner-qualified
' schema prefix, the current user and the state code. Helpers draw sequence numbers from the
' database and drop or create owner-qualified tables. DropTable and CreateChildBackup close the
' shared connection afterwards only when no DBHelper transaction is open, so they can run inside a
' caller's transaction without ending it.
Option Strict On
Imports System.Text

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Partial Public Class EOMReportingBase
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Owner name plus a dot, prefixed to table names in built SQL; an owner of "dbo " becomes
    ''' "dbo." because of the Trim.
    ''' </summary>
    Protected ReadOnly Qualifier As String
    Protected mUserId As String
    Protected mStateCode As String
    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

    Public Sub New()
        Qualifier = DBHelper.Owner.Trim + "."
        ' Defaults to the identity of the thread running the constructor; the UserId property can
        ' replace it before rows are stamped.
        mUserId = Threading.Thread.CurrentPrincipal.Identity.Name
        Dim aQuery As String = "SELECT StateCD FROM StateProfile"
        mStateCode = CType(DBHelper.ExecuteScalar(aQuery), String)
    End Sub

    Protected Function GetProcessNbr() As Long
        Dim aQuery As String

        Try
            ' The stored procedure's return value is captured in @p1 and selected back, so
            ' ExecuteScalar can read it as a single value.
            aQuery = "declare @p1 int" & vbCrLf & _
                    "exec @p1 = dbo.ReturnNextValue 'MonthEnd'" & vbCrLf & _
                    "select @p1"
            Dim seed As Long = CType(DBHelper.ExecuteScalar(aQuery), Long)
            Return seed

        Catch ex As Exception
            Common.Utilities.Rethrow(ex)
        End Try
    End Function

    Protected Function GetTempTableName() As String
        Const TEMP_TABLE_PREFIX As String = "Temp"
        Dim aQuery As String
        Try

            aQuery = "declare @p1 int" & vbCrLf & _
                        "exec @p1 = dbo.ReturnNextValue 'TempTab'" & vbCrLf & _
                        "select @p1"
            Dim seed As Long = CType(DBHelper.ExecuteScalar(aQuery), Long)
            ' A seed of 42 yields the name Temp42.
            Return TEMP_TABLE_PREFIX & seed.ToString()

        Catch ex As Exception
            Common.Utilities.Rethrow(ex)
        End Try
    End Function

    Protected Sub DropTable(ByVal TableName As String)
        Dim aSqlSB As New StringBuilder
        Try

            ' The existence check turns dropping an absent table into a no-op instead of an error;
            ' both placeholders are filled in by the Replace calls below.
            aSqlSB.Append("IF EXISTS (SELECT * FROM [{DatabaseOwner}].sysobjects where id = object_id(N'[{DatabaseOwner}].[{TableName}]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)")
            aSqlSB.Append("drop table [{DatabaseOwner}].[{TableName}]")
            aSqlSB.Replace("{TableName}", TableName.Trim)
            aSqlSB.Replace("{DatabaseOwner}", DBHelper.Owner)
            DBHelper.ExecuteNonQuery(aSqlSB.ToString)

        Catch ex As Exception
            Common.Utilities.Rethrow(ex)
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

    Protected Sub CreateChildBackup(ByVal TableName As String)
        Dim aSqlSB As New StringBuilder
        Try
            ' The table is created only when no user table of that name exists, so repeated calls
            ' leave an existing table and its rows in place.
            aSqlSB.Append("IF NOT EXISTS (SELECT * FROM [{DatabaseOwner}].sysobjects where id = object_id(N'[{DatabaseOwner}].[{TableName}]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)")
            aSqlSB.Append("CREATE TABLE [{DatabaseOwner}].[{TableName}]" & _
                "(STATEWICID VARCHAR(8),  CURRENTLYBREASTFED VARCHAR(1), EVERBREASTFED  VARCHAR(1))")
            aSqlSB.Replace("{TableName}", TableName.Trim)
            aSqlSB.Replace("{DatabaseOwner}", DBHelper.Owner)
            DBHelper.ExecuteNonQuery(aSqlSB.ToString)

        Catch ex As Exception
            Common.Utilities.Rethrow(ex)

        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

End Class
