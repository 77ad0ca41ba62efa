Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Common
    ''' <summary>
    ''' All members are Shared. The connection passed to the Execute methods is opened on demand and
    ''' left open.
    ''' </summary>
    Public Class DBUtil

#Region "Constants"

        ''' <summary>
        ''' RowFilter and Sort expressions for DataView over the options table.
        ''' </summary>
        Private Class Constants
            Public Const DataSetNameFilter As String = "DataSetName Is Not Null And DataSetName <> ''"
            Public Const DataSetNameFilterSort As String = "DataSetName Asc"
            Public Const TableNameFilter As String = "TableID Is Not Null And TableName Is Not Null And TableName <> ''"
            Public Const TableNameFilterSort As String = "TableID Asc"
            ''' <summary>
            ''' Prefix, table index and suffix form one filter, as in "TableID = 2 And ColumnName Is
            ''' Not Null ...".
            ''' </summary>
            Public Const ColumnNameFilterPrefix As String = "TableID = "
            Public Const ColumnNameFilterSuffix As String = " And ColumnName Is Not Null And ColumnName <> '' And ColumnCaption Is Not Null And ColumnCaption <> ''"

#Region "DataTable Columns"
            Public Const TableID As String = "TableID"
            Public Const TableName As String = "TableName"
#End Region
        End Class

#End Region

#Region "Execute Methods"

        Public Const FORMAT_SQLDTE As String = "yyyy-MM-dd"

        ''' <summary>
        ''' Any state other than Closed or Broken is returned unchanged. The connection is never
        ''' closed here, so it stays open after every Execute call and closing it is up to the
        ''' caller.
        ''' </summary>
        Private Shared Function GetConnection(ByVal oConnection As SqlConnection) As SqlConnection

            If oConnection.State = ConnectionState.Closed OrElse oConnection.State = ConnectionState.Broken Then
                oConnection.Open()
            End If

            Return oConnection

        End Function

        Public Shared Sub ExecuteNonQuery(ByVal oSqlCommand As SqlCommand, ByVal oConnection As SqlConnection)

            Try
                oSqlCommand.Connection = GetConnection(oConnection)
                oSqlCommand.ExecuteNonQuery()
            Catch ex As Exception
                Throw
            End Try

        End Sub

        Public Shared Function ExecuteScalar(ByVal oSqlCommand As SqlCommand, ByVal oConnection As SqlConnection) As Object

            Dim dsDataSet As DataSet = Nothing
            Dim oReturn As Object = Nothing

            Try
                ' The whole result set is loaded to return one cell. A null first cell returns
                ' DBNull.Value, and a result with no rows or columns returns Nothing.
                dsDataSet = DBUtil.ExecuteDataSet(oSqlCommand, oConnection)
                ' Return first cell, first row, first column.
                If Not dsDataSet Is Nothing AndAlso _
                    dsDataSet.Tables.Count > 0 AndAlso _
                    dsDataSet.Tables(0).Columns.Count > 0 AndAlso _
                    dsDataSet.Tables(0).Rows.Count > 0 Then
                    oReturn = dsDataSet.Tables(0).Rows(0)(0)
                End If
            Catch ex As Exception
                Throw
            End Try

            Return oReturn

        End Function

        Public Shared Function ExecuteDataTable(ByVal oSqlCommand As SqlCommand, ByVal oConnection As SqlConnection) As DataTable

            Dim dsDataSet As DataSet = Nothing
            Dim dtDataTable As DataTable = Nothing

            Try
                dsDataSet = DBUtil.ExecuteDataSet(oSqlCommand, oConnection)
                ' Return first table
                If Not dsDataSet Is Nothing AndAlso dsDataSet.Tables.Count > 0 Then
                    dtDataTable = dsDataSet.Tables(0)
                End If
            Catch ex As Exception
                Throw
            End Try

            Return dtDataTable

        End Function

        Public Shared Function ExecuteDataSet(ByVal oSqlCommand As SqlCommand, ByVal oConnection As SqlConnection) As DataSet

            Dim oSqlDataAdapter As SqlDataAdapter = Nothing
            Dim dsDataSet As DataSet = Nothing

            Try
                dsDataSet = New DataSet

                ' With a Nothing command or connection nothing runs, and an empty DataSet with no
                ' tables is returned. ExecuteScalar and ExecuteDataTable turn that into Nothing.
                If Not oSqlCommand Is Nothing AndAlso _
                    Not oConnection Is Nothing Then

                    oSqlCommand.Connection = GetConnection(oConnection)

                    oSqlDataAdapter = New SqlDataAdapter(oSqlCommand)
                    ' Fill the DataSet from the database
                    oSqlDataAdapter.Fill(dsDataSet)
                End If
            Catch ex As Exception
                dsDataSet = Nothing
                Throw
            Finally
                ' Ensure data adapter is cleaned up properly
                If Not oSqlDataAdapter Is Nothing Then
                    oSqlDataAdapter.Dispose()
                    oSqlDataAdapter = Nothing
                End If
                ' Ensure command is cleaned up properly
                If Not oSqlCommand Is Nothing Then
                    ' The command is disposed on success and on failure. ExecuteScalar,
                    ' ExecuteDataTable and ExecuteDataSet therefore all consume the caller's
                    ' command, while ExecuteNonQuery leaves it usable. Clearing oSqlCommand only
                    ' affects this ByVal copy.
                    oSqlCommand.Dispose()
                    oSqlCommand = Nothing
                End If
            End Try

            Return dsDataSet

        End Function

#End Region

