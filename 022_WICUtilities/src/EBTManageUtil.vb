' Wraps a typed dsEBTManageUtil dataset and runs a log purge directly against the database through
' DBHelper. The dataset is optional: the parameterless constructor leaves it Nothing, and the
' purge never reads it.
Imports WIC.Common

Public Class EBTManageUtil
    Inherits BusinessManagerBase


    Private ds As dsEBTManageUtil

    Public Property DataSet() As dsEBTManageUtil
        Get
            Return ds
        End Get
        Set(ByVal value As dsEBTManageUtil)
            ds = value
        End Set
    End Property

    Public Sub New(ByVal marManageUtilDataset As dsEBTManageUtil)
        MyBase.New()
        ds = marManageUtilDataset
    End Sub
    Public Sub New()
        MyBase.New()
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Deletes QUALATIAReturnFileService rows from SCHEDULEDJOBLOG logged between the two dates. The
    ''' time of day on either argument is ignored.
    ''' </summary>
    Public Sub PurgeQUALATIAReturnFileServiceLog(ByVal startDate As Date, ByVal endDate As Date)
        Try
            ' The end bound gets 23:59:59 appended so rows from the whole last day match; both
            ' dates use the current culture's short date pattern.
            Dim fullsql As String = _
            "DELETE FROM dbo.SCHEDULEDJOBLOG" & vbCrLf & _
            "WHERE PROCESSID = 'QUALATIAReturnFileService' AND" & vbCrLf & _
            "LOGDTTM BETWEEN '" & startDate.ToShortDateString & "' AND '" & endDate.ToShortDateString & " 23:59:59'"
            DBHelper.ExecuteNonQuery(fullsql)

        Finally

            ' Closes the shared connection only when no transaction is open, so a caller's
            ' transaction keeps its connection.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Sub

End Class
