' Paints the weekly appointment grid and builds the resource column list that the scheduling form
' lays out. ColorCodeWeeklyGridItems finds each current or future appointment's grid column from
' its date and resource name. It then colors and tags every time-slice row the appointment covers,
' with the appointment type choosing the color. SetMaximumColumnForResource rebuilds the shared
' mResourceMember table and orders its rows by the sort order that
' GetAppointmentResourceSortOrderValue looks up. Both methods read form-level state
' (mBuildDataTable, mTimeSlices, mResourceNames, mAppointmentInfo), which must be filled before
' they run.
Imports System.Globalization
Imports System.Windows.Forms
Imports Wic.Security
Imports WIC.Calendar
Imports Wic.Windows.Common
Imports Wic.Utilities
Imports Wic.LocalCache
Imports Wic.Windows.Reporting
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.Common
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinMaskedEdit
Imports DRALENIA.BPDS.Windows.Forms

Namespace WIC.Windows.Calendar
Partial Public Class frmAppointmentScheduling
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Member Variables"

#End Region

#Region "Functions"

    ''' <summary>
    ''' Grid row N is taken to be the time slice at index N of mTimeSlices, and each slice's start
    ''' time comes from the first four characters of its string. Items with no time or with a date
    ''' before today are skipped.
    ''' </summary>
    Private Sub ColorCodeWeeklyGridItems(ByVal appointmentListItems As ScheduleListItems)
        Dim item As ScheduleListItem
        Dim column As Integer
        Dim row As Integer

        For Each item In appointmentListItems
            If item.Time <> String.Empty And item.Date >= Date.Today Then
                ' The key is the date's string form joined to the resource name, so it matches
                ' only if mBuildDataTable's column names were built the same way. When there is no
                ' match, IndexOf returns -1 and the item is ignored.
                column = mBuildDataTable.Columns.IndexOf(item.Date & "-" & item.Resourcename)
                If column >= 0 Then
                    For row = 0 To mTimeSlices.Count - 1
                        ' A slice is covered when it starts at or after the appointment start and
                        ' before start plus duration. For example, a 30-minute appointment at
                        ' 09:00 marks the 09:00 and 09:15 slices of a 15-minute grid, but not
                        ' 09:30, because the end is exclusive.
                        If CDate(WIC.Common.Utilities.ConvertStringToTime(item.Time)) <= CDate(WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices.Item(row)).Substring(0, 4))) And _
                           CDate(WIC.Common.Utilities.ConvertStringToTime(item.Time)).AddMinutes(item.Duration) > CDate(WIC.Common.Utilities.ConvertStringToTime(CStr(mTimeSlices.Item(row)).Substring(0, 4))) Then
                            ' Types match on the trimmed, upper-cased prefix. INITIAL is green;
                            ' OTHER, GROUP, INDIVIDUAL and any unmatched type are yellow;
                            ' SUBSEQUENT is blue; MEDICAL, or exactly MID CERTIFICATION, is
                            ' orange. Every branch writes StateWicId-Id into the cell Tag.
                            If item.Typedescription.Trim.ToUpper.StartsWith("INITIAL") Then
                                dgscheduleappts.Rows(row).Cells(column).Appearance.BackColor = Color.Green
                                dgscheduleappts.Rows(row).Cells(column).Tag = item.StateWicId & "-" & CStr(item.Id)
                            ElseIf item.Typedescription.Trim.ToUpper.StartsWith("OTHER") Or item.Typedescription.Trim.ToUpper.StartsWith("GROUP") Or item.Typedescription.Trim.ToUpper.StartsWith("INDIVIDUAL") Then
                                dgscheduleappts.Rows(row).Cells(column).Tag = item.StateWicId & "-" & CStr(item.Id)
                                dgscheduleappts.Rows(row).Cells(column).Appearance.BackColor = Color.Yellow
                            ElseIf item.Typedescription.Trim.ToUpper.StartsWith("SUBSEQUENT") Then
                                dgscheduleappts.Rows(row).Cells(column).Appearance.BackColor = Color.Blue
                                dgscheduleappts.Rows(row).Cells(column).Tag = item.StateWicId & "-" & CStr(item.Id)
                            ElseIf item.Typedescription.Trim.ToUpper.StartsWith("MEDICAL") Or item.Typedescription.Trim.ToUpper = "MID CERTIFICATION" Then
                                dgscheduleappts.Rows(row).Cells(column).Appearance.BackColor = Color.Orange
                                dgscheduleappts.Rows(row).Cells(column).Tag = item.StateWicId & "-" & CStr(item.Id)
                            Else
                                dgscheduleappts.Rows(row).Cells(column).Tag = item.StateWicId & "-" & CStr(item.Id)
                                dgscheduleappts.Rows(row).Cells(column).Appearance.BackColor = Color.Yellow
                            End If
                        End If
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Leaves mResourceMember holding one row per resource with appointments, with its column count
    ''' from GetMaxResourceColumn. It adds a one-column row for each resource scheduled on the
    ''' calendar's active day that has no appointments, and sorts all rows by SortOrder.
    ''' </summary>
    Private Sub SetMaximumColumnForResource(ByVal appointmentListItems As ScheduleListItems)
        Dim listItem As ScheduleListItem
        Dim column As Integer
        Dim resourceID As String = ""
        Dim dtdataTable As DataTable
        Dim dvdataView As DataView

        Dim Resource As DataRow
        Dim Resource1 As DataRow
        Dim resourceFilters As New Filters
        Dim resourceFilter As Filter
        Dim totalColumns As Integer = 0
        Dim selectedAppointments As ScheduleListItems = appointmentListItems
        Dim resourceItem As AppointmentResource
        Dim resourceList As AppointmentResources
        Dim appointmnetResourceSchedule As ResourceSchedules
        mResourceMember.Rows.Clear()

        ' Each pass takes the first remaining appointment's resource, then keeps only the
        ' appointments whose resource is not yet listed. Resources are therefore added in order of
        ' first appearance, and the loop stops once none remain. An empty input list adds no rows.
        For Each listItem In appointmentListItems
            column = GetMaxResourceColumn(selectedAppointments(0).AppointmentResourceId, selectedAppointments)
            Resource = mResourceMember.NewRow
            Resource("ResourceName") = selectedAppointments(0).Resourcename
            Resource("Columns") = column
            totalColumns = totalColumns + column
            Resource("ResourceID") = selectedAppointments(0).AppointmentResourceId
            mResourceMember.Rows.Add(Resource)
            ' Each pass appends one more NotEquals filter, so the search always runs against the
            ' full original list and excludes every resource listed so far.
            resourceFilter = New Filter("AppointmentResourceId", OperatorType.NotEquals, selectedAppointments(0).AppointmentResourceId)
            resourceFilters.Add(resourceFilter, ComparerType.And)
            selectedAppointments = appointmentListItems.Search(resourceFilters)
            If selectedAppointments.Count = 0 Then
                Exit For
            End If
        Next

        resourceFilters = New Filters

        ' Selects schedules for the active day that belong to resources not already in the table,
        ' so busy resources keep their computed column counts.
        resourceFilter = New Filter("AvailabilityDate", OperatorType.Equals, umvAppointmentCalendar.CalendarInfo.ActiveDay.Date)
        resourceFilters.Add(resourceFilter, ComparerType.And)

        For Each Resource In mResourceMember.Rows()
            resourceFilter = New Filter("AppointmentResourceId", OperatorType.NotEquals, Resource("ResourceID"))
            resourceFilters.Add(resourceFilter, ComparerType.And)
        Next

        appointmnetResourceSchedule = mAppointmentInfo.AppointmentMasters.ResourceSchedules.Search(resourceFilters)
        resourceItem = New AppointmentResource
        For Each resourceschedule As ResourceSchedule In appointmnetResourceSchedule
            resourceFilters = New Filters
            resourceFilter = New Filter("AppointmentResourceId", OperatorType.Equals, resourceschedule.AppointmentResourceId)
            resourceFilters.Add(resourceFilter, ComparerType.And)
            Resource = mResourceMember.NewRow
            ' The resource's display name is the first entry in mResourceNames with a matching id.
            resourceItem = CType(mResourceNames.Search(resourceFilters)(0), AppointmentResource)
            Resource("ResourceName") = resourceItem.Name
            Resource("Columns") = 1
            Resource("ResourceID") = resourceschedule.AppointmentResourceId
            ' A resource can have several schedule entries on the same day, so a row is added only
            ' when its ResourceID is not yet present.
            If mResourceMember.Select("ResourceID ='" & resourceschedule.AppointmentResourceId & "'").Length = 0 Then
                mResourceMember.Rows.Add(Resource)
            End If

        Next

        ' SortOrder is filled only after both phases, so scheduled-only resources are ranked
        ' together with busy ones.
        For Each row As DataRow In mResourceMember.Rows
            row("SortOrder") = GetAppointmentResourceSortOrderValue(row("ResourceID"))
        Next
        mResourceMember.AcceptChanges()

        Dim dv As New DataView(mResourceMember)
        dv.Sort = "SortOrder"

        ' Copying the table and clearing its rows keeps the schema. Rows are then re-added in the
        ' DataView's SortOrder order, because the underlying table keeps insertion order.
        dtdataTable = mResourceMember.Copy()
        dtdataTable.Rows.Clear()

        For Each drv As DataRowView In dv
            Resource1 = dtdataTable.NewRow
            Resource1("MemberName") = drv("MemberName")
            Resource1("ResourceName") = drv("ResourceName")
            Resource1("Time") = drv("Time")
            Resource1("Columns") = drv("Columns")
            Resource1("ResourceID") = drv("ResourceID")
            Resource1("SortOrder") = drv("SortOrder")
            dtdataTable.Rows.Add(Resource1)
        Next

        ' The old table instance is emptied, and the field then points to the new, sorted copy.
        mResourceMember.Rows.Clear()
        mResourceMember = dtdataTable.Copy()

    End Sub

    ''' <summary>
    ''' Looks up the resource's SortOrder in mResourceNames by id.
    ''' </summary>
    Private Function GetAppointmentResourceSortOrderValue(ByVal AppointmentResourceId As Integer) As Integer

        Dim sortFilters As New Filters
        Dim sortFilter As Filter
        Dim matchingResources As New AppointmentResources
        sortFilter = New Filter("AppointmentResourceId", OperatorType.Equals, AppointmentResourceId)
        sortFilters.Add(sortFilter, ComparerType.And)
        matchingResources = mResourceNames.Search(sortFilters)

        ' Only an exact single match gives a sort order. No match or duplicate matches give 0,
        ' which sorts that resource ahead of any with a positive sort order.
        If matchingResources.Count = 1 Then
            GetAppointmentResourceSortOrderValue = matchingResources(0).SortOrder
        Else
            GetAppointmentResourceSortOrderValue = 0
        End If

    End Function

#End Region

End Class
End Namespace
