' Fills a caller-supplied typed dataset with rows returned by the uspUpComingAppointments_Select
' stored procedure. LoadUpcomingAppointments filters by agency, date range, clinic list, resource
' and a high-risk flag, adds the rows to the UpComingApp table, and returns the same dataset
' instance. It uses the shared DBHelper.DatabaseConnection and closes it afterwards if it is open.
Imports System.Data.SqlClient
Imports Wic.Common
Namespace WIC.Calendar
Public Class UpComingAppointments
    Inherits WIC.Common.BusinessManagerBase

    Private mDS As dsUpComingApp

#Region " Constructors "
    Public Sub New(ByVal UpComingAppDataset As dsUpComingApp)
        mDS = UpComingAppDataset
    End Sub
#End Region

#Region "Properties"
    Public Property DataSet() As dsUpComingApp
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsUpComingApp)
            mDS = Value
        End Set
    End Property
#End Region

#Region " Methods "

    Public Function LoadUpcomingAppointments(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal resourceId As Integer, ByVal isHighRisk As Boolean) As dsUpComingApp
        Dim cmd As SqlCommand
        Dim da As New SqlDataAdapter
        Try
            ' Wraps the list in commas, e.g. "12,15" becomes ",12,15,", so each id sits between
            ' delimiters; the padded text has to fit the 200-character size set below.
            clinicIds = "," & clinicIds & ","
            cmd = New SqlCommand("uspUpComingAppointments_Select", DBHelper.DatabaseConnection)
            cmd.Parameters.Add("@AgencyId", SqlDbType.VarChar, 6).Value = agencyId
            ' SqlDbType.Date sends only the date part, so any time of day on startDate and endDate
            ' is dropped.
            cmd.Parameters.Add("@StartDATE", SqlDbType.Date).Value = startDate
            cmd.Parameters.Add("@EndDATE", SqlDbType.Date).Value = endDate
            cmd.Parameters.Add("@Clinic", SqlDbType.VarChar, 200).Value = clinicIds
            cmd.Parameters.Add("@ResourceId", SqlDbType.Int).Value = resourceId
            cmd.Parameters.Add("@IsHighRisk", SqlDbType.Bit).Value = isHighRisk
            cmd.CommandType = CommandType.StoredProcedure
            With da
                .SelectCommand = cmd
                ' Rows are added to the existing UpComingApp table of mDS, so mDS must be set, by
                ' the constructor or DataSet, before this runs.
                .Fill(mDS.UpComingApp)
            End With

            Return mDS
        Catch ex As Exception
            Throw (ex)
        Finally
            ' Fill opens and closes a connection it found closed but leaves an already open one
            ' open; this closes the shared connection in that case too, on success or failure.
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
#End Region
End Class
End Namespace
