' In-place rewrites of a DataTable: Sort and FilterRows rebuild the row list in a new order or as
' a subset, and the time routines rebuild the columns to change DateTimeMode and convert the
' stored values. Each routine saves the row ItemArrays, empties the table and adds the rows back.
' Sort and ToLocalTime end with AcceptChanges, so their rows finish Unchanged and earlier row
' states are lost. ToUniversalTime and ToUnspecifiedTime leave the re-added rows in the Added
' state. ToUnspecifiedTime stores each date as text in a GUID-named helper column, and the
' unspecified pass of ToLocalTime parses that text back and drops the helpers.
Imports System.Data.SqlClient
Namespace WIC.Common
Public Module modDataTable
#Region " Sort / Filter "
    ''' <summary>
    ''' Calls Sort with no sort order: rows that fail RowFilter are removed, and the rest keep the
    ''' order Select returns.
    ''' </summary>
    Public Sub FilterRows(ByVal dtData As DataTable, Optional ByVal RowFilter As String = Nothing)
        Sort(dtData, Nothing, RowFilter)
    End Sub

    ''' <summary>
    ''' Select returns the matching rows in SortOrder. Their values are copied, the table is emptied
    ''' and the copies are added back, so the physical row order becomes the sorted one and
    ''' non-matching rows are gone. Example: Qty rows 3, 8, 6 with filter "Qty &gt; 5" and sort
    ''' "Qty" leave rows 6 and 8. With both arguments empty, or a Nothing table, nothing changes.
    ''' </summary>
    Public Sub Sort(ByVal dtData As DataTable, ByVal SortOrder As String, Optional ByVal RowFilter As String = Nothing)
        If dtData IsNot Nothing Then
            If Not String.IsNullOrEmpty(SortOrder) OrElse Not String.IsNullOrEmpty(RowFilter) Then

                'this function CANNOT be used within a simple binding scenario.
                'Also, the dataview to filter/sort must be the default view of the datatable
                'and that view cannot be accessed from more than one dataview.

                Dim rows() As DataRow = dtData.Select(RowFilter, SortOrder)
                Dim existingRow As DataRow = Nothing

                If rows.Count > 0 Then
                    Dim newRows As Object() = Array.CreateInstance(GetType(Object()), rows.Count)
                    Dim values As Object() = Nothing

                    For i As Integer = 0 To rows.Count - 1
                        existingRow = rows(i)
                        newRows(i) = existingRow.ItemArray
                        'preventing garbage generation, accelerating performance.
                        rows(i) = Nothing

                        dtData.Rows.Remove(existingRow)
                    Next
                    'preventing garbage generation, accelerating performance.
                    rows = Nothing
                    rows = Nothing

                    ' The returned rows are already removed one by one. Clear drops the rows
                    ' Select did not return, and AcceptChanges commits the removals before the
                    ' rows are added back.
                    dtData.Rows.Clear()
                    dtData.AcceptChanges()

                    For i As Integer = 0 To newRows.Count - 1
                        values = newRows(i)
                        dtData.Rows.Add(values)
                        'preventing garbage generation, accelerating performance.
                        values = Nothing
                        newRows(i) = Nothing
                    Next
                    'preventing garbage generation, accelerating performance.
                    newRows = Nothing
                    newRows = Nothing

                    dtData.AcceptChanges()
                Else
                    ' No row matched the filter, so the table is emptied.
                    dtData.Rows.Clear()
                    dtData.AcceptChanges()
                End If
            End If
        End If
    End Sub

#End Region

