' Runs two breastfeeding-statistics stored procedures for the month ending on a given date and
' returns their results as typed datasets. Both queries use the shared
' DBHelper.DatabaseConnection, and each closes that connection in Finally if it is still open. The
' summary query fills a dataset created once in the constructor, so repeated calls add to or merge
' into the same table. The third-month query builds a fresh dataset on every call.
Imports System.Data.SqlClient

Public Class SummaryStatisticsBreastfeeding
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' One dataset is shared by every GetSummaryBreastfeedingStatistics call and exposed through
    ''' Dataset. Replacing it through the setter sends later fills into the new object.
    ''' </summary>
    Private mDs As dsSummaryBreastfeedingStatistics
    ''' <summary>
    ''' This dataset is recreated on each GetThirdMonthInfantsBFEverNowStatistics call, so results
    ''' already returned to callers are not touched by later calls.
    ''' </summary>
    Private mDsThirdMonthInfants As dsThirdMonthInfantsBFEverNowStatistics

    Public Property Dataset() As dsSummaryBreastfeedingStatistics
        Get
            Return mDs
        End Get
        Set(ByVal Value As dsSummaryBreastfeedingStatistics)
            mDs = Value
        End Set
    End Property

    Public Sub New()
        mDs = New dsSummaryBreastfeedingStatistics
    End Sub

    Public Function GetSummaryBreastfeedingStatistics(ByVal CurrentMonthDate As Date) As dsSummaryBreastfeedingStatistics
        Dim cmdSelect As SqlCommand
        Dim da As New SqlDataAdapter

        Try

            ' Make SqlCommand with SP
            cmdSelect = New SqlCommand("uspSummaryBreastfeedingStatistics", DBHelper.DatabaseConnection)

            ' The value is sent as the SQL date type, so any time part of CurrentMonthDate is
            ' dropped before the procedure sees it.
            cmdSelect.Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = CurrentMonthDate
            cmdSelect.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 1000 gives the procedure about 16.7 minutes before
            ' SqlCommand throws a timeout.
            cmdSelect.CommandTimeout = 1000

            ' Make Data Adapter
            With da
                .SelectCommand = cmdSelect
                ' Fill opens a closed connection and closes it again afterwards. It adds rows to
                ' the existing table, so calling twice for the same month can duplicate rows
                ' unless the table defines a primary key.
                .Fill(mDs.SummaryBreastfeedingStatistics)
            End With


            Return mDs

        Catch ex As Exception
            ' Throw ex rethrows the same exception object, but its stack trace restarts at this
            ' line.
            Throw ex
        Finally
            ' The shared connection is closed only when it is still open, which also covers a
            ' connection that was already open before the call.
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetThirdMonthInfantsBFEverNowStatistics(ByVal CurrentMonthDate As Date) As dsThirdMonthInfantsBFEverNowStatistics
        Dim cmdSelect As SqlCommand
        Dim da As New SqlDataAdapter
        ' A new dataset is created before the query runs, so each call returns only its own rows.
        mDsThirdMonthInfants = New dsThirdMonthInfantsBFEverNowStatistics

        Try

            ' Make SqlCommand with SP
            cmdSelect = New SqlCommand("uspGetThirdMonthInfantsBFEverNowStatistics", DBHelper.DatabaseConnection)

            cmdSelect.Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = CurrentMonthDate
            cmdSelect.CommandType = CommandType.StoredProcedure
            cmdSelect.CommandTimeout = 1000

            ' Make Data Adapter
            With da
                .SelectCommand = cmdSelect
                .Fill(mDsThirdMonthInfants.ThirdMonthInfantsBFEverNowStatistics)
            End With


            ' The caller receives the same object that is stored in mDsThirdMonthInfants until the
            ' next call replaces it.
            Return mDsThirdMonthInfants

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

End Class
