Imports System.Data.SqlClient
Imports WIC.Common

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Participant Duplicate Data"

    ''' <summary>
    ''' The participant rows the duplicate finder compares, from uspGetDuplicateParticipantData: every
    ''' participant, or only the state WIC ids given (a comma-separated list).
    ''' </summary>
    Public Function GetDuplicateParticipantData(ByVal StateWicIDs As String) As dsuspGetDuplicateParticipantData
        Try
            Using cmd As New SqlCommand("uspGetDuplicateParticipantData")
                cmd.CommandType = CommandType.StoredProcedure
                If Not String.IsNullOrEmpty(StateWicIDs) Then
                    cmd.Parameters.Add("@StateWicIDs", SqlDbType.VarChar).Value = StateWicIDs
                End If

                Dim ds As DataSet = modSqlCommand.ExecuteDataSet(cmd, DBHelper)
                If Not ds Is Nothing Then
                    ds.DataSetName = GetType(dsuspGetDuplicateParticipantData).Name
                    If ds.Tables.Count > 0 Then
                        ds.Tables(0).TableName = "uspGetDuplicateParticipantData"
                    End If
                End If
                Dim dsData As New dsuspGetDuplicateParticipantData
                dsData.Merge(ds)
                Return dsData
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' The keys (DuplicateParticipantID) of the pairs a user has resolved as not duplicates (IsDuplicate "N"),
    ''' which the finder leaves out of its results.
    ''' </summary>
    Public Function GetDuplicatePartNotDupes() As List(Of String)
        Dim notDupes As New List(Of String)
        Try
            Using cmd As New SqlCommand("SELECT DuplicateParticipantID FROM DuplicateParticipants WHERE IsDuplicate = @IsDuplicate")
                cmd.Parameters.Add("@IsDuplicate", SqlDbType.Char, 1).Value = "N"
                Dim table As DataTable = modSqlCommand.ExecuteDataTable(cmd, DBHelper)
                If table IsNot Nothing Then
                    For Each row As DataRow In table.Rows
                        notDupes.Add(CStr(row(0)).Trim)
                    Next
                End If
            End Using
            Return notDupes
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' Stores the pairs the finder found, in one transaction: a new pair is added, a stored pair only gets the new
    ''' percent match, so a user's duplicate / not-duplicate decision stays.
    ''' </summary>
    Public Sub SaveDuplicateParticipants(ByVal duplicateParticipants As DuplicateParticipants)
        Dim isInternalTransaction As Boolean = False
        Try
            If Not DBHelper.inTransaction Then
                DBHelper.BeginTrans()
                isInternalTransaction = True
            End If
            For Each found As DuplicateParticipant In duplicateParticipants
                Dim stored As New DuplicateParticipant
                stored.DuplicateParticipantID = found.DuplicateParticipantID
                DBHelper.Load(stored)
                If stored.IsNew Then
                    DBHelper.Save(found)
                ElseIf stored.PercentMatch <> found.PercentMatch Then
                    stored.PercentMatch = found.PercentMatch
                    DBHelper.Save(stored)
                End If
            Next
            If isInternalTransaction Then DBHelper.CommitTrans()
        Catch ex As Exception
            If isInternalTransaction Then DBUtil.Rollback(DBHelper)
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The stored pair with this key; a new, empty pair when none is stored.
    ''' </summary>
    Public Function GetDuplicateParticipant(ByVal Key As String) As DuplicateParticipant
        Dim duplicate As New DuplicateParticipant
        Try
            duplicate.DuplicateParticipantID = Key
            DBHelper.Load(duplicate)
            If duplicate.IsNew Then
                duplicate = New DuplicateParticipant
                duplicate.DuplicateParticipantID = Key
            End If
            Return duplicate
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Stores one pair with the user's decision.
    ''' </summary>
    Public Sub SaveDuplicateParticipant(ByVal duplicateParticipant As DuplicateParticipant)
        Try
            DBHelper.Save(duplicateParticipant)
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The stored pairs one participant belongs to, on either side, each with StateWICID2's name ("LAST, FIRST") as
    ''' DisplayName2 and its agency and clinic as CAgencyID / CServiceSiteID.
    ''' </summary>
    Public Function GetDuplicateParticipantsByStateWicID(ByVal StateWicID As String) As dsuspGetPotentialDupliateParticipants
        Try
            Using cmd As New SqlCommand("SELECT d.*, CAST(m.LASTNAME + ', ' + m.FIRSTNAME AS varchar(50)) AS DisplayName2, m.AGENCYID AS CAgencyID, m.SERVICESITEID AS CServiceSiteID FROM DuplicateParticipants d LEFT JOIN MEMBER m ON m.STATEWICID = d.StateWICID2 WHERE d.StateWICID1 = @StateWicID OR d.StateWICID2 = @StateWicID")
                cmd.Parameters.Add("@StateWicID", SqlDbType.VarChar, 8).Value = If(StateWicID, String.Empty)
                Dim ds As DataSet = modSqlCommand.ExecuteDataSet(cmd, DBHelper)
                If Not ds Is Nothing Then
                    ds.DataSetName = GetType(dsuspGetPotentialDupliateParticipants).Name
                    If ds.Tables.Count > 0 Then
                        ds.Tables(0).TableName = "uspGetPotentialDupliateParticipants"
                    End If
                End If
                Dim dsDP As New dsuspGetPotentialDupliateParticipants
                dsDP.Merge(ds)
                Return dsDP
            End Using
        Catch ex As Exception
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' Runs the duplicate finder over every participant and stores the pairs it finds.
    ''' </summary>
    Public Sub FindDuplicateParticipants()
        Dim finder As New DuplicateParticipantFinder4(Me)
        If finder.CmpTests.Count = 0 Then Exit Sub
        finder.RunCalculations()
        finder.SaveDupes()
    End Sub

#End Region

End Class