#Region " Local Time "
    'Convert all values storing in UTC to the system time zone (by specify control panel Regional settings or daylight saving time)
    Public Sub ToLocalTime(ByVal dtData As DataTable)
        ' Runs two separate rebuild passes: Utc columns become Local, then marked Unspecified
        ' columns are restored from their text helpers.
        ConvertUTCColumns(dtData)

        ConvertUnspecifiedColumns(dtData)
    End Sub

    ''' <summary>
    ''' ADO.NET rejects most DateTimeMode changes on a column whose table already holds rows. The
    ''' columns are therefore replaced by clones with Utc date columns switched to Local, and the
    ''' saved rows are added back with those values converted from UTC to the local zone. For
    ''' example, 12:00 UTC becomes 14:00 on a UTC+2 machine.
    ''' </summary>
    Private Sub ConvertUTCColumns(ByVal dtData As DataTable)
        If dtData IsNot Nothing AndAlso dtData.Rows.Count > 0 Then
            Dim clonedColumns As New List(Of DataColumn)
            Dim dateTimeColumns As New List(Of DataColumn)
            Dim existingRows As New List(Of Object())

            Dim clonedColumn As DataColumn = Nothing

            For Each existingColumn As DataColumn In dtData.Columns
                clonedColumn = modDataColumn.Clone(existingColumn)

                If existingColumn.DataType.IsAssignableFrom(GetType(DateTime)) _
                OrElse existingColumn.DataType.IsAssignableFrom(GetType(Date)) Then

                    If existingColumn.DateTimeMode = DataSetDateTime.Utc Then
                        clonedColumn.DateTimeMode = DataSetDateTime.Local
                        dateTimeColumns.Add(clonedColumn)
                    End If
                End If

                clonedColumns.Add(clonedColumn)
            Next

            If clonedColumns.Count > 0 Then
                Dim counter As Integer = 0

                For i As Integer = dtData.Rows.Count - 1 To 0 Step -1
                    ' counter stays 0 while the loop walks backwards, so inserting at the front
                    ' keeps the original row order.
                    existingRows.Insert(counter, dtData.Rows(i).ItemArray)
                    dtData.Rows.RemoveAt(i)
                Next

                dtData.Rows.Clear()
                dtData.Columns.Clear()
                dtData.AcceptChanges()

                dtData.Columns.AddRange(clonedColumns.ToArray)

                Dim values As Object() = Nothing
                For i As Integer = 0 To existingRows.Count - 1
                    values = existingRows(i)
                    For Each dateTimeColumn As DataColumn In dateTimeColumns
                        ' DBNull and other non-date values are left as they are.
                        If TypeOf values(dateTimeColumn.Ordinal) Is DateTime OrElse TypeOf values(dateTimeColumn.Ordinal) Is Date Then
                            values(dateTimeColumn.Ordinal) = TimeZoneInfo.ConvertTimeFromUtc(values(dateTimeColumn.Ordinal), TimeZoneInfo.Local)
                        End If
                    Next
                    dtData.Rows.Add(values)
                Next

                dtData.AcceptChanges()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverses ToUnspecifiedTime. An Unspecified date column whose ExtendedProperties hold
    ''' "DataColumn" names a text helper column. That text is parsed back into the date column,
    ''' which becomes Local, and then the helper column and the marker are removed. The cloned
    ''' column must carry the "DataColumn" entry for the lookups below to work.
    ''' </summary>
    Private Sub ConvertUnspecifiedColumns(ByVal dtData As DataTable)
        If dtData IsNot Nothing AndAlso dtData.Rows.Count > 0 Then
            Dim clonedColumns As New List(Of DataColumn)
            Dim dateTimeColumns As New List(Of DataColumn)
            Dim existingRows As New List(Of Object())

            Dim clonedColumn As DataColumn = Nothing

            For Each existingColumn As DataColumn In dtData.Columns
                clonedColumn = modDataColumn.Clone(existingColumn)

                If existingColumn.DataType.IsAssignableFrom(GetType(DateTime)) _
                    OrElse existingColumn.DataType.IsAssignableFrom(GetType(Date)) Then
                    If existingColumn.DateTimeMode = DataSetDateTime.Unspecified _
                        AndAlso existingColumn.ExtendedProperties.Contains("DataColumn") Then
                        clonedColumn.DateTimeMode = DataSetDateTime.Local
                        dateTimeColumns.Add(clonedColumn)
                    End If
                End If

                clonedColumns.Add(clonedColumn)
            Next

            If clonedColumns.Count > 0 Then
                For i As Integer = dtData.Rows.Count - 1 To 0 Step -1
                    existingRows.Insert(0, dtData.Rows(i).ItemArray)
                    dtData.Rows.RemoveAt(i)
                Next

                dtData.Rows.Clear()
                dtData.Columns.Clear()
                dtData.AcceptChanges()

                dtData.Columns.AddRange(clonedColumns.ToArray)

                Dim values As Object() = Nothing
                Dim existingColumn As DataColumn = Nothing
                For i As Integer = 0 To existingRows.Count - 1
                    values = existingRows(i)
                    For Each dateTimeColumn As DataColumn In dateTimeColumns
                        ' Finds the helper column by the GUID name stored under "DataColumn".
                        ' CDate parses with the current culture, which must match the culture that
                        ' formatted the text.
                        existingColumn = dtData.Columns.Item(dateTimeColumn.ExtendedProperties("DataColumn"))
                        ' A DBNull helper value leaves the saved date value as it was.
                        If TypeOf values(existingColumn.Ordinal) Is String Then
                            values(dateTimeColumn.Ordinal) = CDate(values(existingColumn.Ordinal))
                        End If
                    Next
                    dtData.Rows.Add(values)
                Next

                ' The helpers are dropped only after every row is back, because the saved value
                ' arrays still include their slots.
                For Each dateTimeColumn As DataColumn In dateTimeColumns
                    existingColumn = dtData.Columns.Item(dateTimeColumn.Ordinal)
                    clonedColumn = dtData.Columns.Item(existingColumn.ExtendedProperties("DataColumn"))
                    dtData.Columns.Remove(clonedColumn)
                    existingColumn.ExtendedProperties.Remove("DataColumn")
                Next

                dtData.AcceptChanges()
            End If
        End If
    End Sub