#Region "Data Transform Methods"

        ''' <summary>
        ''' Works in place: dsDataSet itself is renamed, relabelled and trimmed, and it is also the
        ''' return value. Returns Nothing without changing anything when dsDataSet is Nothing or
        ''' iOptionsTableIndex is out of range.
        ''' </summary>
        Public Shared Function TransformDataSet(ByVal dsDataSet As DataSet, Optional ByVal iOptionsTableIndex As Integer = 0, Optional ByVal bRemoveOptionsTable As Boolean = True) As DataSet

            Dim dsReturn As DataSet = Nothing
            Dim dtOptions As DataTable = Nothing
            Dim dvOptions As DataView = Nothing
            Dim sRowFilter As String = Nothing
            Dim dtOptionsFiltered As DataTable = Nothing

            Try
                If Not dsDataSet Is Nothing AndAlso _
                    0 <= iOptionsTableIndex AndAlso _
                    iOptionsTableIndex < dsDataSet.Tables.Count Then

                    dtOptions = dsDataSet.Tables(iOptionsTableIndex)

                    ' Rename the Dataset object.
                    If dtOptions.Columns.Contains("DataSetName") Then

                        sRowFilter = Constants.DataSetNameFilter

                        dvOptions = New DataView(dtOptions)
                        dvOptions.RowFilter = sRowFilter
                        dvOptions.Sort = Constants.DataSetNameFilterSort

                        dtOptionsFiltered = dvOptions.ToTable()

                        Dim objDataRow As DataRow
                        For Each objDataRow In dtOptionsFiltered.Rows
                            ' Every filtered row is applied in turn. After the ascending sort, the
                            ' last and alphabetically greatest DataSetName wins.
                            dsDataSet.DataSetName = CType(objDataRow.Item("DataSetName"), String)
                        Next

                        dvOptions.Dispose()
                        dtOptionsFiltered.Dispose()
                    End If

                    ' Rename the table objects without setting names in the stored procedure.
                    If dtOptions.Columns.Contains(Constants.TableID) AndAlso _
                        dtOptions.Columns.Contains(Constants.TableName) Then

                        sRowFilter = Constants.TableNameFilter
                        dvOptions = New DataView(dtOptions)
                        dvOptions.RowFilter = sRowFilter
                        dvOptions.Sort = Constants.TableNameFilterSort
                        dtOptionsFiltered = dvOptions.ToTable()

                        Dim objDataRow As DataRow
                        For Each objDataRow In dtOptionsFiltered.Rows
                            ' Avoids the possibility of the added option row throwing a null ref exception.
                            If 0 <= CType(objDataRow.Item(Constants.TableID), Integer) AndAlso _
                                CType(objDataRow.Item(Constants.TableID), Integer) < dsDataSet.Tables.Count Then
                                dsDataSet.Tables(CType(objDataRow.Item(Constants.TableID), Integer)).TableName = CType(objDataRow.Item(Constants.TableName), String)
                            End If
                        Next

                        dvOptions.Dispose()
                        dtOptionsFiltered.Dispose()

                    End If

                    ' Rename the column headers.
                    If dtOptions.Columns.Contains(Constants.TableID) AndAlso _
                        dtOptions.Columns.Contains("ColumnName") AndAlso _
                        dtOptions.Columns.Contains("ColumnCaption") Then

                        Dim i As Integer
                        For i = 0 To dsDataSet.Tables.Count - 1

                            ' For i = 2 the filter reads "TableID = 2 And ColumnName Is Not Null
                            ' And ...". Captions are matched to tables by index, so the renames
                            ' above do not affect this step.
                            sRowFilter = Constants.ColumnNameFilterPrefix & CType(i, String) & Constants.ColumnNameFilterSuffix
                            dvOptions = New DataView(dtOptions)
                            dvOptions.RowFilter = sRowFilter
                            dtOptionsFiltered = dvOptions.ToTable()

                            Dim objDataRow As DataRow
                            For Each objDataRow In dtOptionsFiltered.Rows
                                If dsDataSet.Tables(i).Columns.Contains(CType(objDataRow("ColumnName"), String)) Then
                                    ' Change the column's caption if it exists
                                    dsDataSet.Tables(i).Columns.Item(objDataRow("ColumnName")).Caption = objDataRow("ColumnCaption")
                                End If
                            Next

                            dvOptions.Dispose()
                            dtOptionsFiltered.Dispose()

                        Next i
                    End If

                    ' Now remove the option table if specified (generally yes)
                    If bRemoveOptionsTable AndAlso Not dtOptions Is Nothing Then
                        ' Removal comes after all three passes so TableIDs keep their meaning
                        ' while they are applied. Afterwards every table that followed the options
                        ' table moves down one index.
                        dsDataSet.Tables.Remove(dtOptions)
                    End If

                    dsReturn = dsDataSet
                    ' Clearing Namespace means XML written from this set carries no namespace.
                    dsReturn.Namespace = Nothing

                End If
            Catch ex As Exception
                dsReturn = Nothing
                Throw
            End Try

            Return dsReturn

        End Function

        Public Shared Sub SetColumnText(ByVal oDataGridView As System.Windows.Forms.DataGridView)

            If Not oDataGridView Is Nothing Then
                If Not oDataGridView.DataSource Is Nothing Then
                    ' DataSource is late-bound (Option Strict Off). It must expose Columns by
                    ' index with ColumnName and Caption, as a DataTable does, or the call fails at
                    ' run time. Only the first Min(grid, source) columns are visited; 5 grid
                    ' columns and 3 source columns give indexes 0 to 2.
                    Dim iMax As Integer = Math.Min(oDataGridView.Columns.Count - 1, (oDataGridView.DataSource.Columns.count - 1))
                    For iIndex As Integer = 0 To iMax Step 1
                        ' WARNING: Both Datasource and Grid must match columns in order for this to work.
                        If oDataGridView.DataSource.Columns(iIndex).columnname = oDataGridView.Columns(iIndex).Name Then
                            ' Merely set the caption for each column if it was configured in the OF.
                            oDataGridView.Columns(iIndex).HeaderText = oDataGridView.DataSource.Columns(iIndex).Caption
                        Else
                            ' Headers set before the mismatching index keep their new text.
                            Throw New Exception("Column names don't match in SetColumntext")
                        End If
                    Next iIndex
                End If
            End If

        End Sub

        Private Shared Sub SyncColumn(ByRef oTable As DataTable, ByVal sColumnName As String, ByVal sPropertyType As String)
            '**************************************************************************
            'Purpose: Adds a column to the oTable if it no longer exists
            '            in the table but exists in the configuration.
            'Arguments: oTable: DataTable to change
            Dim colNewColumn As DataColumn
            '**************************************************************************

            If Not oTable Is Nothing Then
                ' A column that already exists is kept as is, even when its type differs from
                ' sPropertyType. An unsupported type only throws when the column is missing.
                ' sPropertyType must not be Nothing. For example, "int32" gives an Int32 column
                ' defaulting to 0.
                If Not oTable.Columns.Contains(sColumnName) Then

                    colNewColumn = New DataColumn(sColumnName)
                    colNewColumn.ColumnMapping = MappingType.Element
                    Select Case sPropertyType.ToUpper()
                        Case "BOOLEAN", "SYSTEM.BOOLEAN"
                            colNewColumn.DataType = System.Type.GetType("System.Boolean", True, True)
                            colNewColumn.DefaultValue = False
                        Case "INTEGER", "INT32", "SYSTEM.INTEGER", "SYSTEM.INT32"
                            colNewColumn.DataType = System.Type.GetType("System.Int32", True, True)
                            colNewColumn.DefaultValue = 0
                        Case "STRING", "SYSTEM.STRING"
                            colNewColumn.DataType = System.Type.GetType("System.String", True, True)
                            colNewColumn.DefaultValue = Nothing
                        Case "DATE", "DATETIME", "SYSTEM.DATE", "SYSTEM.DATETIME"
                            colNewColumn.DataType = System.Type.GetType("System.DateTime", True, True)
                            colNewColumn.DefaultValue = Date.MinValue
                        Case "BYTE[]", "SYSTEM.BYTE[]"
                            colNewColumn.DataType = System.Type.GetType("System.Byte[]", True, True)
                            colNewColumn.DefaultValue = Nothing
                        Case Else
                            Throw New System.TypeLoadException("DBUtil currently does not support the column type: " & sPropertyType & " for property " & sColumnName & ".")
                    End Select
                    oTable.Columns.Add(colNewColumn)
                End If
            End If

        End Sub

        Public Shared Sub SyncWithFieldMapping(ByRef dsData As DataSet, ByVal tableName As String, ByVal FieldMappings As DRALENIA.BPDS.DataAccess.FieldMappings)

            Dim dtTemp As DataTable = Nothing
            Dim dtData As DataTable = Nothing
            Dim FieldMapping As FieldMapping
            Dim sKey As String

            Try
                ' If DataSource contains table add any missing columns. 
                ' If not, create a new table with the missing columns , and add it to the DataSet.
                ' If sourceQuery contains the tableName
                ' - add any missing columns to the datasort to ensure any changes to the order form
                '   are properly reflected in the application.
                If Not dsData Is Nothing Then
                    If dsData.Tables.Contains(tableName) Then
                        dtData = dsData.Tables(tableName)
                        dtTemp = New DataTable(tableName)
                    Else
                        dtTemp = New DataTable(tableName)
                    End If

                    ' FieldMappings must not be Nothing.
                    For Each sKey In FieldMappings.Keys

                        Fieldmapping = FieldMappings.Item(sKey)

                        Call SyncColumn(dtTemp, Fieldmapping.PropertyName, FieldMapping.PropertyType)

                        ' SyncColumn ignores a Nothing table, which covers a DataSet without
                        ' tableName. Columns added to an existing dtData are filled with their
                        ' default value in existing rows.
                        Call SyncColumn(dtData, Fieldmapping.PropertyName, FieldMapping.PropertyType)

                    Next
                    ' Add the non-duplicate columns back to the original table
                    ' (a raw table load to the control could be done
                    ' but this would clear the cache and cause unnecessary table loads so this is the compromise)
                    If Not dtData Is Nothing Then
                        ' Merge with Ignore copies dtData's rows into dtTemp, keeping only mapped
                        ' columns. dtData is then emptied and refilled from dtTemp. The same
                        ' DataTable object therefore ends up with exactly the mapped columns, in
                        ' FieldMappings key order, and unmapped columns and their values are
                        ' dropped. A dtData column whose type differs from its mapping makes Merge
                        ' fail on the DataType mismatch.
                        dtTemp.Merge(dtData, True, MissingSchemaAction.Ignore)
                        With dtData
                            .Rows.Clear()
                            .Columns.Clear()
                            .Merge(dtTemp, True, MissingSchemaAction.Add)
                        End With
                        dtTemp.Dispose()
                        dtTemp = Nothing
                    Else
                        dsData.Tables.Add(dtTemp)
                    End If
                End If
            Catch ex As Exception
                Throw
            End Try

        End Sub

        Public Shared Function CloneDataColumn(ByRef colToCopy As DataColumn) As DataColumn

            Dim colClone As DataColumn = Nothing
            Dim i As Integer

            Try
                If colToCopy Is Nothing Then
                    Return Nothing
                End If

                colClone = New DataColumn
                colClone.AllowDBNull = colToCopy.AllowDBNull
                colClone.AutoIncrement = colToCopy.AutoIncrement
                colClone.AutoIncrementSeed = colToCopy.AutoIncrementSeed
                colClone.AutoIncrementStep = colToCopy.AutoIncrementStep
                colClone.Caption = colToCopy.Caption
                colClone.ColumnMapping = colToCopy.ColumnMapping
                colClone.ColumnName = colToCopy.ColumnName
                ' DataType is assigned before DefaultValue so the default is checked against the
                ' final column type.
                colClone.DataType = colToCopy.DataType
                colClone.DateTimeMode = colToCopy.DateTimeMode
                colClone.DefaultValue = colToCopy.DefaultValue
                ' A copied Expression refers to other columns by name, so the clone can only join
                ' a table that has them.
                colClone.Expression = colToCopy.Expression
                colClone.MaxLength = colToCopy.MaxLength
                colClone.ReadOnly = colToCopy.ReadOnly
                colClone.Unique = colToCopy.Unique
                For i = 0 To colToCopy.ExtendedProperties.Count - 1
                    ' Keys and Values of one Hashtable enumerate in matching order, so element i
                    ' of each forms a pair. Each ElementAtOrDefault walks the sequence again,
                    ' making this quadratic in the count.
                    colClone.ExtendedProperties.Add(colToCopy.ExtendedProperties.Keys.Cast(Of Object)().ElementAtOrDefault(i), colToCopy.ExtendedProperties.Values.Cast(Of Object)().ElementAtOrDefault(i))
                Next
            Catch ex As Exception
                Throw
            End Try

            Return colClone

        End Function

        Public Shared Function SyncWithTypedDataSet(ByRef dsTemp As DataSet, ByRef dsTyped As DataSet, Optional ByVal iOptionsTableIndex As Object = Nothing) As DataSet

            Dim dsReturn As DataSet = Nothing
            Dim dtTemp As DataTable
            Dim dtTyped As DataTable
            Dim dcTyped As DataColumn
            Dim dcTemp As DataColumn
            Dim dcImage As DataColumn
            Dim dcImageRemoved As List(Of DataColumn)
            Dim dtTempTemp As DataTable
            Dim dtTypedTemp As DataTable
            Dim dcInvalid As DataColumn
            Dim dcImageCopy As DataColumn
            Dim i As Integer
            Dim j As Integer
            Dim dcColumnRemove As List(Of DataColumn)

            Try
                ' If either set is nothing, return nothing
                If dsTemp Is Nothing OrElse dsTyped Is Nothing Then
                    Return Nothing
                End If

                ' Build the return DS
                dsReturn = New DataSet(dsTyped.DataSetName)
                ' If the typed dataset has a matching table and column that the temp set does not, add it
                For Each dtTemp In dsTyped.Tables
                    ' Create the tables in the new dataset first to allow us to manipulate the data. 
                    dtTyped = New DataTable(dtTemp.TableName)
                    dsReturn.Tables.Add(dtTyped)
                    If dsTemp.Tables.Contains(dtTemp.TableName) Then
                        dtTempTemp = dsTemp.Tables.Item(dtTemp.TableName)
                        ' Move through the set adding removed columns.
                        ' Existing columns will be updated with the data merge in a following step.
                        For Each dcTyped In dtTemp.Columns
                            If Not dtTempTemp.Columns.Contains(dcTyped.ColumnName) Then
                                dtTempTemp.Columns.Add(CloneDataColumn(dcTyped))
                            End If
                        Next
                        ' Remove any columns that are not in the .table file
                        ' NOTE: This loses data if big fields are truncated by the current schema.
                        For Each dcTemp In dtTempTemp.Columns
                            If dtTemp.Columns.Contains(dcTemp.ColumnName) Then
                                dtTyped.Columns.Add(CloneDataColumn(dtTemp.Columns(dcTemp.ColumnName)))
                            Else
                                ' Moved into the inner loop as the clone fails if there is no matching column.
                                dtTyped.Columns.Add(CloneDataColumn(dcTemp))
                            End If
                        Next
                    Else
                        ' A typed table with no dsTemp counterpart is copied schema-only. It stays
                        ' empty, because the row transfer below needs a dsTemp table.
                        For Each dcTyped In dtTemp.Columns
                            ' Move through the set adding removed columns.
                            dtTyped.Columns.Add(CloneDataColumn(dcTyped))
                        Next dcTyped
                    End If
                Next dtTemp

                For Each dtTyped In dsReturn.Tables

                    dtTemp = dsTyped.Tables.Item(dtTyped.TableName)

                    If dsTemp.Tables.Contains(dtTyped.TableName) Then
                        dtTempTemp = dsTemp.Tables.Item(dtTyped.TableName)
                    Else
                        dtTempTemp = Nothing
                    End If

                    dcColumnRemove = New List(Of DataColumn)

                    ' This is the possibly the only good solution to remove all of the data from temp 
                    ' file in a table that has changed colunms into a byte array that must be stored as
                    ' a string in a dataset. There is no intrinsic conversion if the image does not come
                    ' from a sql server image field.
                    If Not dtTempTemp Is Nothing Then
                        dcImageRemoved = New List(Of DataColumn)
                        For Each dcTemp In dtTyped.Columns
                            ' Build a list of columns in the .table file that are type byte array.
                            If dcTemp.DataType Is GetType(Byte()) Then
                                If dtTempTemp.Columns.Contains(dcTemp.ColumnName) AndAlso _
                                     dtTempTemp.Columns.Item(dcTemp.ColumnName).DataType Is GetType(String) Then
                                    dcImageRemoved.Add(dcTemp)
                                End If
                            End If
                        Next dcTemp
                        ' Save the byte array columns to build the dataset but remove them from the typed
                        ' table to bring in the rows in the temp table as they would be rejected outright.
                        For Each dcImage In dcImageRemoved
                            dtTyped.Columns.Remove(dcImage)
                        Next
                        ' We now have no columns and no rows in a table that matches an altered image
                        ' field. We must rebuild the row objects first. First by logical merging the tables. 
                        dtTyped.Merge(dtTempTemp, True, MissingSchemaAction.Ignore)
                        ' Add the byte array columns back in.
                        For Each dcImageCopy In dcImageRemoved
                            ' Re-adding moves each converted Byte() column to the end of the
                            ' table, so its ordinal no longer follows dsTemp's column order.
                            dtTyped.Columns.Add(dcImageCopy)
                        Next
                        ' Next transfer the string to the byte array only in tables with a byte array field
                        ' changed to a string in the .table file.
                        If dcImageRemoved.Count > 0 Then
                            ' loop through each row and convert the string back into a byte array
                            ' before the table is passed to the UI tier where the byte array is 
                            ' stored in the local database.
                            For i = 0 To dtTempTemp.Rows.Count - 1
                                For Each dcImage In dcImageRemoved
                                    ' Rows are matched by position. Merge appended dtTempTemp's
                                    ' rows, in order, to a table that started empty and has no
                                    ' key, so row i here is row i of the source. Each cell must
                                    ' hold Base64 text; for example "AQID" becomes bytes 1, 2, 3.
                                    ' A null cell or non-Base64 text throws and aborts the whole
                                    ' sync.
                                    dtTyped.Rows(i)(dcImage.ColumnName) = Convert.FromBase64String(CType(dtTempTemp.Rows(i)(dcImage.ColumnName), String))
                                Next dcImage
                            Next
                        End If
                        dcImageRemoved.Clear()
                        ' This empties the caller's dsTemp table, whose schema was also extended
                        ' in the first pass. dsTemp is consumed by this call and should not be
                        ' read afterwards.
                        dtTempTemp.Rows.Clear()
                    End If

                    ' Remove any columns that are not in the .table file
                    For Each dcInvalid In dtTyped.Columns
                        If Not dtTemp.Columns.Contains(dcInvalid.ColumnName) Then
                            dcColumnRemove.Add(dcInvalid)
                        End If
                    Next

                    For j = 0 To dcColumnRemove.Count - 1
                        dtTyped.Columns.Remove(dcColumnRemove.Item(j))
                    Next

                Next dtTyped

                ' Deal with the options table if necessary.
                If Not iOptionsTableIndex Is Nothing AndAlso _
                    IsNumeric(iOptionsTableIndex) Then

                    ' Remove all tables in the temp set with no table name
                    ' - this eliminates duplicated tables that were already renamed in the typed set
                    '   and deletes the options table if it was lost
                    ' - it also eliminates any columns that existed in the temp set but not the typed set
                    '   allowing tables to be truncated in the typed set but keeping the data in the temp set

                    ' Create a non-copy dictionary of the current tables
                    Dim dTables As Dictionary(Of String, DataTable)
                    ' The tables are collected before removal. A DataTable can belong to only one
                    ' DataSet, so each must leave dsReturn before it can be added back at its new
                    ' position.
                    dTables = New Dictionary(Of String, DataTable)
                    For Each dtTyped In dsReturn.Tables
                        dTables.Add(dtTyped.TableName, dtTyped)
                    Next
                    ' Cycle through by key name, removing the orig non-copy objects
                    ' then adding the options table in the proper position
                    For Each sTable As String In dTables.Keys
                        dsReturn.Tables.Remove(dTables(sTable))
                    Next
                    ' Rebuild the expected tables
                    dtTempTemp = Nothing
                    Dim dvOptions As DataView = New DataView()
                    Try
                        With dvOptions
                            ' iOptionsTableIndex is an Object, so Tables(...) binds at run time on
                            ' the actual type. An Integer selects by position, but a numeric
                            ' String such as "0" passes IsNumeric and then looks the table up by
                            ' name. Pass an Integer.
                            .Table = dsTemp.Tables(iOptionsTableIndex)
                            .RowFilter = Constants.TableNameFilter
                            .Sort = Constants.TableNameFilterSort
                            dtTempTemp = .ToTable()
                        End With
                    Finally
                        If Not dvOptions Is Nothing Then
                            CType(dvOptions, IDisposable).Dispose()
                        End If
                    End Try

                    ' Rename the table objects without setting names in the stored procedure.
                    If Not dtTempTemp Is Nothing AndAlso dtTempTemp.Rows.Count > 0 Then
                        i = 0
                        Dim objDataRow As DataRow
                        ' Tables are rebuilt in TableID order and the gaps are filled. With the
                        ' options table at index 0 and rows (1, Orders) and (3, Lines), the result
                        ' is: a copy of the options table, Orders, an unnamed empty table, Lines.
                        ' Typed tables that no row names are dropped. An options index past the
                        ' last TableID is never re-added.
                        For Each objDataRow In dtTempTemp.Rows
                            ' Create empty tables to ensure all other tables are at the expected index
                            While i < CType(objDataRow.Item(Constants.TableID), Integer)
                                ' Note: option table in the wrong index could generate only a single null object
                                If i = iOptionsTableIndex Then
                                    ' If the options table must be replaced by an empty table, replace that table too.
                                    dsReturn.Tables.Add(dsTemp.Tables(iOptionsTableIndex).Copy())
                                Else
                                    dsReturn.Tables.Add(New DataTable)
                                End If
                                i += 1
                            End While
                            ' If the options table is missing from the temptyped ds, add it in the correct spot
                            If i = iOptionsTableIndex Then
                                dsReturn.Tables.Add(dsTemp.Tables(iOptionsTableIndex).Copy())
                            Else
                                ' Add back the typed table, or default to an empty if it does not exist 
                                If dTables.ContainsKey(CType(objDataRow.Item(Constants.TableName), String)) Then
                                    dsReturn.Tables.Add(dTables(CType(objDataRow.Item(Constants.TableName), String)))
                                Else
                                    dsReturn.Tables.Add(New DataTable(CType(objDataRow.Item(Constants.TableName), String)))
                                End If
                            End If
                            ' Increment the tracking index
                            i += 1
                        Next
                    End If
                    dTables.Clear()
                End If
            Catch ex As Exception
                Throw
            End Try

            Return dsReturn

        End Function

        Public Shared Function GetColumnsForSelect(ByVal FieldMappings As FieldMappings, Optional ByVal ExcludeColumns As String = "") As String

            ' Stays Nothing, not an empty string, when FieldMappings is Nothing or no column
            ' qualifies.
            Dim sReturn As String = Nothing
            Dim FieldMapping As FieldMapping = Nothing
            Dim i As Integer

            If Not FieldMappings Is Nothing Then
                For i = 0 To FieldMappings.Count - 1
                    FieldMapping = FieldMappings.Item(i)
                    If Not FieldMapping.PropertyName Is Nothing AndAlso _
                        Not FieldMapping.ColumnName Is Nothing AndAlso _
                        Not Split(ExcludeColumns, ",").Any(Function(s As String) s.Trim() = FieldMapping.ColumnName) Then
                        If sReturn Is Nothing Then
                            sReturn = "[" & FieldMapping.PropertyName & _
                                "] = [" & FieldMappings.TableName & "].[" & _
                                FieldMapping.ColumnName & "]"
                        Else
                            ' Items are joined with a comma, a line break and two tabs. For
                            ' example: "[Total] = [Orders].[TOTAL_AMT]".
                            sReturn = sReturn & "," & vbCrLf & vbTab & vbTab & "[" & FieldMapping.PropertyName & _
                                "] = [" & FieldMappings.TableName & "].[" & FieldMapping.ColumnName & "]"
                        End If
                    Else
                        ' Do nothing; intentionally skip the empty column.
                    End If
                Next
            End If

            Return sReturn

        End Function

        ''' <summary>
        ''' XmlColumnList gives "Name", XmlColumnListForSelect gives "Name = [Table].[COLUMN]", and
        ''' XmlColumnDeclaration gives "Name SQLTYPE".
        ''' </summary>
        Private Enum XmlColumnTranslationModeEnum
            XmlColumnList
            XmlColumnListForSelect
            XmlColumnDeclaration
        End Enum

        Private Shared Function GetXmlSqlType(ByVal FieldMapping As FieldMapping) As String

            Dim sFieldType As String = String.Empty & If(FieldMapping Is Nothing, String.Empty, FieldMapping.PropertyType)

            Select Case sFieldType.ToUpper()
                Case "BOOLEAN", "SYSTEM.BOOLEAN"
                    Return "BIT"
                Case "BYTE", "INT8", "SYSTEM.BYTE", "SYSTEM.INT8"
                    Return "TINYINT"
                Case "SHORT", "INT16", "SYSTEM.SHORT", "SYSTEM.INT16"
                    Return "SMALLINT"
                Case "INTEGER", "INT32", "SYSTEM.INTEGER", "SYSTEM.INT32"
                    Return "INT"
                Case "LONG", "INT64", "SYSTEM.LONG", "SYSTEM.INT64"
                    Return "BIGINT"
                Case "SINGLE", "SYSTEM.SINGLE"
                    Return "REAL"
                Case "DOUBLE", "SYSTEM.DOUBLE"
                    Return "FLOAT"
                Case "DECIMAL", "SYSTEM.DECIMAL"
                    Return "DECIMAL"
                Case "STRING", "SYSTEM.STRING"
                    ' A Length of 50 gives VARCHAR(50); a Length of 0 or less gives VARCHAR(MAX).
                    ' VARBINARY below follows the same rule.
                    Return "VARCHAR(" & If(FieldMapping.Length > 0, CStr(FieldMapping.Length), "MAX") & ")"
                Case "DATE", "DATETIME", "SYSTEM.DATE", "SYSTEM.DATETIME"
                    Return "DATETIME"
                Case "BYTE[]", "SYSTEM.BYTE[]"
                    Return "VARBINARY(" & If(FieldMapping.Length > 0, CStr(FieldMapping.Length), "MAX") & ")"
                Case Else
                    Throw New System.TypeLoadException("Unable to convert " & sFieldType & " for property " & FieldMapping.PropertyName & " to an xml sql type.")
            End Select

        End Function

        Private Shared Function GenerateXmlColumnTranslation(ByVal TableName As String, ByVal TranslationMode As XmlColumnTranslationModeEnum, ByVal BusinessObjectType As Type, ByVal FieldMapping As FieldMapping, ByVal ColumnsToInclude As List(Of String), ByVal ColumnsToExclude As List(Of String)) As String

            If Not String.IsNullOrEmpty(FieldMapping.PropertyName) AndAlso _
                Not String.IsNullOrEmpty(FieldMapping.ColumnName) Then
                ' The property lookup ignores case, but the output uses pi.Name, the declared
                ' casing.
                Dim pi As PropertyInfo = BusinessObjectType.GetProperty(FieldMapping.PropertyName, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.GetProperty)
                If Not pi Is Nothing Then

                    Dim bPass As Boolean
                    ' The include and exclude lists are compared with the upper-cased column name,
                    ' so they must hold upper-case entries. A column on both lists is excluded.
                    Dim sColumnName As String = FieldMapping.ColumnName.ToUpper()

                    ' Add the column if (no filters exist OR (the column is included AND there are no excluded columns in scope))
                    bPass = True ' Unless otherwise specified below.

                    ' If any columns are specified, the current column must be a given column to pass
                    If ColumnsToInclude.Count > 0 AndAlso _
                        Not ColumnsToInclude.Contains(sColumnName) Then
                        bPass = False
                    End If

                    ' If any columns are excluded, the current column must not be an excluded column to pass
                    If ColumnsToExclude.Count > 0 AndAlso _
                        ColumnsToExclude.Contains(sColumnName) Then
                        bPass = False
                    End If

                    ' If the column should be passed, add
                    If bPass Then

                        Select Case TranslationMode

                            Case XmlColumnTranslationModeEnum.XmlColumnList
                                Return pi.Name

                            Case XmlColumnTranslationModeEnum.XmlColumnListForSelect
                                ' Default should be Tablename as dataentityUtil provides alias.
                                Return pi.Name & " = " & _
                                    "[" & TableName & "]." & _
                                    "[" & sColumnName & "]"

                            Case XmlColumnTranslationModeEnum.XmlColumnDeclaration
                                Return pi.Name & " " & GetXmlSqlType(FieldMapping)

                            Case Else
                                Throw New NotSupportedException("Unable to process XmlTranslationMode = " & If(System.Enum.IsDefined(GetType(XmlColumnTranslationModeEnum), TranslationMode), System.Enum.GetName(GetType(XmlColumnTranslationModeEnum), TranslationMode), CStr(CType(TranslationMode, Integer))) & ".")

                        End Select

                    End If

                Else
                    ' A mapping whose property is absent on the type fails the whole list rather
                    ' than being skipped.
                    Throw New MissingMemberException("Unable to find get property " & FieldMapping.PropertyName & " for type " & BusinessObjectType.Name & ".")
                End If

            End If
            Return String.Empty

        End Function

        Private Shared Function GetXmlTranslationColumns(ByVal TranslationMode As XmlColumnTranslationModeEnum, ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing, Optional ByVal ColumnsToInclude As String = "", Optional ByVal ColumnsToExclude As String = "") As String

            Dim SelectColumns As String

            Dim lstColumns2Include As List(Of String) = Utilities.BuildStringList(Split((String.Empty & ColumnsToInclude).ToUpper(), ","))
            Dim lstColumns2Exclude As List(Of String) = Utilities.BuildStringList(Split((String.Empty & ColumnsToExclude).ToUpper(), ","))

            SelectColumns = String.Empty
            If Not BusinessObjectType Is Nothing AndAlso Mapping Is Nothing Then
                ' BusinessObjectType needs a public parameterless constructor and must produce a
                ' BusinessObject.
                Dim objBusinessObject As BusinessObject = Activator.CreateInstance(BusinessObjectType)
                If Not objBusinessObject.FieldMappings Is Nothing Then
                    Mapping = objBusinessObject.FieldMappings
                End If
            End If

            If Not BusinessObjectType Is Nothing AndAlso Not Mapping Is Nothing AndAlso _
                Not String.IsNullOrEmpty(Mapping.TableName) Then

                Dim lstTranslations As List(Of String) = New List(Of String)

                ' If the list includes special columns, ensure there are enough positions in the list 
                ' (these positions will be filled by columns from the column list).
                If lstColumns2Include.Count > 0 Then
                    ' One empty slot per included column. Each translation is placed at its
                    ' column's position in the include list, so the output follows the include
                    ' order; "B,A" yields B then A. Slots never filled are skipped when joining.
                    Dim arrTranslations As Array = Array.CreateInstance(GetType(String), lstColumns2Include.Count)
                    lstTranslations.AddRange(CType(arrTranslations, IEnumerable(Of String)))
                End If

                For i As Integer = 0 To Mapping.Count - 1

                    Dim Translation As FieldMapping = Mapping.Item(i)

                    If Not String.IsNullOrEmpty(Translation.PropertyName) AndAlso _
                        Not String.IsNullOrEmpty(Translation.ColumnName) Then

                        Dim sTranslation As String = GenerateXmlColumnTranslation(Mapping.TableName, TranslationMode, BusinessObjectType, Translation, lstColumns2Include, lstColumns2Exclude)
                        If Not String.IsNullOrEmpty(sTranslation) Then

                            If lstColumns2Include.Count > 0 Then

                                ' If a column list is provided, insert the column in the appropriate position
                                Dim iPosition As Integer = lstColumns2Include.IndexOf(Translation.ColumnName.ToUpper())
                                If 0 <= iPosition AndAlso _
                                    iPosition < lstTranslations.Count Then
                                    lstTranslations(iPosition) = sTranslation
                                End If

                            Else
                                ' If no column list was provided add results in order
                                lstTranslations.Add(sTranslation)
                            End If

                        End If
                    End If

                Next

                For Each Item As String In lstTranslations
                    If Not String.IsNullOrEmpty(Item) Then
                        If SelectColumns.Length > 0 Then
                            SelectColumns &= ", "
                        End If
                        SelectColumns &= Item
                    End If
                Next Item

            End If

            Return SelectColumns

        End Function

        Public Shared Function GetXmlColumnList(ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing, Optional ByVal ColumnsToInclude As String = "", Optional ByVal ColumnsToExclude As String = "") As String

            Return GetXmlTranslationColumns(XmlColumnTranslationModeEnum.XmlColumnList, BusinessObjectType, Mapping, ColumnsToInclude, ColumnsToExclude)

        End Function

        Public Shared Function GetXmlColumnTypes(ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing, Optional ByVal ColumnsToInclude As String = "", Optional ByVal ColumnsToExclude As String = "") As String

            Return GetXmlTranslationColumns(XmlColumnTranslationModeEnum.XmlColumnDeclaration, BusinessObjectType, Mapping, ColumnsToInclude, ColumnsToExclude)

        End Function

        Public Shared Function GetXmlSelectColumns(ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing, Optional ByVal ColumnsToInclude As String = "", Optional ByVal ColumnsToExclude As String = "") As String

            Return GetXmlTranslationColumns(XmlColumnTranslationModeEnum.XmlColumnListForSelect, BusinessObjectType, Mapping, ColumnsToInclude, ColumnsToExclude)

        End Function

        Public Shared Sub Rollback(ByVal DBHelper As DBHelper)
            If Not DBHelper Is Nothing AndAlso DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
        End Sub

        Public Shared Sub Close(ByVal DBHelper As DBHelper)
            ' Close does nothing while inTransaction is True or the connection is not Open. After
            ' a failure, call Rollback first.
            If Not DBHelper Is Nothing AndAlso Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Sub

        ''' <summary>
        ''' The row is created but not added to DataTable; the caller adds it. DataTable must not be
        ''' Nothing when Item is set. A table with no columns gives Nothing.
        ''' </summary>
        Public Shared Function toXmlDataRow(ByVal Item As BusinessObject, ByVal DataTable As DataTable, Optional ByVal bUpdateSchema As Boolean = False) As DataRow

            Dim drReturn As DataRow = Nothing

            If Not Item Is Nothing Then
                Dim objType As Type = Item.GetType()

                ' Portion of the function that should only run if the row may need a new column.
                If bUpdateSchema AndAlso Not DataTable Is Nothing Then

                    ' Add columns to the list dynamically per business object
                    Dim boNew As BusinessObject = Activator.CreateInstance(Item.GetType())
                    Dim fmRet As FieldMappings = boNew.FieldMappings
                    Dim fmMap As FieldMapping
                    Dim i As Integer

                    For i = 0 To fmRet.Count - 1
                        ' Iterate through the column list and add them to the table's schema if they are allowable data types.
                        fmMap = fmRet.Item(i)
                        Dim propInfo As PropertyInfo = objType.GetProperty(fmMap.PropertyName, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.SetProperty Or BindingFlags.Public)
                        ' Note: xml table adds may miss the first row based on order but will self-correct on pass 2.
                        If Not propInfo Is Nothing AndAlso _
                            Not DataTable.Columns.Contains(propInfo.Name) AndAlso _
                            ObjectTranslator.IsScalarType(propInfo.PropertyType()) Then
                            Dim dcColumn As DataColumn = New DataColumn(propInfo.Name, propInfo.PropertyType())
                            Select Case propInfo.PropertyType().Name.ToUpper()
                                Case "DATE", "DATETIME", "STRING"
                                    dcColumn.AllowDBNull = True
                            End Select
                            DataTable.Columns.Add(dcColumn)
                        End If
                    Next
                End If

                If DataTable.Columns.Count > 0 Then

                    drReturn = DataTable.NewRow()

                    Dim objDataColumn As DataColumn
                    Dim objProperty As PropertyInfo
                    Dim objValue As Object
                    For Each objDataColumn In DataTable.Columns
                        objProperty = objType.GetProperty(objDataColumn.ColumnName, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.SetProperty Or BindingFlags.Public)
                        If Not objProperty Is Nothing Then
                            ' A Nothing property value bound for a value-type column makes
                            ' ChangeType throw. Columns without a matching property keep their
                            ' default.
                            objValue = Convert.ChangeType(CType(objProperty.GetValue(Item, Nothing), Object), objDataColumn.DataType())
                            ' Customizations for particular data types
                            If TypeOf objValue Is Date AndAlso _
                                Date.Compare(CDate(objValue), Date.MinValue) = 0 Then
                                drReturn(objDataColumn.ColumnName) = DBNull.Value
                            ElseIf TypeOf objValue Is String AndAlso _
                                String.IsNullOrEmpty(CType(objValue, String)) Then
                                drReturn(objDataColumn.ColumnName) = DBNull.Value
                            Else
                                drReturn(objDataColumn.ColumnName) = CType(objValue, Object)
                            End If
                        End If
                    Next
                End If

            End If

            Return drReturn

        End Function

        Public Shared Function toXmlDataTable(ByVal Items As BusinessObjectCollection, Optional ByVal TableName As String = Nothing) As DataTable

            Dim objReturn As DataTable = Nothing

            If String.IsNullOrEmpty(TableName) Then
                objReturn = New DataTable()
            Else
                objReturn = New DataTable(TableName)
            End If

            ' Nothing or an empty collection gives a table with no columns and no rows.
            If Not Items Is Nothing AndAlso Items.Count > 0 Then

                Dim i As Integer
                Dim boCurrent As BusinessObject
                Dim drNew As DataRow

                For i = 0 To Items.Count - 1
                    boCurrent = CType(Items.Item(i), BusinessObject)
                    ' Only the first item updates the schema. Properties that later items of other
                    ' types add do not become columns.
                    drNew = toXmlDataRow(boCurrent, objReturn, i = 0)
                    If Not drNew Is Nothing Then
                        objReturn.Rows.Add(drNew)
                    End If
                Next

            End If

            Return objReturn

        End Function

        Public Shared Sub SetOrdinals(ByVal dsData As DataSet, ByVal ParamArray ColumnNames() As String)

            ' Sets the ordinal of each column in the specified order for the applicable table in the set 
            If Not dsData Is Nothing AndAlso dsData.Tables.Count > 0 Then
                SetOrdinals(dsData.Tables(0), ColumnNames)
            End If

        End Sub

        ''' <summary>
        ''' Listed columns move to the front in the given order. Every other column is then removed,
        ''' and names not found are ignored. Columns A, B, C, D with ("C", "A") become C, A. An
        ''' empty list changes nothing. The DataSet overload touches only Tables(0).
        ''' </summary>
        Public Shared Sub SetOrdinals(ByVal dtData As DataTable, ByVal ParamArray ColumnNames() As String)

            ' Sets the ordinal of each column in the specified order for the applicable table
            If Not ColumnNames Is Nothing AndAlso ColumnNames.Count > 0 Then
                Dim j As Integer = 0
                Dim i As Integer
                For i = 0 To ColumnNames.Count - 1
                    If dtData.Columns.Contains(ColumnNames(i)) Then
                        dtData.Columns(ColumnNames(i)).SetOrdinal(j)
                        j += 1
                    End If
                Next
                ' Remove all columns not specified by the user from the dataset.
                Dim k As Integer
                Dim exists As Boolean
                ' Walking backwards keeps RemoveAt from shifting columns not yet visited.
                For i = dtData.Columns.Count - 1 To 0 Step -1
                    ' exists stays True when the column is absent from ColumnNames, which marks it
                    ' for removal. The match ignores case.
                    exists = True
                    For k = 0 To ColumnNames.Count - 1
                        If ColumnNames(k).ToUpper() = dtData.Columns(i).ColumnName.ToUpper() Then
                            exists = False
                            Exit For
                        End If
                    Next
                    If exists Then
                        dtData.Columns.RemoveAt(i)
                    End If
                Next i
            End If

        End Sub
