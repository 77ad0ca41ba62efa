Option Strict On
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DBHelper

''' <summary> Selects claim hold analysis rules for vendor peer group  </summary>
''' <history> 09/29/09          Created           </history>
Public Class CheckRdmpAnalysisByPeerGroup

    Inherits WIC.Common.BusinessManagerBase

    Private mDs As dsCheckRdmpAnalysisByPeerGroup
    Public Property Dataset() As dsCheckRdmpAnalysisByPeerGroup
        Get
            Return mDs
        End Get
        Set(ByVal value As dsCheckRdmpAnalysisByPeerGroup)
            mDs = value
        End Set
    End Property

    ''' <summary>
    ''' The SQL Server connection of this manager's DBHelper.
    ''' </summary>
    Private ReadOnly Property DatabaseConnection() As SqlConnection
        Get
            Return CType(DBHelper.DatabaseConnection, SqlConnection)
        End Get
    End Property

    Public Sub New()
        mDs = New dsCheckRdmpAnalysisByPeerGroup
    End Sub

    ''' <history> 09/29/09          Created           </history>
    Public Function GetCheckRdmpAnalysisByPeerGroup(ByVal CurrentMonthDate As DateTime) As dsCheckRdmpAnalysisByPeerGroup

        Dim cmdCheckRdmpAnalysisByPeerGroup As SqlCommand
        Dim daCheckRdmpAnalysisByPeerGroup As New SqlDataAdapter

        Try
            cmdCheckRdmpAnalysisByPeerGroup = New SqlCommand("uspCheckRdmpAnalysisByPeerGroup", DatabaseConnection)
            ' SqlDbType.Date sends only the date part, so any time of day in CurrentMonthDate is
            ' dropped.
            cmdCheckRdmpAnalysisByPeerGroup.Parameters.Add("@DATE", SqlDbType.Date).Value = CurrentMonthDate

            cmdCheckRdmpAnalysisByPeerGroup.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds. 1000 seconds is about 16.7 minutes, against the default
            ' of 30.
            cmdCheckRdmpAnalysisByPeerGroup.CommandTimeout = 1000
            With daCheckRdmpAnalysisByPeerGroup
                .SelectCommand = cmdCheckRdmpAnalysisByPeerGroup
                ' Fill adds rows to the table already in mDs, so it is cleared first and a second
                ' call on the same instance does not keep the earlier rows.
                mDs.CheckRdmpAnalysisByPeerGroup.Clear()
                .Fill(mDs.CheckRdmpAnalysisByPeerGroup)
            End With
            Return mDs
        Catch ex As Exception
            Throw (ex)
        Finally
            ' Runs on success and on failure. It closes the shared connection only if it is still
            ' open.
            If Not DatabaseConnection Is Nothing AndAlso DatabaseConnection.State = ConnectionState.Open Then
                DatabaseConnection.Close()
            End If
        End Try

    End Function
End Class