#End Region

#Region " Universal Time "

    'Convert all values storing in DataTable to universal time (UTC)
    Public Sub ToUniversalTime(ByVal dtData As DataTable)
        ' Same rebuild as ConvertUTCColumns in the other direction: every DateTime column not
        ' already Utc becomes Utc, and its values pass through ConvertTimeToUtc, which treats
        ' Unspecified values as local time. For example, 14:00 on a UTC+2 machine becomes 12:00.
        If dtData IsNot Nothing AndAlso dtData.Rows.Count > 0 Then
            Dim clonedColumns As New List(Of DataColumn)
            Dim dateTimeColumns As New List(Of DataColumn)
            Dim existingRows As New List(Of Object())

            Dim clonedColumn As DataColumn = Nothing

            For Each existingColumn As DataColumn In dtData.Columns
                clonedColumn = modDataColumn.Clone(existingColumn)

                If existingColumn.DataType Is GetType(DateTime) _
                OrElse existingColumn.DataType Is GetType(Date) Then
                    If existingColumn.DateTimeMode <> DataSetDateTime.Utc Then
                        clonedColumn.DateTimeMode = DataSetDateTime.Utc
                        dateTimeColumns.Add(clonedColumn)
                    End If
                End If

                clonedColumns.Add(clonedColumn)
            Next

            If clonedColumns.Count > 0 Then
                Dim counter As Integer = 0

                For i As Integer = dtData.Rows.Count - 1 To 0 Step -1
                    existingRows.Insert(counter, dtData.Rows(i).ItemArray)
                    dtData.Rows.RemoveAt(i)
                Next

                dtData.Rows.Clear()
                dtData.Columns.Clear()
                dtData.AcceptChanges()

                dtData.Columns.AddRange(clonedColumns.ToArray)

                Dim values As Object() = Nothing
                For i As Integer = 0 To existingRows.Count - 1
                    values = existingRows(i)
                    For Each dateTimeColumn As DataColumn In dateTimeColumns
                        If TypeOf values(dateTimeColumn.Ordinal) Is DateTime OrElse TypeOf values(dateTimeColumn.Ordinal) Is Date Then
                            values(dateTimeColumn.Ordinal) = TimeZoneInfo.ConvertTimeToUtc(values(dateTimeColumn.Ordinal))
                        End If
                    Next
                    dtData.Rows.Add(values)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each DateTime column becomes Unspecified and gets a fresh GUID under "DataColumn". A String
    ''' helper column named by that GUID is appended and filled with the date formatted as
    ''' yyyy-MMM-dd HH:mm:ss.fffffff. ToLocalTime later reads these helpers back through
    ''' ConvertUnspecifiedColumns.
    ''' </summary>
    Public Sub ToUnspecifiedTime(ByVal dtData As DataTable)
        If dtData IsNot Nothing AndAlso dtData.Rows.Count > 0 Then
            Dim clonedColumns As New List(Of DataColumn)
            Dim dateTimeColumns As New List(Of DataColumn)
            Dim existingRows As New List(Of Object())

            Dim clonedColumn As DataColumn = Nothing

            For Each existingColumn As DataColumn In dtData.Columns
                clonedColumn = modDataColumn.Clone(existingColumn)

                If existingColumn.DataType Is GetType(DateTime) _
                    OrElse existingColumn.DataType Is GetType(Date) Then
                    clonedColumn.DateTimeMode = DataSetDateTime.Unspecified
                    clonedColumn.ExtendedProperties.Add("DataColumn", Guid.NewGuid.ToString)
                    dateTimeColumns.Add(clonedColumn)
                End If

                clonedColumns.Add(clonedColumn)
            Next

            If clonedColumns.Count > 0 Then
                Dim newColumn As DataColumn = Nothing
                For Each dateTimeColumn As DataColumn In dateTimeColumns
                    ' Added to the current table only to widen each saved ItemArray with an empty
                    ' slot for the text. A second column with the same name goes into the new
                    ' column set, because this one is thrown away when the columns are cleared.
                    newColumn = New DataColumn(CStr(dateTimeColumn.ExtendedProperties("DataColumn")), GetType(String))
                    dtData.Columns.Add(newColumn)

                    newColumn = New DataColumn(CStr(dateTimeColumn.ExtendedProperties("DataColumn")), GetType(String))
                    clonedColumns.Add(newColumn)
                Next
                dtData.AcceptChanges()

                For i As Integer = dtData.Rows.Count - 1 To 0 Step -1
                    existingRows.Insert(0, dtData.Rows(i).ItemArray)
                    dtData.Rows.RemoveAt(i)
                Next

                dtData.Rows.Clear()
                dtData.Columns.Clear()
                dtData.AcceptChanges()

                dtData.Columns.AddRange(clonedColumns.ToArray)

                Dim values As Object() = Nothing
                Dim existingColumn As DataColumn = Nothing
                For i As Integer = 0 To existingRows.Count - 1
                    values = existingRows(i)
                    For Each dateTimeColumn As DataColumn In dateTimeColumns
                        ' Null dates leave the helper slot empty. fffffff keeps all seven
                        ' fractional digits, the full DateTime tick precision, and MMM writes the
                        ' current culture's month abbreviation.
                        If TypeOf values(dateTimeColumn.Ordinal) Is DateTime OrElse TypeOf values(dateTimeColumn.Ordinal) Is Date Then
                            existingColumn = dtData.Columns.Item(dateTimeColumn.ExtendedProperties("DataColumn"))
                            values(existingColumn.Ordinal) = CDate(values(dateTimeColumn.Ordinal)).ToString("yyyy-MMM-dd HH:mm:ss.fffffff")
                        End If
                    Next
                    dtData.Rows.Add(values)
                Next
            End If
        End If
    End Sub

#End Region

End Module
End Namespace
