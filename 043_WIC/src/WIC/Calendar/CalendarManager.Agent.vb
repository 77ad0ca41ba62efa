Namespace WIC.Calendar
    Partial Public Class CalendarManager

#Region " Resource column (service agent) "

        ''' <summary>
        ''' The column of the resource's day view that the member's appointment goes in, worked out
        ''' over the clinic's APPOINTMENT rows for that resource and day (the rule the scheduling
        ''' window applies): with no other appointment in a column it is "1"; else the first column,
        ''' from 1 up to the highest one in use, where no appointment overlaps the new one; when every
        ''' column overlaps, the next new column (highest + 1). Two appointments overlap when the new
        ''' start or end falls inside the other or the new one encloses it; touching edges (9:00-9:30
        ''' and 9:30-10:00) do not. The member's own appointment of that type at that time, when it
        ''' is already stored, gives the duration and is not counted against itself; without it the
        ''' appointment is taken as the start time alone (it overlaps when it falls inside another).
        ''' </summary>
        Public Function GetResourceColumn(ByVal agencyID As String, ByVal clinicID As String, ByVal statewicid As String, ByVal appointmentDate As Date, ByVal appointmenttime As String, ByVal appointmentTypeID As Integer, ByVal appointmentResourceID As Integer) As String
            Try
                Dim command As New System.Data.SqlClient.SqlCommand( _
                    "SELECT APPOINTMENTTIME, DURATION, RESOURCECOLUMN, STATEWICID, APPOINTMENTTYPEID FROM APPOINTMENT " & _
                    "WHERE AGENCYID = @AgencyId AND SERVICESITEID = @ClinicId AND APPOINTMENTRESOURCEID = @ResourceId " & _
                    "AND APPOINTMENTDATE >= @DayStart AND APPOINTMENTDATE < @NextDay")
                command.Parameters.Add("@AgencyId", SqlDbType.VarChar, 3).Value = If(agencyID, "")
                command.Parameters.Add("@ClinicId", SqlDbType.VarChar, 3).Value = If(clinicID, "")
                command.Parameters.Add("@ResourceId", SqlDbType.Int).Value = appointmentResourceID
                command.Parameters.Add("@DayStart", SqlDbType.DateTime).Value = appointmentDate.Date
                command.Parameters.Add("@NextDay", SqlDbType.DateTime).Value = appointmentDate.Date.AddDays(1)
                If DBHelper.inTransaction Then command.Transaction = DBHelper.Transaction
                Dim dt As DataTable = WIC.Common.DBUtil.ExecuteDataTable(command, DBHelper.DatabaseConnection)

                Dim newStart As Integer = ResourceMinutes(appointmenttime)
                Dim duration As Integer = 0
                Dim others As New List(Of Integer())   ' start, end, column
                Dim ownFound As Boolean = False
                For Each dr As DataRow In dt.Rows
                    If IsDBNull(dr("APPOINTMENTTIME")) Then Continue For
                    Dim startMinutes As Integer = ResourceMinutes(CStr(dr("APPOINTMENTTIME")))
                    Dim length As Integer = If(IsDBNull(dr("DURATION")), 0, CInt(dr("DURATION")))
                    If Not ownFound AndAlso startMinutes = newStart _
                        AndAlso Not IsDBNull(dr("STATEWICID")) AndAlso CStr(dr("STATEWICID")).Trim = If(statewicid, "").Trim _
                        AndAlso Not IsDBNull(dr("APPOINTMENTTYPEID")) AndAlso CInt(dr("APPOINTMENTTYPEID")) = appointmentTypeID Then
                        ownFound = True
                        duration = length
                        Continue For
                    End If
                    If Not IsDBNull(dr("RESOURCECOLUMN")) AndAlso CInt(dr("RESOURCECOLUMN")) > 0 Then
                        others.Add(New Integer() {startMinutes, startMinutes + length, CInt(dr("RESOURCECOLUMN"))})
                    End If
                Next

                Dim newEnd As Integer = newStart + duration
                Dim maxColumn As Integer = 0
                For Each other As Integer() In others
                    maxColumn = Math.Max(maxColumn, other(2))
                Next
                For column As Integer = 1 To maxColumn
                    Dim taken As Boolean = False
                    For Each other As Integer() In others
                        If other(2) = column AndAlso _
                            ((newStart >= other(0) AndAlso newStart < other(1)) OrElse _
                             (duration > 0 AndAlso newEnd > other(0) AndAlso newEnd <= other(1)) OrElse _
                             (newStart < other(0) AndAlso newEnd > other(1))) Then
                            taken = True
                            Exit For
                        End If
                    Next
                    If Not taken Then Return column.ToString
                Next
                Return (maxColumn + 1).ToString

            Catch ex As Exception
                Throw ex
            Finally
                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Minutes after midnight of an HHmm time ("1430" gives 870).
        ''' </summary>
        Private Function ResourceMinutes(ByVal hhmm As String) As Integer
            hhmm = If(hhmm, "").Trim.PadLeft(4, "0"c)
            Return CInt(hhmm.Substring(0, 2)) * 60 + CInt(hhmm.Substring(2, 2))
        End Function

#End Region

    End Class
End Namespace