#End Region

#Region "Utilities"

        Public Shared Sub MoveTable(ByVal dsSource As DataSet, ByVal dsDestination As DataSet, ByVal TableIndex As Integer)
            ' Do not return DataTable; bad encapsulation


            If Not dsSource Is Nothing AndAlso _
                Not dsDestination Is Nothing AndAlso _
                0 <= TableIndex AndAlso _
                TableIndex < dsSource.Tables.Count Then
                Dim dtTable As DataTable = dsSource.Tables(TableIndex)
                ' A DataTable can belong to only one DataSet, so it is removed before it is added.
                ' Its name must be free in dsDestination.
                dsSource.Tables.Remove(dtTable)
                dsDestination.Tables.Add(dtTable)
            End If

        End Sub

        Public Shared Sub MoveTables(ByVal dsSource As DataSet, ByVal dsDestination As DataSet)

            If Not dsSource Is Nothing AndAlso _
                Not dsDestination Is Nothing Then
                ' Always moving index 0 keeps source order. An empty source does nothing, since
                ' MoveTable ignores an out-of-range index.
                Do
                    MoveTable(dsSource, dsDestination, 0)
                Loop While dsSource.Tables.Count > 0
            End If

        End Sub

        Public Shared Function BuildSQLLogStringFromCmd(ByVal pcmd As SqlCommand) As String

            Dim sBuff As String
            'Recreate the LogCommand string WITHOUT the security password info.
            sBuff = vbCrLf
            sBuff = sBuff & "--COMMAND TEXT:" & vbCrLf & pcmd.CommandText & vbCrLf
            sBuff = sBuff & "--PARAMETERS:" & vbCrLf
            'Add in the values for the IN and OUT params only.
            Dim param As SqlParameter
            ' Every parameter is listed whatever its Direction. Nothing and DBNull values print
            ' nothing after "=".
            For Each param In pcmd.Parameters
                sBuff = sBuff & "  " & param.ParameterName & "=" & Convert.ToString(param.Value) & vbCrLf
            Next

            Return sBuff

        End Function

#End Region

    End Class
End Namespace
