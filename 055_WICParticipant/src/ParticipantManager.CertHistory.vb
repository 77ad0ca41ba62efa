Imports System.Data.SqlClient
Imports WIC.Common

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Certification history ids"

    ''' <summary>
    ''' The number of certification steps (Enums.CertStepType, "1" Demographics to "15" Issue Checks): the
    ''' procedures add one CertHistory row per step, so this many history ids are drawn for a certification.
    ''' </summary>
    Private Function GetNumberOfCertStepsToBeAdded() As Integer
        Return GetType(Enums.CertStepType).GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static).Length
    End Function

    ''' <summary>
    ''' Draws count new CertHistory ids from the key table (GetNextValue, key code "CertHistory") and returns the
    ''' first; the procedures number the steps' rows from it. 0 when no id is needed.
    ''' </summary>
    Private Function GetNextCertHistoryID(ByVal userID As String, ByVal machineID As String, ByVal count As Integer) As Integer
        Return GetNextKeyValues("CertHistory", userID, count)
    End Function

    ''' <summary>
    ''' Draws count new mid-certification assessment ids (GetNextValue, key code "MidCertification") and returns
    ''' the first.
    ''' </summary>
    Private Function GetNextMidCertificationID(ByVal userID As String, ByVal machineID As String, ByVal count As Integer) As Integer
        Return GetNextKeyValues("MidCertification", userID, count)
    End Function

    ''' <summary>
    ''' Calls dbo.GetNextValue count times for one key code, in the caller's transaction or in one of its own, and
    ''' returns the first value drawn.
    ''' </summary>
    Private Function GetNextKeyValues(ByVal keyCode As String, ByVal userID As String, ByVal count As Integer) As Integer
        Dim firstValue As Integer = 0
        Dim isInternalTransaction As Boolean = False
        Try
            If Not DBHelper.inTransaction Then
                DBHelper.BeginTrans()
                isInternalTransaction = True
            End If
            For index As Integer = 1 To count
                Using cmd As New SqlCommand("DECLARE @NextValue int" & vbCrLf & _
                                            "EXEC dbo.GetNextValue @KeyCode, @ModifyUserId, @NextValue OUTPUT" & vbCrLf & _
                                            "SELECT @NextValue")
                    cmd.Parameters.Add("@KeyCode", SqlDbType.VarChar, 30).Value = keyCode
                    cmd.Parameters.Add("@ModifyUserId", SqlDbType.VarChar, 20).Value = If(userID, String.Empty)
                    Dim value As Integer = CInt(modSqlCommand.ExecuteScalar(cmd, DBHelper))
                    If index = 1 Then firstValue = value
                End Using
            Next
            If isInternalTransaction Then DBHelper.CommitTrans()
            Return firstValue
        Catch ex As Exception
            If isInternalTransaction Then DBUtil.Rollback(DBHelper)
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

End Class
