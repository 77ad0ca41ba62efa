' Loads clinic calendar data into a typed dataset supplied to the constructor, using the shared
' DBHelper connection. GetCalendarClinicDetail runs three queries in order (the clinic detail
' procedure, the agency's appointment types, then a date-range procedure), and each fills its own
' table. If the first query returns no rows, the method returns Nothing and leaves the other two
' tables unfilled; otherwise it returns the same dataset instance. The connection is closed in the
' Finally block whether or not a query fails.
Imports System.Data
Imports System.Data.SqlClient
Imports WIC.Common
Namespace WIC.Calendar
    Public Class ClinicDetail
        Inherits WIC.Common.BusinessManagerBase

        Private mDS As dsClinicDetail
        Public Property Dataset() As dsClinicDetail
            Get
                Return mDS
            End Get
            Set(ByVal Value As dsClinicDetail)
                mDS = Value
            End Set
        End Property

        Public Sub New(ByVal ClinicDetailDataset As dsClinicDetail)
            mDS = ClinicDetailDataset
        End Sub
        Public Function GetCalendarClinicDetail(ByVal AgencyID As String, ByVal ClinicID As String, ByVal StartDate As String, ByVal EndDate As String) As dsClinicDetail
            Dim cm As SqlCommand
            Dim da As New SqlDataAdapter
            Dim apptDA As New SqlDataAdapter
            Dim dateDA As New SqlDataAdapter
            Dim Cmd As SqlCommand

            Try
                ' The dates are passed as strings of up to 20 characters, so the stored procedure
                ' does the parsing. Each command allows 180 seconds.
                cm = New SqlCommand("uspCalendarClinicDetail_Select", DBHelper.DatabaseConnection)
                cm.Parameters.Add("@AGENCYID", SqlDbType.VarChar, 3).Value = AgencyID
                cm.Parameters.Add("@SERVICESITEID", SqlDbType.VarChar, 5000).Value = ClinicID
                cm.Parameters.Add("@STARTDATE", SqlDbType.VarChar, 20).Value = StartDate
                cm.Parameters.Add("@ENDDATE", SqlDbType.VarChar, 20).Value = EndDate
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandTimeout = 180
                da.SelectCommand = cm
                ' The dataset must already be supplied, since its tables are filled directly. Fill
                ' opens a closed connection itself, and the Finally block closes it if it is left
                ' open.
                da.Fill(mDS.ClinicDetail)

                If mDS.ClinicDetail Is Nothing Or mDS.ClinicDetail.Rows.Count = 0 Then
                    Return Nothing
                End If

                Cmd = New SqlCommand("SELECT AGENCYID,APPOINTMENTTYPEID,DESCRIPTION FROM APPOINTMENTTYPE WHERE AGENCYID=@AGENCYID", _
                                     DBHelper.DatabaseConnection)
                Cmd.Parameters.Add("@AGENCYID", SqlDbType.VarChar, 3).Value = AgencyID
                Cmd.CommandType = CommandType.Text
                Cmd.CommandTimeout = 180
                apptDA.SelectCommand = Cmd
                apptDA.Fill(mDS.AppointmentTypes)

                ' The same adapter is reused with a new command that takes the same agency, clinic
                ' and date arguments as the first query.
                cm = New SqlCommand("uspCreateAndReturnDateRange", DBHelper.DatabaseConnection)
                cm.Parameters.Add("@AGENCYID", SqlDbType.VarChar, 3).Value = AgencyID
                cm.Parameters.Add("@SERVICESITEID", SqlDbType.VarChar, 5000).Value = ClinicID
                cm.Parameters.Add("@STARTDATE", SqlDbType.VarChar, 20).Value = StartDate
                cm.Parameters.Add("@ENDDATE", SqlDbType.VarChar, 20).Value = EndDate
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandTimeout = 180
                da.SelectCommand = cm
                da.Fill(mDS.CalendarDates)

                Return mDS

            Catch ex As Exception
                ' Rethrows any database error; the Finally block still closes the connection.
                Throw (ex)
            Finally
                If Not DBHelper.DatabaseConnection Is Nothing Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                        DBHelper.DatabaseConnection.Close()
                    End If
                End If
            End Try
        End Function
    End Class
End Namespace
