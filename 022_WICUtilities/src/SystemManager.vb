Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Utilities.Mapping
Imports WIC.Security.Mapping
Imports System.Xml
Imports Wic.Security


''' <summary>
''' Every instance method works through the DBHelper member and its one DatabaseConnection, so calls
''' made on the same instance share that connection and its transaction state.
''' </summary>
Public Class SystemManager
    Inherits BusinessManagerBase

#Region " Private Declarations "

    ''' <summary>
    ''' Element names for the XML that GetReportDefinition builds: Root_Element holds Data, which
    ''' holds one Columns element of Column entries and one Rows element of Row entries, each Row
    ''' holding one Cell per report column in column order.
    ''' </summary>
    Private Const RootElementName = "Root_Element"
    Private Const DataElementName = "Data"
    Private Const ColumnsElementName = "Columns"
    Private Const RowsElementName = "Rows"
    Private Const SingleRowElementName = "Row"
    Private Const CellElementName = "Cell"
    Private Const ColumnElementName = "Column"
    ''' <summary>
    ''' Attribute names written on each Column element; width is capped by the 180-character budget
    ''' in GetReportDefinition, and align is written as left for every column.
    ''' </summary>
    Private Const ColumnAttributeWidth = "width"
    Private Const ColumnAttributeDataType = "datatype"
    Private Const ColumnAttributeLength = "length"
    Private Const ColumnAttributeHeading = "colname"
    Private Const AlignmentAttributeName = "align"
    ''' <summary>
    ''' Besides naming the table attribute on report columns, this constant is what
    ''' GetDatabaseVersionTable assigns as its result table name, because that method has no
    ''' parameter or local that shadows it.
    ''' </summary>
    Private Const TableName = "tablename"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Overrides the base-class hook with an empty body, so no validation runs for this manager.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' Returns the staff members for one agency and service site, or every staff member when either
    ''' id is empty. In VB string comparison Nothing equals the empty string, so a Nothing id also
    ''' leads to the unfiltered search.
    ''' </summary>
    Public Function GetClinicStaffMembers(ByVal agencyId As String, ByVal serviceSiteId As String) As StaffMembers
        Dim staffMember As StaffMembers = New StaffMembers
        Dim filters As Filters = New Filters()

        Try
            Dim staffMembers As StaffMembers = New StaffMembers

            ' And evaluates both sides, and both filters are added only together, so an agency id
            ' given without a site id is not used as a filter at all.
            If agencyId <> "" And serviceSiteId <> "" Then
                filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, serviceSiteId))
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
                DBHelper.Search(StaffMemberMapping.GetMappings, staffMember, filters)
            Else
                DBHelper.Search(StaffMemberMapping.GetMappings, staffMember)
            End If

            ' Returning inside Try still runs the Finally block before control leaves, so the
            ' connection check happens after the result has been built.
            Return staffMember
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            ' Closing is skipped while a transaction is active so that a caller's BeginTrans block
            ' keeps its connection open across calls; the same guard ends almost every method in
            ' this class.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Converts a jagged string array into typed SqlParameters and runs the named stored procedure.
    ''' Each inner array must have four entries: index 0 the parameter name, index 1 the SqlDbType
    ''' as its numeric value in text, index 2 the size, which is read only for Char, VarChar and
    ''' NVarChar, and index 3 the value.
    ''' </summary>
    Public Function GetSprocDataSet(ByVal sprocName As String, ByVal sqlParmArr As String()()) As DataSet

        Dim sqlParms As New List(Of SqlClient.SqlParameter)       'Define a List of Sql Paramaters

        'Create a paramater for each of the values in the incoming sqlParmArr array.  The values in this array will be just 3 
        'values for each paramater, Name, Type, Size.  These values will be used to create SqlParameters that can be passed to 
        'GetStoredProcedureDataSet.  For any text base column the value will come in as a string and will need to be converted 
        'to string for the SqlParameter object.  For date Fields the value will come in as a string in the form "mm/dd/yyyy" and  
        'will need to be converted to a Date for the SqlParameter.
        For Each sqlParm As String() In sqlParmArr
            ' CType from String to an enum goes through the integer conversion, so the type must
            ' arrive as a number: {"@Count", "8", "", "5"} gives an Int parameter with value 5,
            ' and its empty size entry is never read.
            Dim sType As SqlDbType = CType(sqlParm(1), SqlDbType)
            Dim sqlParm2 As New SqlClient.SqlParameter(sqlParm(0), sType)

            ' Only the six listed types receive a Value here; a parameter of any other type is
            ' still added to the list, with no value assigned in this loop.
            Select Case sType

                Case SqlDbType.BigInt
                    sqlParm2.Value = CLng(sqlParm(3))
                Case SqlDbType.Bit
                    sqlParm2.Value = CBool(sqlParm(3))
                Case SqlDbType.Char, SqlDbType.VarChar, SqlDbType.NVarChar
                    sqlParm2.Size = CInt(sqlParm(2))
                    ' A Nothing value is sent as an empty string, not as DBNull, so the procedure
                    ' sees '' for a missing text argument.
                    sqlParm2.Value = CStr(IIf(sqlParm(3) Is Nothing, String.Empty, sqlParm(3)))
                Case SqlDbType.Date
                    ' CDate parses with the current culture's rules, so the text must be in a form
                    ' that culture accepts.
                    sqlParm2.Value = CDate(sqlParm(3))
                Case SqlDbType.Int
                    sqlParm2.Value = CInt(sqlParm(3))
                Case SqlDbType.TinyInt
                    sqlParm2.Value = CByte(sqlParm(3))
            End Select

            sqlParms.Add(sqlParm2)
        Next

        ' Assigning to the function name sets the return value; the DataSet holds one table per
        ' result set the procedure returns.
        GetSprocDataSet = GetStoredProcedureDataSet(sprocName, sqlParms.ToArray())

    End Function

    ''' <summary>
    ''' Shared entry point for callers that already hold SqlParameter objects; it creates a
    ''' short-lived SystemManager only to reach the private GetStoredProcedureDataSet with that
    ''' instance's DBHelper.
    ''' </summary>
    Public Shared Function GetSprocDataSet(ByVal sprocName As String, ByVal parameters As SqlClient.SqlParameter()) As DataSet

        Dim systemManager As New SystemManager
        ' The connection used is the one owned by the temporary instance, and that instance's own
        ' Finally logic closes it.
        Return systemManager.GetStoredProcedureDataSet(sprocName, parameters)

    End Function

    ''' <summary>
    ''' Loads the rows the SQL returns into a table of dsReferenceData (the Web* reference classes).
    ''' </summary>
    Friend Shared Sub LoadReferenceTable(ByVal table As DataTable, ByVal sql As String)
        ' A new instance supplies the DBHelper, so this shared method needs no caller instance and
        ' touches no other instance's connection.
        Dim systemManager As New SystemManager
        Try
            ' Only the first table of the result is used; it is read back through a
            ' DataTableReader so table.Load merges rows into the caller's typed table, matching
            ' columns by name.
            table.Load(systemManager.DBHelper.ExecuteDataSet(sql).Tables(0).CreateDataReader())
        Finally
            If Not systemManager.DBHelper.inTransaction AndAlso systemManager.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                systemManager.DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs the procedure on DBHelper's connection, which must be a SqlConnection for the cast to
    ''' succeed, and fills every result set into a new DataSet.
    ''' </summary>
    Private Function GetStoredProcedureDataSet(ByVal sprocName As String, ByVal parameters As SqlClient.SqlParameter()) As DataSet
        Dim retDS As New DataSet
        Try
            Dim sqlCommand As New SqlClient.SqlCommand(sprocName, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
            sqlCommand.CommandType = CommandType.StoredProcedure
            ' Six hundred seconds, ten minutes, replaces the thirty-second default command timeout
            ' for these procedures.
            sqlCommand.CommandTimeout = 600
            'Added parameters to the Sql Command object for the Stored Procedure.
            For Each parm As SqlClient.SqlParameter In parameters
                ' A SqlParameter can belong to only one command's parameter collection, so the
                ' same parameter objects cannot be passed to this method a second time; that Add
                ' would throw.
                sqlCommand.Parameters.Add(parm)
            Next
            Dim sqlDa As New SqlClient.SqlDataAdapter(sqlCommand)
            ' Fill opens a closed connection itself and closes it again afterwards; a connection
            ' that was already open stays open, which the Finally block then handles.
            sqlDa.Fill(retDS)
        Catch
            'Use a generic Try Catch so any error messsages will show up in core files.
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return retDS
    End Function

    ''' <summary>
    ''' Sets the key on a new UserProfile and lets DBHelper.Load fill the remaining fields from the
    ''' mapped row; what happens when no row matches is decided by DBHelper.
    ''' </summary>
    Public Function GetUserProfile(ByVal userId As String) As UserProfile
        Dim userProfile As UserProfile = New UserProfile

        Try
            userProfile.UserId = userId
            ' userId is the only field set before Load, so it is the only value Load has to find
            ' the row by.
            DBHelper.Load(userProfile)

            Return userProfile
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function


    ''' <summary>
    ''' Returns the same instance it was given, after Save has run on it, so any values Save writes
    ''' back onto the object reach the caller.
    ''' </summary>
    Public Function SaveOutreachAgency(ByVal outreachAgency As OutreachAgency) As OutreachAgency
        Try
            ' Only the outreach agency row is written; no related rows are touched here.
            DBHelper.Save(outreachAgency)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return outreachAgency
    End Function

    ''' <summary>
    ''' Removes the outreach agency's row through DBHelper.Delete and nothing else.
    ''' </summary>
    Public Sub DeleteOutreachAgency(ByVal outreachAgency As OutreachAgency)

        Try
            DBHelper.Delete(outreachAgency)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds a DataSet with one table per reference table listed in ReferenceTable whose
    ''' ModifyDate is later than dttm. The date decides which tables are included; each included
    ''' table is then copied with all of its rows, not only the ones changed after dttm.
    ''' </summary>
    Public Function GetLocalRefData(ByVal dttm As Date) As DataSet
        Dim retDS As New DataSet
        Try
            Dim ds As DataSet               'Define a Dataset for interim data retrieval.
            Dim refTable As ReferenceTable
            Dim refTables As New ReferenceTables    'Define a list of reference table
            Dim filters As New Filters                  'Abject for Selection criteria

            'Set the selection criteria
            filters.Add(New Filter("ModifyDate", OperatorType.Greater, dttm))
            ' CorporateParent and VendorStamp are excluded by name, so they are not returned
            ' whatever their ModifyDate.
            filters.Add(New Filter("Tablename", OperatorType.NotEqual, "CorporateParent"))
            filters.Add(New Filter("Tablename", OperatorType.NotEqual, "VendorStamp"))

            'Get the list of reference tables from ReferenceTable table.
            DBHelper.Search(ReferenceTableMapping.GetMappings, refTables, filters)

            filters = Nothing   'Clear the filters data
            'Loop through the reference table column getting the records from that table that have been modified since the 
            'passed in date.
            For Each refTable In refTables

                ds = New DataSet
                ' Owner qualifies the table with its schema, so with Owner dbo and table County
                ' the query reads dbo.County.
                ds = DBHelper.ExecuteDataSet("select * from " & DBHelper.Owner & "." & refTable.Tablename)
                'Set the table name of the interim dataset table to the name of the reference table
                ds.Tables(0).TableName = refTable.Tablename
                'Copy the interim dataset table into the dataset that will be returned
                retDS.Tables.Add(ds.Tables(0).Copy)
            Next

            'Clear data
            ds = Nothing
            refTable = Nothing

            ' Tables appear in the returned DataSet in the order the search returned the reference
            ' table list.
            Return retDS
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    'this method is used to get dataset of a reference table in case of web client
    Public Function GetLocalRefDataTable(ByVal tablename As String) As DataSet
        Dim retDS As DataSet
        Dim exExceptionType As String
        exExceptionType = String.Empty
        Try
            retDS = New DataSet
            ' QuoteIdentifier wraps the name in square brackets and doubles any closing bracket,
            ' so a name such as Ref]X becomes [Ref]]X] and is read as one identifier.
            Using builder As New SqlClient.SqlCommandBuilder()
                retDS = DBHelper.ExecuteDataSet("select * from " & DBHelper.Owner & "." & builder.QuoteIdentifier(tablename))
            End Using
            'Set the table name of the dataset table to the name of the reference table
            retDS.Tables(0).TableName = tablename

        Catch ex As Exception
            ' The exception's type name is kept so the Finally block can tell a SqlException from
            ' other failures before the exception is rethrown.
            exExceptionType = ex.GetType().ToString()
            Throw

        Finally
            ' After a SqlException the connection is left in whatever state it is in; on success
            ' or any other exception the usual close rule applies.
            If exExceptionType <> "System.Data.SqlClient.SqlException" Then
                If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        ' retDS is only reached on success; when an exception escapes, the Throw above leaves the
        ' method before this Return.
        Return retDS

    End Function

    ''' <summary>
    ''' Lists the user tables, xtype U in sysobjects, that have a column named keyValue and at least
    ''' one row, sorted by name.
    ''' </summary>
    Public Function GetTables(keyValue As String) As ArrayList

        Dim tableList As ArrayList
        Dim dtr As IDataReader
        Dim sb As New System.Text.StringBuilder

        Try

            sb.Append("select name as TableName from sysobjects where id in (select distinct id from syscolumns where name = keyValue) and xtype = 'U' order by  name asc ")
            ' The placeholder word keyValue in the query text is replaced by the quoted argument
            ' with apostrophes doubled, so O'Id becomes 'O''Id'.
            sb.Replace("keyValue", "'" & Replace(keyValue, "'", "''") & "'")

            dtr = DBHelper.ExecuteReader(sb.ToString)

            tableList = New ArrayList
            While dtr.Read

                ' Reads the TableName alias from the catalog query, so the list holds plain table
                ' names.
                tableList.Add(dtr.Item("TableName"))

            End While
            ' The reader is closed before the count queries because the same connection is used to
            ' run them.
            dtr.Close()

            ' Walks backwards so RemoveAt never shifts an entry not yet checked: with [A, B, C]
            ' and B empty, C is kept at i=2, B is removed at i=1, and A is checked at i=0.
            For i As Integer = tableList.Count - 1 To 0 Step -1
                ' One count query runs per candidate table, with the name taken from sysobjects
                ' appended as it stands.
                Dim foundCount As Integer = CType(DBHelper.ExecuteScalar("select count(*) from " & tableList.Item(i)), Integer)
                If foundCount = 0 Then
                    tableList.RemoveAt(i)
                End If
            Next

            Return tableList


        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Describes every column of the named table from syscolumns joined to systypes, ordered by
    ''' column name, giving name, type name, length, precision and scale for each column.
    ''' </summary>
    Public Function GetTableFields(keyValue As String, tableName As String) As ColumnInfoItems
        Dim dtr As IDataReader
        Dim sb As New System.Text.StringBuilder

        Try

            sb.Append("SELECT  syscolumns.name AS 'ColumnName',systypes.name AS 'DataType',syscolumns.length as 'Length',syscolumns.prec as 'Precision',syscolumns.scale as 'Scale' FROM syscolumns INNER JOIN systypes ON syscolumns.xtype = systypes.xtype WHERE  id=(select id from sysobjects where name = tableName) order by syscolumns.name asc")
            ' As in GetTables, the placeholder word tableName is replaced by the quoted argument
            ' with apostrophes doubled.
            sb.Replace("tableName", "'" & Replace(tableName, "'", "''") & "'")

            dtr = DBHelper.ExecuteReader(sb.ToString)

            Dim columnsInfo As New ColumnInfoItems
            Dim column As ColumnInfo
            While dtr.Read
                column = New ColumnInfo
                column.ColumnName = CType(dtr.Item(0), String)
                column.ColumnDataType = CType(dtr.Item(1), String)
                column.ColumnLength = CType(dtr.Item(2), Integer)
                ' When the catalog returns NULL for precision or scale, the column gets 0 instead,
                ' so callers never see DBNull in these fields.
                If Not IsDBNull(dtr.Item(3)) Then
                    column.Precision = dtr.Item(3)
                Else
                    column.Precision = 0
                End If
                If Not IsDBNull(dtr.Item(4)) Then
                    column.Scale = dtr.Item(4)
                Else
                    column.Scale = 0
                End If
                columnsInfo.Add(column)
            End While
            dtr.Close()

            ' An unknown table name returns an empty collection, since the subquery then finds no
            ' id and no columns match.
            Return columnsInfo

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Runs reportDefinitionXml as SQL and returns translator output built from the first table's
    ''' row count. Errors are not thrown: the exception message goes through the same translator and
    ''' comes back as the return value, so callers must inspect the content to tell a count from a
    ''' failure.
    ''' </summary>
    Public Function GetReportData(reportDefinitionXml As String) As String
        'Creates Data in XML format
        Dim translator As New Translator
        Dim xmlTargetString As String = String.Empty
        Try
            Dim dataSet As New DataSet
            ' The text is executed exactly as passed, so it must be a complete SQL statement
            ' despite the parameter's name.
            dataSet = DBHelper.ExecuteDataSet(reportDefinitionXml)
            ' Only the row count of the first table is passed to the translator, not the rows
            ' themselves.
            translator.toXML(dataSet.Tables(0).Rows.Count, xmlTargetString)
            Return xmlTargetString

        Catch ex As Exception
            ' The error text replaces the count in the same output string, and the method returns
            ' normally.
            translator.toXML(ex.Message, xmlTargetString)
            Return xmlTargetString
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function

    ''' <summary>
    ''' Runs queryToExecute and builds report XML whose Columns come from columnInfoItems and whose
    ''' Rows come from the reader. Each ColumnName must be in table.column form, because the part
    ''' after the first dot is the name looked up in the reader. Values longer than 180 characters
    ''' are word-wrapped into several Row elements instead of one.
    ''' </summary>
    Public Function GetReportDefinition(columnInfoItems As ColumnInfoItems, queryToExecute As String) As String
        ' Distribute 180 width characters
        Dim columnWidth As Integer
        Try
            ' The reader stays open while the whole document is built and is closed only after the
            ' last row.
            Dim dtr As IDataReader = DBHelper.ExecuteReader(queryToExecute)
            Dim exportDoc As New XmlDocument()

            Dim rootElement As XmlElement = exportDoc.CreateElement(RootElementName)
            exportDoc.AppendChild(rootElement)

            Dim dataElement As XmlElement = exportDoc.CreateElement(DataElementName)
            rootElement.AppendChild(dataElement)

            Dim columnsElement As XmlElement = exportDoc.CreateElement(ColumnsElementName)
            dataElement.AppendChild(columnsElement)

            ' Column elements follow the order of columnInfoItems, and the cells of every Row
            ' below use the same order.
            For Each columnInfo As ColumnInfo In columnInfoItems

                Dim columnElement As XmlElement = exportDoc.CreateElement(ColumnElementName)
                ' An equal share of a 180-character line, rounded half to even: 4 columns give 45,
                ' 7 give 26 from 25.71, and 8 give 22 from 22.5. It depends only on the column
                ' count, and it is also the width later used for wrapping.
                columnWidth = CType(Math.Round(180 / columnInfoItems.Count), Integer)
                ' Columns that claim 180 or more are narrowed to the equal share, and narrower
                ' widths pass through unchanged, so the widths together need not add up to 180.
                If columnInfo.ColumnWidth >= 180 Then
                    columnElement.SetAttribute(ColumnAttributeWidth, CStr(columnWidth))
                Else
                    columnElement.SetAttribute(ColumnAttributeWidth, CStr(columnInfo.ColumnWidth))
                End If

                columnElement.SetAttribute(ColumnAttributeDataType, CStr(columnInfo.ColumnDataType))
                columnElement.SetAttribute(ColumnAttributeLength, CStr(columnInfo.ColumnLength))
                columnElement.SetAttribute(ColumnAttributeHeading, CStr(columnInfo.ColumnName))
                columnElement.SetAttribute(TableName, CStr(columnInfo.TableName))
                columnElement.SetAttribute(AlignmentAttributeName, "left")
                ' The element text is the display heading while colname carries ColumnName, so
                ' whatever reads the XML has both.
                columnElement.InnerText = columnInfo.ColumnHeading
                columnsElement.AppendChild(columnElement)

            Next

            ' Rows are appended under one Rows element placed after Columns inside Data.
            Dim rowsElement As XmlElement = exportDoc.CreateElement(RowsElementName)
            dataElement.AppendChild(rowsElement)
            Dim totColumns As Integer = columnInfoItems.Count - 1


            Dim isMoreThanOne As Boolean
            Dim singleRowElement As XmlElement
            Dim Columnnames() As String

            ' One reader record normally yields one Row with a Cell per column; the wrap branch
            ' below can instead yield several Rows for the same record.
            While (dtr.Read())
                Try
                    isMoreThanOne = False
                    singleRowElement = exportDoc.CreateElement(SingleRowElementName)
                    For columnIndex As Integer = 0 To columnInfoItems.Count - 1
                        ' Splitting Vendor.Tradename gives Tradename at index 1; a name with no
                        ' dot has only index 0, and reading index 1 then throws.
                        Columnnames = columnInfoItems(columnIndex).ColumnName.Split(".")
                        Dim cellElement As XmlElement = exportDoc.CreateElement(CellElementName)
                        ' The value is looked up by the column part of the name, so two report
                        ' columns with the same column part from different tables read the same
                        ' reader field.
                        If (Not IsDBNull(dtr.Item(Columnnames(1)))) Then

                            Dim formattedString As String
                            formattedString = Columnnames(1)
                            ' Length is measured after Trim, so surrounding spaces do not count
                            ' toward the 180-character limit.
                            If (dtr.Item(Columnnames(1)).ToString().Trim().Length > 180) Then
                                ' Wraps at ten characters less than the equal share: with 4
                                ' columns the share is 45 and WordWrapper is given a width of 35.
                                Dim lines As ArrayList = WordWrapper.GetLines(CStr(dtr.Item(Columnnames(1))), columnWidth - 10)
                                If lines.Count >= 0 Then
                                    ' Marks this record as expanded so the single Row being built
                                    ' is not appended at the end of the column loop.
                                    isMoreThanOne = True
                                    For iSpot As Integer = 0 To lines.Count - 1


                                        ' Each wrapped line becomes a full Row: the wrapped column
                                        ' holds that line and every other cell is blank, except on
                                        ' the first line, where the other cells hold the record's
                                        ' own values.
                                        Dim singleRowElement2 As XmlElement = exportDoc.CreateElement(SingleRowElementName)
                                        For columnIndex2 As Integer = 0 To columnInfoItems.Count - 1

                                            Dim cellElement2 As XmlElement = exportDoc.CreateElement(CellElementName)
                                            Columnnames = columnInfoItems(columnIndex2).ColumnName.Split(".")
                                            ' Columnnames is reused here, so after this loop it
                                            ' holds the parts of the last report column;
                                            ' formattedString keeps the wrapped column's name for
                                            ' this comparison.
                                            If Not Columnnames(1) = formattedString Then

                                                cellElement2.InnerText = ""
                                            Else
                                                cellElement2.InnerText = lines(iSpot).Trim

                                            End If

                                            If iSpot = 0 AndAlso Not Columnnames(1) = formattedString Then
                                                ' This value is read by ordinal position, so it
                                                ' relies on the query returning its columns in the
                                                ' same order as columnInfoItems.
                                                cellElement2.InnerText = Convert.ToString(dtr.Item(columnIndex2))
                                            End If

                                            singleRowElement2.AppendChild(cellElement2)
                                        Next

                                        rowsElement.AppendChild(singleRowElement2)

                                    Next
                                End If

                            Else


                                ' A value of 180 characters or fewer after trimming goes into the
                                ' single Row's cell as it stands, untrimmed.
                                cellElement.InnerText = CStr(dtr.Item(Columnnames(1)))
                            End If


                        Else
                            ' A database NULL becomes an empty cell, so every Row keeps one Cell
                            ' per report column.
                            cellElement.InnerText = ""
                        End If
                        singleRowElement.AppendChild(cellElement)
                    Next
                    ' When a long value was wrapped, the wrapped Rows already carry this record,
                    ' so the partly filled single Row is discarded.
                    If Not isMoreThanOne Then

                        rowsElement.AppendChild(singleRowElement)
                    End If
                Catch ex As Exception
                    Throw ex
                End Try

            End While
            dtr.Close()

            ' InnerXml returns the whole tree as one string, with no XML declaration since none
            ' was added to the document.
            Return exportDoc.InnerXml
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Same search as GetAllCountyCityByZip but with the mapping set from GetMappingsForOnlyZIP,
    ''' which decides which columns are read into each item.
    ''' </summary>
    Public Function GetOnlyZipCodes() As CountyCityByZipItems
        Try
            Dim zips As New CountyCityByZipItems
            ' No filters are passed, so every ZIP row the mapping reads is returned.
            DBHelper.Search(CountyCityByZipMapping.GetMappingsForOnlyZIP(), zips)

            Return zips
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns every county-city-ZIP row with the full mapping, unfiltered.
    ''' </summary>
    Public Function GetAllCountyCityByZip() As CountyCityByZipItems
        Try
            Dim countyCityByZips As New CountyCityByZipItems

            DBHelper.Search(CountyCityByZipMapping.GetMappings(), countyCityByZips)

            Return countyCityByZips
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Inserts or updates one CountyCityByZIP row keyed by CountyCityZipId: a count of zero means
    ''' insert through DBHelper.Save, and any other count means an explicit UPDATE statement on the
    ''' same connection.
    ''' </summary>
    Public Function SaveCountyCityByZip(ByVal countyCityByZip As CountyCityByZip) As CountyCityByZip
        Try
            Dim sqlcmd As SqlClient.SqlCommand
            Dim sqlString As String

            sqlString = "SELECT COUNT(*)" & vbCrLf & _
                        "FROM   CountyCityByZIP" & vbCrLf & _
                        "WHERE  CountyCityZIPID = " & countyCityByZip.CountyCityZipId.ToString
            sqlcmd = New SqlClient.SqlCommand(sqlString, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
            ' Runs directly on DBHelper's connection cast to SqlConnection; the id is numeric, so
            ' it is appended without quotes.
            Dim dbRecordCount As Integer = CType(sqlcmd.ExecuteScalar(), Integer)

            If dbRecordCount = 0 Then
                ' InitForSave before and InitForNormal after bracket the Save call; what they
                ' switch is defined in the CountyCityByZip class.
                countyCityByZip.InitForSave()
                DBHelper.Save(countyCityByZip)
                ' The same object is returned on both paths, so the caller sees whatever Save left
                ' on it when a row was inserted.
                countyCityByZip.InitForNormal()
            Else
                ' The update writes ZIP, state and county codes and the City value into
                ' LocalMunicipalityID, each with apostrophes doubled, plus DBHelper.User and the
                ' local time in MM/dd/yyyy HH:mm:ss.fff form for the modify columns.
                sqlString = "UPDATE CountyCityByZIP" & vbCrLf & _
                            "SET    ZIPCode             = '" & Replace(countyCityByZip.ZipCode, "'", "''") & "'," & vbCrLf & _
                            "       StateCD             = '" & Replace(countyCityByZip.StateCode, "'", "''") & "'," & vbCrLf & _
                            "       CountyCD            = '" & Replace(countyCityByZip.CountyCode, "'", "''") & "'," & vbCrLf & _
                            "       LocalMunicipalityID = '" & Replace(countyCityByZip.City, "'", "''") & "'," & vbCrLf & _
                            "       ModifyUserID        = '" & DBHelper.User & "'," & vbCrLf & _
                            "       ModifyDtTm          = '" & DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss.fff") & "'" & vbCrLf & _
                            "WHERE  CountyCityZIPID = " & countyCityByZip.CountyCityZipId.ToString
                ' A new command is created for the update rather than reusing the count command.
                sqlcmd = New SqlClient.SqlCommand(sqlString, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
                sqlcmd.ExecuteNonQuery()
            End If
            Return countyCityByZip
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes by the numeric id alone, so every other field of the object is ignored.
    ''' </summary>
    Public Sub DeleteCountyCityByZip(ByVal countyCityByZip As CountyCityByZip)
        Try
            Dim sqlcmd As SqlClient.SqlCommand
            Dim sqlString As String

            ' The integer id is converted with ToString and placed in the statement without
            ' quotes.
            sqlString = "DELETE FROM CountyCityByZIP WHERE CountyCityZIPID = " & countyCityByZip.CountyCityZipId.ToString
            sqlcmd = New SqlClient.SqlCommand(sqlString, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
            sqlcmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#Region " Reference Dictionary Code "
    ''' <summary>
    ''' Returns all reference dictionary items, with no filter applied.
    ''' </summary>
    Public Function GetReferenceDictionaryItems() As ReferenceDictionaryItems
        Try
            Dim refDictionaryItems As New ReferenceDictionaryItems
            DBHelper.Search(ReferenceDictionaryItemMapping.GetMappings(), refDictionaryItems)

            Return refDictionaryItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetReferenceDictionaryCategories() As RefDictionaryCategories
        Try
            Dim refDictionaryCategories As New RefDictionaryCategories
            Dim filters As New Filters
            ' Only categories whose StateDefined flag is true are returned.
            filters.Add(New Filter("StateDefined", OperatorType.Equal, True))
            DBHelper.Search(RefDictionaryCategoryMapping.GetMappings(), refDictionaryCategories, filters)

            Return refDictionaryCategories
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Saves one dictionary item and turns a duplicate-key failure into a recognisable message.
    ''' </summary>
    Public Function SaveReferenceDictionaryItem(ByVal referenceDictionaryItem As ReferenceDictionaryItem) As ReferenceDictionaryItem
        Try
            DBHelper.Save(referenceDictionaryItem)
            Return referenceDictionaryItem
        Catch ex As Exception
            ' GetBaseException walks to the innermost exception, so a SqlException wrapped by
            ' DBHelper is still found.
            Dim sqlEx As SqlClient.SqlException = TryCast(ex.GetBaseException(), SqlClient.SqlException)
            ' SQL Server reports 2627 for a primary key or unique constraint violation and 2601
            ' for a duplicate key in a unique index; both become an exception whose message is
            ' ItemAlreadyExists, which callers can match on.
            If sqlEx IsNot Nothing AndAlso (sqlEx.Number = 2627 OrElse sqlEx.Number = 2601) Then
                Throw New Exception("ItemAlreadyExists")
            End If
            ' Any other error is rethrown unchanged, keeping its original stack trace.
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' The whole collection is handed to DBHelper.Save in one call; how its items are written is
    ''' decided by DBHelper.
    ''' </summary>
    Public Function SaveReferenceDictionaryItems(ByVal refDictionaryItems As ReferenceDictionaryItems) As ReferenceDictionaryItems
        Try
            DBHelper.Save(refDictionaryItems)
            Return refDictionaryItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes only the given dictionary item's row.
    ''' </summary>
    Public Sub DeleteReferenceDictionaryItem(ByVal referenceDictionaryItem As ReferenceDictionaryItem)
        Try
            DBHelper.Delete(referenceDictionaryItem)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Sub
#End Region
#Region " Agency Code"

    ''' <summary>
    ''' Returns every agency with no filter.
    ''' </summary>
    Public Function GetAllAgencies() As Agencies
        Try
            Dim agencies As New Agencies
            DBHelper.Search(AgencyMapping.GetMappings(), agencies)
            Return agencies
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Combines two independent reads; each inner call runs its own close check, so outside a
    ''' transaction the connection may already be closed when this Finally runs.
    ''' </summary>
    Public Function GetAgencyInfo() As AgencyInfo
        Try
            Dim agencyInfo As New AgencyInfo

            ' Agencies are read before service sites, and both use the same DBHelper.
            agencyInfo.Agencies = GetAllAgencies()
            agencyInfo.ServiceSites = GetAllClinics()

            Return agencyInfo
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the agency and makes sure a location entry with the agency's id and clinic id 00
    ''' exists, both inside one transaction so neither is kept if the other fails.
    ''' </summary>
    Public Function SaveAgency(ByVal agency As Agency) As Agency
        Try
            DBHelper.BeginTrans()
            DBHelper.Save(agency)

            Dim LocationHierarchy As New Wic.Security.LocationListItems
            ' Loads every location entry and tests membership in memory with the filters below,
            ' rather than querying for the single pair.
            DBHelper.Search(LocationListItemMapping.GetMappings(), LocationHierarchy)

            Dim filters As New Filters
            filters.Add(New Filter("AgencyId", OperatorType.Equal, agency.AgencyId))
            filters.Add(New Filter("ClinicId", OperatorType.Equal, "00"))
            ' The entry is created only when no loaded entry matches both the agency id and 00, so
            ' saving an agency again does not add a duplicate.
            If Not LocationHierarchy.Contains(filters) Then
                Dim location As New Wic.Security.LocationListItem
                location.AgencyId = agency.AgencyId
                location.ClinicId = "00"
                ' The new entry is given LocationListItemMapping's mappings before it is saved.
                location.FieldMappings = Security.Mapping.LocationListItemMapping.GetMappings
                DBHelper.Save(location)
            End If

            DBHelper.CommitTrans()

            Return agency
        Catch ex As Exception
            ' Rolls back before rethrowing; the Finally then closes the connection once no
            ' transaction is active.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes everything tied to an agency in child-first order: synchronization skeletons,
    ''' download settings and clinics through the data-synchronization manager, then servicesite and
    ''' location rows by agencyid, and the agency row last.
    ''' </summary>
    Public Sub DeleteAgency(ByVal agency As Agency)
        Try
            'Deleting agency deletes all clinics and clinic providers from MIMETO and Enterprise database
            Dim dsMIMETO As New Ralrivel.DataSynchronizationMIMETO.DataSynchronizationMIMETOManager()
            ' The agency id is trimmed before every use in this method, so surrounding spaces in
            ' the object do not affect the match.
            dsMIMETO.MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID(agency.AgencyId.Trim())
            dsMIMETO.MIMETO_ClinicDownloadSettingsDeleteByAgencyID(agency.AgencyId.Trim())
            dsMIMETO.MIMETO_ClinicsDeleteByAgencyID(agency.AgencyId.Trim())
            ' The trimmed id has its apostrophes doubled before it is placed in the SQL text.
            DBHelper.ExecuteNonQuery("delete from servicesite where agencyid='" & Replace(agency.AgencyId.Trim(), "'", "''") & "'")

            DBHelper.ExecuteNonQuery("delete from location where agencyid='" & Replace(agency.AgencyId.Trim(), "'", "''") & "'")
            ' The agency row is deleted only after all rows that reference its id.
            DBHelper.Delete(agency)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Sub

#End Region
#Region " Legal, Local Municipality Code "
    ''' <summary>
    ''' Saves one legal municipality and returns the same instance.
    ''' </summary>
    Public Function SaveLegalMuncipality(ByVal legalMunicipality As LegalMunicipality) As LegalMunicipality

        Try
            DBHelper.Save(legalMunicipality)
            Return legalMunicipality
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' For each field, reads the stored required value and writes only when it differs ignoring
    ''' case, so unchanged fields produce no update and no new modify stamp.
    ''' </summary>
    Public Function SaveRequiredFields(ByVal requiredFields As RequiredFields) As RequiredFields
        Try
            Dim requiredDB As String
            For Each fld As RequiredField In requiredFields
                requiredDB = CStr(DBHelper.ExecuteScalar("select required from requiredfields where fieldid=" & fld.FieldId))
                ' The comparison uses ToUpper on both sides, so Y and y count as equal and are not
                ' rewritten.
                If requiredDB.ToUpper() <> fld.Required.ToUpper() Then
                    ' modifydttm comes from the server's getdate(), and the modify user from
                    ' GetModifyUserID.
                    DBHelper.ExecuteNonQuery("update requiredfields set required = '" + Replace(fld.Required, "'", "''") + "',modifyuserid='" & WIC.Common.Utilities.GetModifyUserID() & "',modifydttm=getdate() where fieldid = '" + CStr(fld.FieldId) + "'")
                End If
            Next


            Return requiredFields
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves one local municipality and returns the same instance.
    ''' </summary>
    Public Function SaveLocalMuncipality(ByVal localMunicipality As LocalMunicipality) As LocalMunicipality

        Try
            DBHelper.Save(localMunicipality)
            Return localMunicipality
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every county with no filter.
    ''' </summary>
    Public Function GetCounties() As Counties
        Dim countyList As New Counties

        Try

            DBHelper.Search(CountyMapping.GetMappings(), countyList)

            Return countyList
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Private, and within this class called only from GetCountyInfo.
    ''' </summary>
    Private Function GetLocalMunicipalities() As LocalMunicipalities
        Dim municipalityList As New LocalMunicipalities

        Try

            DBHelper.Search(LocalMunicipalityMapping.GetMappings(), municipalityList)

            Return municipalityList
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns every legal municipality with no filter.
    ''' </summary>
    Public Function GetLegalMunicipalities() As LegalMunicipalities
        Dim legalMunicipalitiesList As New LegalMunicipalities

        Try

            DBHelper.Search(LegalMunicipalityMapping.GetMappings(), legalMunicipalitiesList)

            Return legalMunicipalitiesList
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


#End Region
    ''' <summary>
    ''' Fills the three lists one after another; each inner call may close the connection when no
    ''' transaction is active.
    ''' </summary>
    Public Function GetCountyInfo() As CountyInfo
        Dim countyInfo As CountyInfo

        Try
            countyInfo = New CountyInfo
            With countyInfo
                .Counties = GetCounties()
                .LocalMunicipalities = GetLocalMunicipalities()
                .LegalMunicipalities = GetLegalMunicipalities()
            End With

            Return countyInfo
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes the county's local and legal municipalities by CountyCd and then the county itself
    ''' inside one transaction, so a failure at any step rolls all three back.
    ''' </summary>
    Public Sub DeleteCounty(ByVal county As County)
        Try
            DBHelper.BeginTrans()
            Dim sSQL As String
            ' The county code has its apostrophes doubled before it is placed in the statement.
            sSQL = "Delete dbo.LocalMunicipality where CountyCd = '" & Replace(county.CountyCode, "'", "''") & "'"

            DBHelper.ExecuteNonQuery(sSQL)
            sSQL = "Delete dbo.LegalMunicipality where CountyCd = '" & Replace(county.CountyCode, "'", "''") & "'"
            DBHelper.ExecuteNonQuery(sSQL)
            ' The county row goes last, after both kinds of dependent municipality rows.
            DBHelper.Delete(county)

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Sets only the key on a new Agency and lets DBHelper.Load fill the rest.
    ''' </summary>
    Public Function GetAgency(ByVal agencyId As String) As Agency
        Dim agency As New Agency
        Try
            agency.AgencyId = agencyId
            DBHelper.Load(agency)
            Return agency

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Within one transaction, ensures a location entry for the agency and site pair, saves the
    ''' site, and, when the data-synchronization manager has no clinic for that pair, inserts one
    ''' together with its download settings.
    ''' </summary>
    Public Function SaveServiceSite(ByVal serviceSite As ServiceSite) As ServiceSite
        Try
            DBHelper.BeginTrans()

            ' As in SaveAgency, the full location list is loaded and searched in memory.
            Dim LocationHierarchy As New Wic.Security.LocationListItems
            DBHelper.Search(LocationListItemMapping.GetMappings(), LocationHierarchy)

            Dim filters As New Filters
            filters.Add(New Filter("AgencyId", OperatorType.Equal, serviceSite.AgencyId))
            filters.Add(New Filter("ClinicId", OperatorType.Equal, serviceSite.ServiceSiteId))
            ' A location entry is added only when no loaded entry matches both the agency id and
            ' the service site id.
            If Not LocationHierarchy.Contains(filters) Then
                Dim location As New Wic.Security.LocationListItem
                location.AgencyId = serviceSite.AgencyId
                location.ClinicId = serviceSite.ServiceSiteId
                location.FieldMappings = Security.Mapping.LocationListItemMapping.GetMappings
                DBHelper.Save(location)
                ' Setting these to Nothing only drops the local references; the saved entry is
                ' unaffected.
                location = Nothing
                LocationHierarchy = Nothing
            End If

            ' The site row is saved after the location entry and before the synchronization clinic
            ' check.
            DBHelper.Save(serviceSite)


            Dim DSSQL As New Ralrivel.DataSynchronizationMIMETO.DataSynchronizationMIMETOManager()
            ' An empty list is the only condition for creating the clinic, so saving an existing
            ' site does not add a second one.
            Dim dsList As ArrayList = DSSQL.MIMETO_ClinicsGetAllByAgencyIDServiceSiteID(serviceSite.AgencyId, serviceSite.ServiceSiteId)
            'if clinic not exists add it
            If dsList.Count = 0 Then
                Dim objMIMETOClinic As New Ralrivel.DataSynchronizationMIMETO.MIMETO_Clinic
                ' A new GUID string keys the synchronization clinic, and the download-settings row
                ' below references that same id.
                objMIMETOClinic.MimetoClinicId = Guid.NewGuid.ToString
                objMIMETOClinic.AgencyID = serviceSite.AgencyId
                objMIMETOClinic.ServiceSiteID = serviceSite.ServiceSiteId
                objMIMETOClinic.IsOnline = 1 'default True = Online
                objMIMETOClinic.IsActive = 1 'default True = Active
                objMIMETOClinic.IsDownloadable = 0 'default False = non - downloadable clinic
                ' DBHelper is passed in so the insert is issued through the same helper that holds
                ' the open transaction.
                DSSQL.MIMETO_ClinicsInsert(objMIMETOClinic, DBHelper)

                Dim objMIMETOClinicDownload As New Ralrivel.DataSynchronizationMIMETO.MIMETO_ClinicDownloadSettings
                objMIMETOClinicDownload.MimetoClinicID = objMIMETOClinic.MimetoClinicId
                ' The settings id comes from DefaultDownloadSettingsIDForNewRecord on the settings
                ' object itself.
                objMIMETOClinicDownload.DownloadSettingsID = objMIMETOClinicDownload.DefaultDownloadSettingsIDForNewRecord
                DSSQL.MIMETO_ClinicDownloadSettingsInsert(objMIMETOClinicDownload, DBHelper)
            End If

            ' Commits only after both the site and any synchronization records have been written.
            DBHelper.CommitTrans()

            Return serviceSite
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves one county and returns the same instance.
    ''' </summary>
    Public Function SaveCounty(ByVal county As County) As County

        Try
            DBHelper.Save(county)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return county
    End Function

    ''' <summary>
    ''' Deletes dependent local municipalities first, then the legal municipality; no transaction is
    ''' opened here.
    ''' </summary>
    Public Sub DeleteLegalMunicipality(ByVal legalMunicipality As LegalMunicipality)
        Try
            ' legalmunicipalityid is appended as it stands, without quotes.
            DBHelper.ExecuteNonQuery("delete from localmunicipality where legalmunicipalityid=" & legalMunicipality.LegalMunicipalityId)
            DBHelper.Delete(legalMunicipality)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the local municipality's own row.
    ''' </summary>
    Public Sub DeleteLocalMunicipality(ByVal localMunicipality As LocalMunicipality)
        Try
            DBHelper.Delete(localMunicipality)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns every service site with no filter; GetAgencyInfo and GetServiceSitesForUser build on
    ''' this list.
    ''' </summary>
    Public Function GetAllClinics() As ServiceSites

        Try
            Dim clinics As New ServiceSites

            DBHelper.Search(ServiceSiteMapping.GetMappings(), clinics)

            Return clinics
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes each synchronization clinic for the site, with its skeleton and download-setting
    ''' records, before the site row itself.
    ''' </summary>
    Public Sub DeleteServiceSite(ByVal serviceSite As ServiceSite)
        Dim MimetoClinics As Ralrivel.DataSynchronizationMIMETO.MIMETO_Clinics
        Dim MimetoClinic As Ralrivel.DataSynchronizationMIMETO.MIMETO_Clinic


        Try

            Dim DSSQL As New Ralrivel.DataSynchronizationMIMETO.DataSynchronizationMIMETOManager()

            ' Several synchronization clinics can match the pair, and each one is removed in the
            ' loop below.
            MimetoClinics = DSSQL.MIMETO_ClinicsGetAllByAgencyIDServiceSiteID(serviceSite.AgencyId, serviceSite.ServiceSiteId)
            For Each MimetoClinic In MimetoClinics

                'Delete all providers assigned to a clinic in MIMETO DB. 
                'These are the records assigned to Skeleton Users in Enterprise DB
                'and not the records assigned to clinic Providers in MIMETO
                DSSQL.MIMETO_SkeletonsForSelectedClinicDeleteByClinicID(MimetoClinic.MimetoClinicId)

                'Delete clinic download setting
                DSSQL.MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID(MimetoClinic.MimetoClinicId)

                'Delete the clinic AFTER providers are deleted
                DSSQL.MIMETO_ClinicsDelete(MimetoClinic.MimetoClinicId)

            Next


            ' The site row is deleted only after all of its synchronization records.
            DBHelper.Delete(serviceSite)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first ProcessControl row; Item(0) throws when the search finds none, so at least
    ''' one row is expected.
    ''' </summary>
    Public Function GetProcessControlInformation() As ProcessControl
        Dim processControl As ProcessControl
        Dim processControls As New ProcessControls
        Try
            DBHelper.Search(ProcessControlMapping.GetMappings(), processControls)
            ' Only the first row is used, whatever else the search returns.
            processControl = processControls.Item(0)
            Return processControl
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' CheckedOut is compared for equality as given, so the caller must pass the flag in its stored
    ''' form.
    ''' </summary>
    Public Function GetServiceSitesByCheckedOut(ByVal CheckedOut As String) As ServiceSites

        Dim filters As New DRALENIA.BPDS.DataAccess.Filters()
        Dim serviceSitesByCheckedOut As New ServiceSites
        Try
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CheckedOut", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CheckedOut))

            DBHelper.Search(ServiceSiteMapping.GetMappings(), serviceSitesByCheckedOut, filters)


            Return serviceSitesByCheckedOut
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns the service sites whose AgencyId equals the given id.
    ''' </summary>
    Public Function GetServiceSites(ByVal agencyId As String) As ServiceSites

        Dim filters As New Filters
        Dim serviceSitesByAgencyId As New ServiceSites
        Try
            filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))

            DBHelper.Search(ServiceSiteMapping.GetMappings(), serviceSitesByAgencyId, filters)


            Return serviceSitesByAgencyId
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Load is given an object that carries only the composite key, agency id plus service site id.
    ''' </summary>
    Public Function GetServiceSite(ByVal agencyId As String, ByVal serviceSiteId As String) As ServiceSite
        Try

            Dim serviceSite As New ServiceSite

            With serviceSite
                .AgencyId = agencyId
                .ServiceSiteId = serviceSiteId
            End With
            ' Both key parts must be set before this call, since nothing else on the object
            ' identifies the row.
            DBHelper.Load(serviceSite)

            Return serviceSite
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function



#Region " Event Log "
    ''' <summary>
    ''' Returns the event log entries whose AgencyId equals the given id.
    ''' </summary>
    Public Function GetEventLogItems(ByVal agencyId As String) As EventLogItems
        Try
            Dim itemList As New EventLogItems

            Dim filters As New Filters
            filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))

            ' Uses the event log mapping from Common.Mapping rather than the mappings imported for
            ' this file.
            DBHelper.Search(Common.Mapping.EventLogMapping.GetMappings(), itemList, filters)

            Return itemList
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Saves one event log item and returns the same instance.
    ''' </summary>
    Public Function SaveEventLogItem(ByVal eventLogItem As EventLogItem) As EventLogItem
        Try
            DBHelper.Save(eventLogItem)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return eventLogItem
    End Function

#End Region

#Region " Surveys "

    ''' <summary>
    ''' Saves the respondent and then each response inside one transaction, so a failure on any
    ''' response rolls back the respondent too.
    ''' </summary>
    Public Sub SaveSurveyQuestionaire(ByVal surveyRespondent As SurveyRespondent, ByVal surveyResponses As SurveyResponses)
        Try
            DBHelper.BeginTrans()
            DBHelper.Save(surveyRespondent)

            For Each surveyResponse As SurveyResponse In surveyResponses
                ' The respondent is saved first, so whatever RespondentId Save leaves on it is
                ' copied to each response before that response is saved.
                surveyResponse.RespondentId = surveyRespondent.RespondentId
                DBHelper.Save(surveyResponse)
            Next
            ' Commit runs only after every response has been saved.
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Fetches answers and response rates with the same filter set: both ids filter by agency and
    ''' site, an agency id alone filters by agency, and neither returns everything.
    ''' </summary>
    Public Function GetQuestionaireSummary(ByVal agencyId As String, ByVal serviceSiteId As String) As QuestionaireSummaryItem
        Dim filters As Filters = New Filters()
        Dim questionaireAnswers As New QuestionnaireAnswersListItems
        Dim responseRates As New ResponseRateListItems
        Dim newQuestionaireSummaryItem As New QuestionaireSummaryItem
        Try
            ' A site id given without an agency id matches none of the three branches, so both
            ' lists come back empty.
            If agencyId.Trim.Length > 0 And serviceSiteId.Trim.Length > 0 Then
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
                filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, serviceSiteId))
                DBHelper.Search(QuestionnaireAnswersListItemMapping.GetMappings, questionaireAnswers, filters)
                DBHelper.Search(ResponseRateListItemMapping.GetMappings, responseRates, filters)
            ElseIf serviceSiteId.Trim.Length = 0 And agencyId.Trim.Length > 0 Then
                filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
                DBHelper.Search(QuestionnaireAnswersListItemMapping.GetMappings, questionaireAnswers, filters)
                DBHelper.Search(ResponseRateListItemMapping.GetMappings, responseRates, filters)
            ElseIf serviceSiteId.Trim.Length = 0 And agencyId.Trim.Length = 0 Then
                DBHelper.Search(QuestionnaireAnswersListItemMapping.GetMappings, questionaireAnswers)
                DBHelper.Search(ResponseRateListItemMapping.GetMappings, responseRates)
            End If

            ' The summary holds the two lists as searched; the Finally later clears only the local
            ' variables, not the summary's references.
            newQuestionaireSummaryItem.QuestionaireAnswers = questionaireAnswers
            newQuestionaireSummaryItem.ResponseRates = responseRates
            Return newQuestionaireSummaryItem

        Catch ex As Exception
            Throw ex
        Finally
            questionaireAnswers = Nothing
            responseRates = Nothing
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    Public Function GetQuestionaireComments() As SurveyCommentListItems
        Dim surveyComments As New SurveyCommentListItems
        Try
            DBHelper.Search(SurveyCommentListItemMapping.GetMappings, surveyComments)
            Return surveyComments
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Passes the whole collection to DBHelper.Save in one call.
    ''' </summary>
    Public Sub SaveClinics(ByVal clinics As ServiceSites)
        Try
            DBHelper.Save(clinics)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Shared helper that builds date-range filters for other searches: one nested group requires
    ''' CreateDate from startDate to endDate inclusive, another requires the same of ModifyDate.
    ''' </summary>
    Public Shared Function GetDateFilters(ByVal startDate As DateTime, ByVal endDate As DateTime) As Filters

        Dim retFilters As New Filters
        Dim dateFilters As New Filters
        Dim innerDateFilters As New Filters


        ' Both bounds use GreaterEqual and LessEqual, so records stamped exactly at startDate or
        ' endDate are included.
        dateFilters.Add(New Filter("CreateDate", OperatorType.GreaterEqual, startDate), ComparerType.And)
        dateFilters.Add(New Filter("CreateDate", OperatorType.LessEqual, endDate), ComparerType.And)
        innerDateFilters.Add(New Filter("ModifyDate", OperatorType.GreaterEqual, startDate), ComparerType.And)
        innerDateFilters.Add(New Filter("ModifyDate", OperatorType.LessEqual, endDate), ComparerType.And)
        ' The create group is added with Or and the modify group with And; how those comparers
        ' combine the groups is decided by Filters.
        retFilters.Add(dateFilters, ComparerType.Or)
        retFilters.Add(innerDateFilters, ComparerType.And)

        Return retFilters


    End Function

    ''' <summary>
    ''' Returns the value dbo.ReturnNextValue produces for the MonthEnd key.
    ''' </summary>
    Public Function GetProcessNbr() As Long
        Dim sSQL As String
        Try
            ' The procedure's return value is captured into @p1 and then selected, so
            ' ExecuteScalar receives it as a one-cell result.
            sSQL = "declare @p1 int" & vbCrLf & _
                    "exec @p1 = dbo.ReturnNextValue 'MonthEnd'" & vbCrLf & _
                    "select @p1"
            ' The scalar is converted to Long, although @p1 is declared int.
            GetProcessNbr = CType(DBHelper.ExecuteScalar(sSQL), Long)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as GetProcessNbr, using the SerialNo key.
    ''' </summary>
    Public Function GetSerialNbr() As Long
        Dim sSql As String

        Try
            sSql = "declare @p1 int" & vbCrLf & _
                     "exec @p1 = dbo.ReturnNextValue 'SerialNo'" & vbCrLf & _
                     "select @p1"

            GetSerialNbr = CType(DBHelper.ExecuteScalar(sSql), Long)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as GetProcessNbr, using the FITYPE key.
    ''' </summary>
    Public Function GetFISetType() As Long
        Dim sSql As String

        Try
            sSql = "declare @p1 int" & vbCrLf & _
                     "exec @p1 = dbo.ReturnNextValue 'FITYPE'" & vbCrLf & _
                     "select @p1"

            GetFISetType = CType(DBHelper.ExecuteScalar(sSql), Long)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds a table name from the value returned for the TempTab key.
    ''' </summary>
    Public Function GetTempTableName() As String
        Dim sSql As String
        Dim tblName As Long
        Try
            sSql = "declare @p1 int" & vbCrLf & _
                     "exec @p1 = dbo.ReturnNextValue 'TempTab'" & vbCrLf & _
                     "select @p1"

            tblName = CType(DBHelper.ExecuteScalar(sSql), Long)
            ' The number is prefixed with Temp, so a value of 42 gives Temp42.
            Return "Temp" & tblName.ToString
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


#Region " Outreach Agency "


    ''' <summary>
    ''' Returns outreach agencies for one agency, optionally narrowed by county and ZIP code.
    ''' </summary>
    Public Function GetOutreachAgencies(ByVal agencyId As String, Optional ByVal countyCode As String = "", Optional ByVal zipCode As String = "") As OutreachAgencies
        Dim outreachAgencies As New OutreachAgencies
        Try
            ' A blank or empty agencyId throws before any query runs.
            If agencyId.Trim.Length = 0 Then
                Throw New System.Exception("Agency Id Required.Operation Cancelled.")
            End If

            Dim filters As New Filters
            filters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
            ' County and ZIP filters are added only when non-blank; the values themselves are
            ' passed untrimmed.
            If countyCode.Trim.Length <> 0 Then
                filters.Add(New Filter("CountyCode", OperatorType.Equal, countyCode))
            End If
            If zipCode.Trim.Length <> 0 Then
                filters.Add(New Filter("ZipCode", OperatorType.Equal, zipCode))
            End If
            DBHelper.Search(OutreachAgencyMapping.GetMappings, outreachAgencies, filters)
            filters = Nothing
            Return outreachAgencies
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Loads all clinics and narrows them with ServiceSites.GetServiceSitesForUser, using the
    ''' locations SecurityManager returns for the user. There is no Try block, so exceptions pass
    ''' straight out and this method runs no close check of its own.
    ''' </summary>
    Public Function GetServiceSitesForUser(ByVal userId As String) As ServiceSites
        Dim securityManager As New Security.SecurityManager()
        Dim serviceSites As ServiceSites

        ' User locations are read before the clinic list.
        Dim userLocations As Security.UserLocations = securityManager.GetUserLocations(userId)

        serviceSites = GetAllClinics()

        ' The narrowed collection replaces the full one.
        serviceSites = serviceSites.GetServiceSitesForUser(userLocations)

        Return serviceSites


    End Function

#Region " State Profile "
    ''' <summary>
    ''' Returns the first state profile detail. This method has no Finally, so it does not close the
    ''' connection itself.
    ''' </summary>
    Public Function GetStateProfile() As StateProfileDetail
        Dim details As New StateProfileDetails

        Try
            DBHelper.Search(StateProfileDetailMapping.GetMappings(), details)

        Catch ex As Exception

            Throw ex

        End Try

        ' The Return sits after the Try, so an empty result makes Item(0) throw here rather than
        ' inside the Try.
        Return details.Item(0)
    End Function
#End Region
    ''' <summary>
    ''' True method responsible to record the status of the staff task
    ''' </summary>
    Public Sub RecordStaffTask(ByVal Type As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Occurances As Integer, ByVal UserID As String)
        ' Records one staff task row stamped with the current local time.
        Try
            ' Only a trimmed UserID longer than ten characters is changed: '  ABCDEFGHIJKL'
            ' becomes 'ABCDEFGHIJ', while a shorter id keeps any surrounding spaces.
            If UserID.Trim.Length > 10 Then
                UserID = UserID.Trim.Substring(0, 10)
            End If

            Dim staffTask As New StaffTask()
            With staffTask
                .AgencyId = AgencyId
                .ServiceSiteId = ServiceSiteId
                .Occurances = Occurances
                .Type = Type
                .UserId = UserID
                ' OccuredOn is the local time of the call, not a value supplied by the caller.
                .OccuredOn = Now()
            End With
            DBHelper.Save(staffTask)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

	''' <summary>
	''' Checks only the first entry of selectedClinics: returns true when an access log row exists
	''' for its agency and site, for a different user, with ApplicationEnd still null. An empty
	''' collection makes Item(0) throw.
	''' </summary>
	Public Function IsClinicUsedByAnotherUser(ByVal selectedClinics As ServiceSites, ByVal currentUserName As String) As Boolean
		Dim blnResult As Boolean = False
		Try
			Dim filters As New Filters
			filters.Add(New Filter("AgencyId", OperatorType.Equal, selectedClinics.Item(0).AgencyId))
			filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinics.Item(0).ServiceSiteId))
			filters.Add(New Filter("UserId", OperatorType.NotEqual, currentUserName))
			' LogoffOtherUsers is the method here that fills ApplicationEnd for other users, after
			' which their rows no longer match this filter.
			filters.Add(New Filter("ApplicationEnd", OperatorType.IsNull))
			Dim accessLogs As New AccessLogItems
			DBHelper.Search(AccessLogItemMapping.GetMappings(), accessLogs, filters)
			' Any matching row, one or more, makes the result true.
			If Not accessLogs.Count = 0 Then
				blnResult = True
			End If

		Catch ex As Exception
			Throw ex
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try
		Return blnResult
	End Function

    ''' <summary>
    ''' Sets applicationend on every access-log row for the agency and site that belongs to another
    ''' user; rows of currentUser are left untouched.
    ''' </summary>
    Public Sub LogoffOtherUsers(ByVal agencyId As String, ByVal servicesiteId As String, ByVal currentUser As String)
        Dim sqlcmd As New SqlClient.SqlCommand()
        'This connection is set to nothing so the connection object doesn't need to be active when we have a Custom version of Connectionstring.
        Dim sqlconn As New SqlClient.SqlConnection
        Try
            ' The connection created on declaration is replaced here by DBHelper's own connection,
            ' which must already be open for ExecuteNonQuery to run.
            sqlconn = CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)
            sqlcmd.Connection = sqlconn
            ' The end time is the local time as HHmm, so 14:05 is written as 1405; the three ids
            ' have apostrophes doubled.
            sqlcmd.CommandText = "update systemaccesslog set applicationend='" & System.DateTime.Now.ToString("HHmm") & "' where agencyid='" & Replace(agencyId, "'", "''") & "' and servicesiteid='" & Replace(servicesiteId, "'", "''") & "' and userid <> '" & Replace(currentUser, "'", "''") & "'"
            sqlcmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        Finally

            'The shared connection is closed only when no transaction is active.
            If Not DBHelper.inTransaction AndAlso sqlconn.State = ConnectionState.Open Then
                sqlconn.Close()
            End If
            ' Disposes only the command; the connection belongs to DBHelper and is only closed,
            ' under the transaction rule.
            sqlcmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the message through the shared Common.Logger.Write.
    ''' </summary>
    Public Sub LogMessages(ByVal message As String, ByVal priority As DRALENIA.BPDS.Logger.Priority)
        Dim myLogger As New Common.Logger
        Try
            Common.Logger.Write(message)
        Catch ex As Exception
            Throw (ex)
        Finally
            myLogger = Nothing
        End Try
    End Sub

#Region "High Risk Volume Score"
    ''' <summary>
    ''' Saves one high-risk volume score and returns the same instance.
    ''' </summary>
    Public Function SaveHighRiskVolumeScore(ByVal highRiskVolumeScore As HighRiskVolumeScore) As HighRiskVolumeScore
        Try
            DBHelper.Save(highRiskVolumeScore)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return highRiskVolumeScore
    End Function

    ''' <summary>
    ''' Returns every high-risk volume score with no filter.
    ''' </summary>
    Public Function GetAllHighRiskVolumeScores() As HighRiskVolumeScores
        Dim highRiskVolumeScores As New HighRiskVolumeScores

        Try

            DBHelper.Search(HighRiskVolumeScoreMapping.GetMappings(), highRiskVolumeScores)

            Return highRiskVolumeScores

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes only the given score's row.
    ''' </summary>
    Public Sub DeleteHighRiskVolumeScore(ByVal highRiskVolumeScore As HighRiskVolumeScore)
        Try
            DBHelper.Delete(highRiskVolumeScore)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region
	''' <summary>
	''' Function which accepts agencyId and comma separated list of clinicIds and Retruns true
	''' if all of them are online.
	''' </summary>
	''' <param name="agencyId"></param>
	''' <param name="clinicId">comma separated clinics sample input(0101,0102,0103)</param>
	''' <returns>true/false</returns>
	''' <remarks>If any clinic is checked out it returns false</remarks>
	Public Function AreClinicsOnline(ByVal agencyId As String, ByVal clinicId As String) As Boolean
		Dim customFilters As New Filters
		' Entries are used exactly as split, without trimming, so '0101, 0102' searches for '
		' 0102' with a leading space.
		Dim clincis() As String = clinicId.Split(",")
		Dim myServiceSites As New ServiceSites
		Dim result As Boolean = True
        Dim filtersLvl1 As New DRALENIA.BPDS.DataAccess.Filters
        Dim filtersLvl2 As New DRALENIA.BPDS.DataAccess.Filters
		Try
            customFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
			If clincis.Length > 0 Then
				For i As Integer = 0 To clincis.Length - 1
                    ' Each clinic id is added to the nested group with Or, and the group is then
                    ' joined to the agency filter with And.
                    filtersLvl2.Add(New Filter("ServiceSiteId", OperatorType.Equal, clincis(i)), ComparerType.Or)

				Next
			End If
            ' The agency filter and the clinic group are combined in customFilters before the
            ' single search.
            customFilters.Add(filtersLvl2, ComparerType.And)
			DBHelper.Search(ServiceSiteMapping.GetMappings, myServiceSites, customFilters)

			' When no site matches, result stays true, so clinic ids that are not found count as
			' online.
			If myServiceSites.Count > 0 Then
				For Each clinic As ServiceSite In myServiceSites
					' One checked-out site is enough to make the result false; the loop still
					' visits the rest.
					If clinic.IsCheckedOut Then
						result = False
					End If
				Next
			End If
		Catch ex As Exception
			' Any failure during the search makes the method report false rather than throw.
			result = False
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try
		Return result
	End Function

    ''' <summary>
    ''' Returns the questions whose SurveyId and LanguageCode both equal the given values.
    ''' </summary>
    Public Function GetSurveyQuestions(ByVal SurveyId As Integer, ByVal languageCode As String) As SurveyQuestions
        Dim filters As New Filters()
        Dim SurveyQuestions As New SurveyQuestions
        Dim surveys As New Surveys
        Try
            filters.Add(New Filter("SurveyId", OperatorType.Equal, SurveyId))
            filters.Add(New Filter("LanguageCode", OperatorType.Equal, languageCode))
            DBHelper.Search(SurveyQuestionMapping.GetMappings, SurveyQuestions, filters)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return SurveyQuestions
    End Function

    ''' <summary>
    ''' Picks the first survey whose StartDate to EndDate range, inclusive at both ends, contains
    ''' today.
    ''' </summary>
    Public Function GetCurrentSurveyId() As Integer
        ' New Integer starts at 0, so 0 is returned when no survey covers today.
        Dim currentSurveyId As New Integer
        Dim filters As New Filters()
        Dim surveys As New Surveys
        Try
            filters.Add(New Filter("StartDate", OperatorType.LessEqual, Date.Today))
            filters.Add(New Filter("EndDate", OperatorType.GreaterEqual, Date.Today))
            DBHelper.Search(SurveyMapping.GetMappings, surveys, filters)
            ' With several surveys covering today, the first one the search returns is used.
            If Not surveys.Count = 0 Then
                currentSurveyId = surveys.Item(0).SurveyId
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return currentSurveyId
    End Function

    ''' <summary>
    ''' Passes the whole response collection to DBHelper.Save and returns it.
    ''' </summary>
    Public Function SaveSurveyResponse(ByVal surveyResponses As SurveyResponses) As SurveyResponses
        Try
            DBHelper.Save(surveyResponses)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return surveyResponses
    End Function
    Public Function SaveSurveyRespondent(ByVal surveyRespondent As SurveyRespondent) As SurveyRespondent
        Try
            DBHelper.Save(surveyRespondent)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return surveyRespondent
    End Function

    Public Function SaveGrantee(ByVal ds As dsGrantee) As dsGrantee
        Dim fieldSQL As New System.Text.StringBuilder
        Dim sUserID As String = "SYS_CONVRT"
        Try
            For Each Row As dsGrantee.GranteeRow In ds.Grantee.Rows
                ' Empties the builder so each row's statement starts from nothing.
                If fieldSQL.ToString.Trim.Length > 0 Then fieldSQL.Remove(0, fieldSQL.Length)

                ' The create and modify user is SYS_CONVRT and both times come from the server's
                ' GetDate().
                Select Case Row.FLAG
                    Case "I"
                        fieldSQL.Append("Insert into dbo.GRANTEE(NAME,CREATEUSERID,CREATEDTTM,MODIFYUSERID,MODIFYDTTM) " & vbCrLf)
                        fieldSQL.Append("Values('" & Replace(Row.NAME, "'", "''") & "','" & sUserID & "'," & vbCrLf)
                        fieldSQL.Append("GetDate(),'" & sUserID & "',GetDate())" & vbCrLf)

                    Case "U"
                        fieldSQL.Append("Update dbo.Grantee " & vbCrLf)
                        fieldSQL.Append("set NAME = '" & Row.NAME.Replace("'", "''") & "', " & vbCrLf)
                        fieldSQL.Append(vbTab & "MODIFYUSERID = '" & sUserID & "', " & vbCrLf)
                        fieldSQL.Append("    MODIFYDTTM = GetDate() " & vbCrLf)
                        ' GranteeID is appended as it stands, without quotes.
                        fieldSQL.Append("where GranteeID = " & Row.GranteeID)

                    Case "D"
                        ' Child GranteeClinic rows are removed before the Grantee row, in one
                        ' batch separated by a semicolon.
                        fieldSQL.Append("Delete From  dbo.Granteeclinic " & vbCrLf)
                        fieldSQL.Append("Where GranteeID = " & Row.GranteeID & vbCrLf)
                        fieldSQL.Append(";Delete From  dbo.Grantee " & vbCrLf)
                        fieldSQL.Append("Where GranteeID = " & Row.GranteeID & vbCrLf)

                End Select

                ' A nonzero length converts to True, so a statement runs only when one of the
                ' flags produced SQL.
                If fieldSQL.ToString.Trim.Length Then
                    DBHelper.ExecuteNonQuery(fieldSQL.ToString)
                End If
            Next

            ' A new, empty typed dataset receives the reload, so nothing from the input dataset is
            ' carried into the result.
            Dim dsGrantee As New dsGrantee
            Return GetGrantee(dsGrantee)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' Fills ds with every GRANTEE row. FLAG comes back empty and OriginalName holds the name as read.
    ''' </summary>
    Public Function GetGrantee(ByVal ds As dsGrantee) As dsGrantee
        Try
            ' The query selects every grantee, unfiltered.
            Dim tempDS As DataSet = DBHelper.ExecuteDataSet("SELECT GranteeID, NAME, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, '' AS FLAG, NAME AS OriginalName FROM dbo.GRANTEE")
            If tempDS IsNot Nothing AndAlso tempDS.Tables.Count > 0 Then
                ' Load through a DataTableReader merges the rows into ds.Grantee by column name;
                ' when no table comes back, ds is returned unchanged.
                ds.Grantee.Load(tempDS.Tables(0).CreateDataReader())
            End If
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every grantee-clinic link with no filter.
    ''' </summary>
    Public Function GetAllGranteeClinics() As GranteeClinics
        Try
            Dim grantees As New GranteeClinics
            DBHelper.Search(GranteeClinicMapping.GetMappings(), grantees)
            Return grantees
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the links matching any listed grantee and any listed agency.
    ''' </summary>
    Public Sub DeleteGranteeClinics(ByVal sGranteeID As String, ByVal sAgencyID As String)
        Dim sSQL As String
        Try
            ' Both arguments are placed unquoted inside IN lists, so each must already be a
            ' comma-separated list of SQL literals, for example 3,4 for grantees.
            sSQL = "Delete from GranteeClinic where granteeID in (" + sGranteeID + ") AND AgencyID in (" + sAgencyID + ")"

            DBHelper.ExecuteNonQuery(sSQL)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one GranteeClinic row for every pairing of a grantee id with an agency id: 1,2 and
    ''' 10,20 give four rows, (1,10), (1,20), (2,10) and (2,20).
    ''' </summary>
    Public Sub AddGranteeClinics(ByVal sGranteeID As String, ByVal sAgencyID As String)
        Dim fieldSQL As String
        Try
            Dim lGranteandClinic() As String
            Dim lClinics() As String

            ' The lists are split after trimming the whole string, so only the outer spaces are
            ' removed at this step.
            lGranteandClinic = sGranteeID.Trim.Split(",")
            lClinics = sAgencyID.Trim.Split(",")

            Dim idx As Integer
            Dim ClinicIDX As Integer
            Dim GranteeID As Integer
            Dim AgencyID As String
            For idx = 0 To lGranteandClinic.Count - 1
                ' Blank entries, such as the empty piece after a trailing comma, are skipped in
                ' both lists.
                If lGranteandClinic(idx).Trim = "" Then Continue For
                ' Val reads the leading numeric part, so ' 7' gives 7 and a value with no leading
                ' digits gives 0.
                GranteeID = Val(lGranteandClinic(idx))
                For ClinicIDX = 0 To lClinics.Count - 1
                    AgencyID = lClinics(ClinicIDX).Trim
                    If AgencyID = "" Then Continue For

                    fieldSQL = "Insert into dbo.GRANTEEClinic(GranteeID,AgencyID,CREATEUSERID,CREATEDTTM,MODIFYUSERID,MODIFYDTTM) " & vbCrLf
                    ' AgencyID is written without quotes, so the statement receives it as a bare
                    ' literal.
                    fieldSQL &= "Values(" & GranteeID & "," & AgencyID & "," & "'SYS_CONVRT'," & vbCrLf
                    fieldSQL &= "GetDate(),'SYS_CONVRT',GetDate())" & vbCrLf

                    DBHelper.ExecuteNonQuery(fieldSQL)
                Next
            Next
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#Region "EceptionLog"
    ''' <summary>
    ''' Returns the ExceptionLogID the log object holds after Save; a failed Save is rethrown, so
    ''' the starting value of -1 is not returned on error.
    ''' </summary>
    Public Function SaveExceptionLog(ByVal ExLog As Common.ExceptionLog) As Integer
        Dim GrantID As Integer = -1
        Try
            DBHelper.Save(ExLog)
            ' The id is read from the object after Save, so it is whatever Save set there.
            GrantID = ExLog.ExceptionLogID
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return GrantID
    End Function

    ''' <summary>
    ''' Deletes exception log rows created before the given day.
    ''' </summary>
    Public Sub ClearExceptionLogs(ByVal dtOlderThanDate As Date)
        Dim sSQL As String
        Try
            ' Format keeps only the date part, so rows from before the start of that day are
            ' deleted and rows from that day are kept, whatever time dtOlderThanDate carries.
            sSQL = "Delete from ExceptionLog where CREATEDTTM < '" & Format(dtOlderThanDate, "yyyy-MM-dd") & "'"

            DBHelper.ExecuteNonQuery(sSQL)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads exception logs with a query supplied by the caller.
    ''' </summary>
    Public Function GetExceptionLogs(ByVal sql As String) As Common.ExceptionLogs
        Try
            Dim ExceptWatch As New Common.ExceptionLogs
            ' The SQL is run as given and its rows are loaded into the collection by
            ' modDBHelper.Load.
            modDBHelper.Load(DBHelper, sql, ExceptWatch)

            Return ExceptWatch
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Returns contacts and addresses for one owning table and key, optionally limited to one
    ''' contact type. The procedure must return two result sets, contacts first and addresses
    ''' second; with fewer than two, or a Nothing result, an empty typed dataset is returned.
    ''' </summary>
    Public Function GetAddressesAndContactsDataSetByContactType(ByVal TableName As String, ByVal TableKey As String, ByVal ContactType As String) As dsAddressesAndContacts
        Dim ds As DataSet = Nothing
        Dim tempDS As DataSet = Nothing
        Try
            Dim sSQL As String
            Dim GADataSet As New dsAddressesAndContacts

            ' An empty ContactType selects the procedure without a type argument.
            If ContactType = "" Then
                sSQL = "uspGetAddressAndContactInfo '" & Replace(TableName, "'", "''") + "', '" & Replace(TableKey, "'", "''") + "'"
            Else
                sSQL = "uspGetAddressAndContactInfoByType '" & Replace(TableName, "'", "''") + "', '" & Replace(TableKey, "'", "''") + "', '" & Replace(ContactType, "'", "''") + "'"
            End If

            ds = DBHelper.ExecuteDataSet(sSQL)
            If ds IsNot Nothing Then
                ' A third or later result set is ignored, since only tables 0 and 1 are renamed.
                If ds.Tables.Count > 1 Then
                    ' Renaming the tables to the typed dataset's table names lets
                    ' SyncWithTypedDataSet and Merge match them to Contacts and Addresses.
                    ds.Tables(0).TableName = "Contacts"
                    ds.Tables(1).TableName = "Addresses"
                    tempDS = WIC.Common.DBUtil.SyncWithTypedDataSet(ds, GADataSet)
                    GADataSet.Merge(tempDS)
                End If
            End If
            Return GADataSet
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Passes an empty ContactType, which selects the procedure that returns every contact type.
    ''' </summary>
    Public Function GetAddressesAndContactsDataSet(ByVal TableName As String, ByVal TableKey As String) As dsAddressesAndContacts
        Return GetAddressesAndContactsDataSetByContactType(TableName, TableKey, "")
    End Function

    ''' <summary>
    ''' Same flow as GetAddressesAndContactsDataSetByContactType, but selects the data by one
    ''' contact cross-reference id.
    ''' </summary>
    Public Function GetVendorContactDataByCrossRefID(ByVal ContactCrossRefID As Integer) As dsAddressesAndContacts
        Dim ds As DataSet = Nothing
        Dim tempDS As DataSet = Nothing
        Try
            Dim sSQL As String
            Dim GADataSet As New dsAddressesAndContacts

            ' The integer id is appended to the procedure call text, so it needs no quoting.
            sSQL = "uspGetAddressAndContactInfoByCrossRefID " & ContactCrossRefID

            ds = DBHelper.ExecuteDataSet(sSQL)
            If ds IsNot Nothing Then
                If ds.Tables.Count > 1 Then
                    ds.Tables(0).TableName = "Contacts"
                    ds.Tables(1).TableName = "Addresses"
                    tempDS = WIC.Common.DBUtil.SyncWithTypedDataSet(ds, GADataSet)
                    GADataSet.Merge(tempDS)
                End If
            End If
            Return GADataSet
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Calls the scalar database function and returns its result as text. There is no Finally here,
    ''' so the connection is left as ExecuteScalar leaves it.
    ''' </summary>
    Public Function ConvertTitleToVndTitle(ByVal Title As String) As String
        Dim VendorTitle As Object = DBHelper.ExecuteScalar("SELECT dbo.ConvertTitleToVndTitle('" + Replace(Title, "'", "''") + "')")
        ' A SQL NULL result becomes an empty string.
        If Not IsDBNull(VendorTitle) Then
            Return VendorTitle.ToString()
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Writes pending changes in a fixed order: added and modified contacts, added and modified
    ''' addresses, then deleted address links and deleted contact links, and finally AcceptChanges.
    ''' Each saved row receives the ids returned by the stored procedures, so new rows carry
    ''' database keys after the call.
    ''' </summary>
    Public Function SaveAddressesAndContacts(ByVal AddressesAndContacts As dsAddressesAndContacts) As dsAddressesAndContacts
        Dim cmdSave As New SqlClient.SqlCommand
        Try

            ' Unchanged rows fall through the Select Case and are not written.
            For Each Row As dsAddressesAndContacts.ContactsRow In AddressesAndContacts.Contacts.Rows
                Select Case Row.RowState
                    Case DataRowState.Added
                        ' A title with no code is converted to its vendor title code before
                        ' saving, so the code is what reaches the cross-reference.
                        If Row.Title.Trim().Length > 0 And Row.TitleCd.Trim().Length = 0 Then
                            Row.TitleCd = ConvertTitleToVndTitle(Row.Title.Trim())
                        End If
                        'Save contact information first
                        Row.ContactID = CStr(SaveContact(CInt(Row.ContactID), Row.Salutation, Row.FirstName, Row.MiddleInitial, Row.LastName, Row.Suffix, _
                                                         Row.Telephone, Row.Extension, Row.CellNumber, Row.FaxNumber, Row.SSN, Row.EmailAddress1, Row.EmailAddress2, Row.WicStores, Row.NonWICStores, Row.DateOfBirth))
                        ' The contact is saved before the cross-reference because the
                        ' cross-reference needs the ContactID that SaveContact returns; an id of
                        ' zero or less in the row makes SaveContact send NULL for it.
                        Row.ContactCrossRefID = SaveContactCrossRef(Row.ContactCrossRefID, Row.TableName, Row.TableKey, CType(Row.ContactID, Integer), Row.ContactType, Row.Active, Row.PercentageOfType, Row.TitleCd, Row.DateAssociated, Row.DateDisassociated)
                    Case DataRowState.Modified
                        If Row.Title.Trim().Length > 0 And Row.TitleCd.Trim().Length = 0 Then
                            Row.TitleCd = ConvertTitleToVndTitle(Row.Title.Trim())
                        End If

                        Row.ContactID = CStr(SaveContact(CInt(Row.ContactID), Row.Salutation, Row.FirstName, Row.MiddleInitial, Row.LastName, Row.Suffix, _
                                                         Row.Telephone, Row.Extension, Row.CellNumber, Row.FaxNumber, Row.SSN, Row.EmailAddress1, Row.EmailAddress2, Row.WicStores, Row.NonWICStores, Row.DateOfBirth))
                        Row.ContactCrossRefID = SaveContactCrossRef(Row.ContactCrossRefID, Row.TableName, Row.TableKey, CType(Row.ContactID, Integer), Row.ContactType, Row.Active, Row.PercentageOfType, Row.TitleCd, Row.DateAssociated, Row.DateDisassociated)
                End Select
            Next

            ' Addresses follow the same add-or-modify pattern as contacts.
            For Each Row As dsAddressesAndContacts.AddressesRow In AddressesAndContacts.Addresses.Rows
                Select Case Row.RowState
                    Case DataRowState.Added
                        'Save address information first
                        Row.AddressID = CStr(SaveAddress(CInt(Row.AddressID), Row.Address1, Row.Address2, Row.City, Row.StateCd, Row.ZIPCode, Row.LegalMunicipalityID, Row.CountyCd))
                        ' As with contacts, the address id returned by SaveAddress is passed to
                        ' the cross-reference save.
                        Row.AddressCrossRefID = SaveAddressCrossRef(Row.AddressCrossRefID, Row.TableName, Row.TableKey, CType(Row.AddressID, Integer), Row.AddressType, Row.Active)
                    Case DataRowState.Modified
                        'Save address information first
                        Row.AddressID = CStr(SaveAddress(CInt(Row.AddressID), Row.Address1, Row.Address2, Row.City, Row.StateCd, Row.ZIPCode, Row.LegalMunicipalityID, Row.CountyCd))
                        Row.AddressCrossRefID = SaveAddressCrossRef(Row.AddressCrossRefID, Row.TableName, Row.TableKey, CType(Row.AddressID, Integer), Row.AddressType, Row.Active)
                End Select
            Next

            ' Deleted rows are handled in their own pass after inserts and updates; their current
            ' values cannot be read, so the key comes from DataRowVersion.Original.
            For Each Row As dsAddressesAndContacts.AddressesRow In AddressesAndContacts.Addresses.Rows
                If Row.RowState = DataRowState.Deleted Then
                    DeleteAddressCrossRef(CType(Row("AddressCrossRefID", DataRowVersion.Original), Integer))
                End If
            Next

            For Each Row As dsAddressesAndContacts.ContactsRow In AddressesAndContacts.Contacts.Rows
                If Row.RowState = DataRowState.Deleted Then
                    DeleteContactCrossRef(CType(Row("ContactCrossRefID", DataRowVersion.Original), Integer))
                End If
            Next

            ' AcceptChanges marks every row Unchanged and removes deleted rows, so it must come
            ' last, after the deleted rows' original keys have been read.
            AddressesAndContacts.AcceptChanges()

            Return AddressesAndContacts

        Catch ex As Exception
            Throw ex
        Finally
            cmdSave.Dispose()
            cmdSave = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sets only ContactID on a new Contact and lets DBHelper.Load fill the rest.
    ''' </summary>
    Public Function GetContact(ByVal ContactID As Integer) As Common.Contact
        Try
            Dim thisContact As New Common.Contact
            thisContact.ContactID = ContactID
            DBHelper.Load(thisContact)
            Return thisContact
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sets only ContactCrossRefID on a new cross-reference and lets DBHelper.Load fill the rest.
    ''' </summary>
    Public Function GetContactCrossRef(ByVal ContactCrossRefID As Integer) As Common.ContactCrossRef
        Try
            Dim thisContact As New Common.ContactCrossRef
            thisContact.ContactCrossRefID = ContactCrossRefID
            DBHelper.Load(thisContact)
            Return thisContact
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads the cross-references for a table name and key, then attaches the full Contact to each
    ''' one with a nonzero ContactID, one GetContact call per entry.
    ''' </summary>
    Public Function GetContactCrossRefs(ByVal TableName As String, ByVal TableKey As Integer) As Common.ContactCrossRefs
        Dim filters As New Filters()
        Dim contactCrossRefs As New Common.ContactCrossRefs
        Try
            filters.Add(New Filter("TableName", OperatorType.Equal, TableName))
            ' TableKey is compared as an Integer here, while GetAddressCrossRefs compares its key
            ' as text.
            filters.Add(New Filter("TableKey", OperatorType.Equal, TableKey))
            DBHelper.Search(Common.Mapping.ContactCrossRefMapping.GetMappings, contactCrossRefs, filters)
            For Each contactCrossRef As Common.ContactCrossRef In contactCrossRefs
                ' Each GetContact call runs its own close check, so outside a transaction the
                ' connection may close between entries.
                If contactCrossRef.ContactID <> 0 Then contactCrossRef.Contact = GetContact(contactCrossRef.ContactID)
            Next
            Return contactCrossRefs
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing when all five name parts are blank; otherwise builds filters from the
    ''' non-blank parts.
    ''' </summary>
    Public Function GetContactsByName(ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal Suffix As String) As Common.Contacts
        Dim filters As New Filters()
        Dim contacts As Common.Contacts = Nothing
        Try
            ' Trim is measured on each part, so a part made only of spaces counts as blank.
            If Salutation.Trim.Length > 0 Or FirstName.Trim.Length > 0 Or MiddleInitial.Trim.Length > 0 Or Trim(LastName).Length > 0 Or Suffix.Trim.Length > 0 Then
                contacts = New Common.Contacts
                If Salutation.Trim.Length > 0 Then filters.Add(New Filter("Salutation", OperatorType.Equal, Salutation))
                ' First, middle and last names match by prefix after trimming, while salutation
                ' and suffix must match exactly as passed.
                If FirstName.Trim.Length > 0 Then filters.Add(New Filter("FirstName", OperatorType.StartWith, FirstName.Trim))
                If MiddleInitial.Trim.Length > 0 Then filters.Add(New Filter("MiddleInitial", OperatorType.StartWith, MiddleInitial.Trim))
                If LastName.Trim.Length > 0 Then filters.Add(New Filter("LastName", OperatorType.StartWith, LastName.Trim))
                If Suffix.Trim.Length > 0 Then filters.Add(New Filter("Suffix", OperatorType.Equal, Suffix))
                DBHelper.Search(Common.Mapping.ContactMapping.GetMappings, contacts, filters)
            End If
            Return contacts
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves through the field-level overload and then reloads the contact by the returned id, so
    ''' the caller receives the stored values, including a newly assigned id.
    ''' </summary>
    Public Function SaveContact(ByVal ThisContact As Common.Contact) As Common.Contact
        Try
            Dim ContactID As Integer = SaveContact(ThisContact.ContactID, ThisContact.Salutation, ThisContact.FirstName, _
                                                   ThisContact.MiddleInitial, ThisContact.LastName, ThisContact.Suffix, _
                                                   ThisContact.Telephone, ThisContact.Extension, ThisContact.CellNumber, _
                                                   ThisContact.FaxNumber, ThisContact.SSN, ThisContact.EmailAddress1, _
                                                   ThisContact.EmailAddress2, ThisContact.WICStores, ThisContact.NonWICStores, _
                                                   ThisContact.DateOfBirth)
            ' The reloaded object replaces the parameter, and that is what is returned.
            ThisContact = GetContact(ContactID)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return ThisContact
    End Function


    ''' <summary>
    ''' Calls uspAddOrUpdateContact and returns the id from its ContactIDOut output. A ContactID of
    ''' zero or less and empty text fields are sent as NULL, blank store counts are sent as 0, and
    ''' the date of birth is sent as NULL when it equals the sentinel date literal used below.
    ''' </summary>
    Public Function SaveContact(ByVal ContactID As Integer, ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, _
                                ByVal LastName As String, ByVal Suffix As String, ByVal Telephone As String, ByVal Extension As String, _
                                ByVal CellNumber As String, ByVal FaxNumber As String, ByVal SSN As String, ByVal EmailAddress1 As String, _
                                ByVal EmailAddress2 As String, ByVal WICStores As String, ByVal NonWICStores As String, _
                                ByVal DateOfBirth As Date) As Integer
        Dim cmdSave As New SqlClient.SqlCommand
        Dim param As SqlClient.SqlParameter
        Dim newContactId As Integer = 0

        Try

            cmdSave.Connection = CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)
            cmdSave.CommandType = CommandType.StoredProcedure

            cmdSave.CommandText = "uspAddOrUpdateContact"

            ' The command runs on DBHelper's connection cast to SqlConnection, and the Finally
            ' closes it under the same transaction rule as elsewhere.
            param = cmdSave.Parameters.Add("ContactID", SqlDbType.Int)
            If ContactID > 0 Then
                param.Value = ContactID
            Else
                param.Value = DBNull.Value
            End If

            ' The sizes given here bound what is sent for each text field.
            param = cmdSave.Parameters.Add("Salutation", SqlDbType.VarChar, 5)
            If Salutation <> "" Then
                param.Value = Salutation
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("FirstName", SqlDbType.VarChar, 20)
            If FirstName <> "" Then
                param.Value = FirstName
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("MiddleInitial", SqlDbType.VarChar, 1)
            If MiddleInitial <> "" Then
                param.Value = MiddleInitial
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("LastName", SqlDbType.VarChar, 25)
            If LastName <> "" Then
                param.Value = LastName
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("Suffix", SqlDbType.VarChar, 5)
            If Suffix <> "" Then
                param.Value = Suffix
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("Telephone", SqlDbType.VarChar, 10)
            If Telephone <> "" Then
                param.Value = Telephone
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("Extension", SqlDbType.VarChar, 8)
            If Extension <> "" Then
                param.Value = Extension
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("CellNumber", SqlDbType.VarChar, 10)
            If CellNumber <> "" Then
                param.Value = CellNumber
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("FaxNumber", SqlDbType.VarChar, 10)
            If FaxNumber <> "" Then
                param.Value = FaxNumber
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("SSN", SqlDbType.VarChar, 9)
            If SSN <> "" Then
                param.Value = SSN
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("EmailAddress1", SqlDbType.VarChar, 100)
            If EmailAddress1 <> "" Then
                param.Value = EmailAddress1
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("EmailAddress2", SqlDbType.VarChar, 100)
            If EmailAddress2 <> "" Then
                param.Value = EmailAddress2
            Else
                param.Value = DBNull.Value
            End If
            param = cmdSave.Parameters.Add("WICStores", SqlDbType.Decimal, 10)
            ' A Nothing or blank count becomes 0, and other text goes through CDec, so 12 or 12.5
            ' is accepted while non-numeric text throws.
            If WICStores Is Nothing OrElse WICStores.Trim = "" Then
                param.Value = 0
            Else
                param.Value = CDec(WICStores)
            End If


            param = cmdSave.Parameters.Add("NonWICStores", SqlDbType.Decimal, 10)
            If NonWICStores Is Nothing OrElse NonWICStores.Trim = "" Then
                param.Value = 0
            Else
                param.Value = CDec(NonWICStores)
            End If


            param = cmdSave.Parameters.Add("DateOfBirth", SqlDbType.DateTime)
            ' A DateOfBirth equal to the sentinel literal is stored as NULL, so callers pass that
            ' value to leave the date empty.
            If DateOfBirth <> #1/1/1900# Then
                param.Value = DateOfBirth
            Else
                param.Value = DBNull.Value
            End If

            ' The output parameter is added last, after every input.
            param = cmdSave.Parameters.Add("ContactIDOut", SqlDbType.Int)
            param.Direction = ParameterDirection.Output

            cmdSave.ExecuteNonQuery()

            ' param still refers to ContactIDOut, the last parameter added, so its Value holds the
            ' id the procedure set.
            newContactId = CType(param.Value, Integer)

        Catch ex As Exception
            ' Throw with no argument keeps the original stack trace.
            Throw
        Finally
            cmdSave.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return newContactId
    End Function


    ''' <summary>
    ''' Calls uspAddOrUpdateContactCrossRef and returns the id from ContactCrossRefIDOut. Empty
    ''' texts, a cross-reference id of zero or less, a ContactID of exactly zero and the sentinel
    ''' dates are sent as NULL.
    ''' </summary>
    Public Function SaveContactCrossRef(ByVal ContactCrossRefID As Integer, ByVal TableName As String, _
                                        ByVal TableKey As String, ByVal ContactID As Integer, _
                                        ByVal ContactType As String, ByVal Active As String, _
                                        ByVal PercentageOfType As Single, ByVal TitleCd As String, _
                                        ByVal DateAssociated As Date, ByVal DateDisassociated As Date) As Integer
        Dim cmdSave As New SqlClient.SqlCommand
        Dim param As SqlClient.SqlParameter
        Dim newContactCrossRefID As Integer = 0

        Try

            cmdSave.Connection = CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)
            cmdSave.CommandType = CommandType.StoredProcedure

            cmdSave.CommandText = "uspAddOrUpdateContactCrossRef"

            param = cmdSave.Parameters.Add("ContactCrossRefID", SqlDbType.Int)
            If ContactCrossRefID > 0 Then
                param.Value = ContactCrossRefID
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("TableName", SqlDbType.VarChar, 10)
            If TableName <> "" Then
                param.Value = TableName
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("TableKey", SqlDbType.VarChar, 10)
            If TableKey <> "" Then
                param.Value = TableKey
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("ContactID", SqlDbType.Int)
            ' This test uses <> 0 rather than > 0, so a negative ContactID is sent as a value.
            If ContactID <> 0 Then
                param.Value = ContactID
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("ContactType", SqlDbType.VarChar, 10)
            If ContactType <> "" Then
                param.Value = ContactType
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("Active", SqlDbType.Char, 1)
            If Active <> "" Then
                param.Value = Active
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("PercentageOfType", SqlDbType.Decimal, 5)
            ' Zero is a valid percentage and is sent as is; only a negative value, such as -1, is
            ' sent as NULL.
            If PercentageOfType >= 0 Then
                param.Value = PercentageOfType
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("TitleCD", SqlDbType.VarChar, 2)
            If TitleCd <> "" Then
                param.Value = TitleCd
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("DateAssociated", SqlDbType.DateTime)
            ' Both association dates use the same sentinel literal as the date of birth in
            ' SaveContact.
            If DateAssociated <> #1/1/1900# Then
                param.Value = DateAssociated
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("DateDisassociated", SqlDbType.DateTime)
            If DateDisassociated <> #1/1/1900# Then
                param.Value = DateDisassociated
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("ContactCrossRefIDOut", SqlDbType.Int)
            param.Direction = ParameterDirection.Output

            cmdSave.ExecuteNonQuery()

            newContactCrossRefID = CType(param.Value, Integer)

        Catch ex As Exception
            Throw
        Finally
            cmdSave.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return newContactCrossRefID
    End Function

    ''' <summary>
    ''' Deletes one link row by its integer id; the contact it pointed to is not deleted.
    ''' </summary>
    Public Sub DeleteContactCrossRef(ByVal ContactCrossRefID As Integer)
        Dim cmdSave As New SqlClient.SqlCommand

        Try

            cmdSave.Connection = CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)
            cmdSave.CommandType = CommandType.Text

            ' The id is converted with ToString and appended without quotes.
            cmdSave.CommandText = "DELETE FROM ContactCrossRef WHERE ContactCrossRefID = " & ContactCrossRefID.ToString

            cmdSave.ExecuteNonQuery()

            Return

        Catch ex As Exception
            Throw
        Finally
            cmdSave.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Sets only AddressID on a new Address and lets DBHelper.Load fill the rest.
    ''' </summary>
    Public Function GetAddress(ByVal AddressID As Integer) As Common.Address
        Try
            Dim thisAddress As New Common.Address
            thisAddress.AddressID = AddressID
            DBHelper.Load(thisAddress)
            Return thisAddress
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetAddressCrossRef(ByVal AddressCrossRefID As Integer) As Common.AddressCrossRef
        Try
            Dim thisAddress As New Common.AddressCrossRef
            thisAddress.AddressCrossRefID = AddressCrossRefID
            DBHelper.Load(thisAddress)
            Return thisAddress
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads the address cross-references for a table name and key, then attaches the full Address
    ''' to each one with a nonzero AddressID.
    ''' </summary>
    Public Function GetAddressCrossRefs(ByVal TableName As String, ByVal TableKey As String) As Common.AddressCrossRefs
        Dim filters As New Filters()
        Dim addressCrossRefs As New Common.AddressCrossRefs
        Try
            filters.Add(New Filter("TableName", OperatorType.Equal, TableName))
            ' TableKey is compared as text here, unlike the Integer key in GetContactCrossRefs.
            filters.Add(New Filter("TableKey", OperatorType.Equal, TableKey))
            DBHelper.Search(Common.Mapping.AddressCrossRefMapping.GetMappings, addressCrossRefs, filters)
            For Each addressCrossRef As Common.AddressCrossRef In addressCrossRefs
                If addressCrossRef.AddressID <> 0 Then addressCrossRef.Address = GetAddress(addressCrossRef.AddressID)
            Next
            Return addressCrossRefs
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves through the field-level overload and reloads the address by the returned id, so the
    ''' caller gets the stored row, including a new id.
    ''' </summary>
    Public Function SaveAddress(ByVal ThisAddress As Common.Address) As Common.Address
        Try
            Dim iAddressId As Integer = SaveAddress(ThisAddress.AddressID, ThisAddress.Address1, ThisAddress.Address2, _
                                                    ThisAddress.City, ThisAddress.StateCd, ThisAddress.ZIPCode, _
                                                    ThisAddress.LegalMunicipalityID, ThisAddress.CountyCd)
            ' The reloaded object replaces the parameter, and that is what is returned.
            ThisAddress = GetAddress(iAddressId)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return ThisAddress
    End Function


    ''' <summary>
    ''' Calls uspAddOrUpdateAddress, sending NULL for empty fields and for an AddressID of zero or
    ''' less, and returns the id from AddressIDOut.
    ''' </summary>
    Public Function SaveAddress(ByVal AddressID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal StateCd As String, ByVal ZIPCode As String, ByVal LegalMunicipalityID As String, ByVal CountyCd As String) As Integer
        Dim cmdSave As New SqlClient.SqlCommand
        Dim param As SqlClient.SqlParameter
        Dim newAddressId As Integer = 0

        Try

            cmdSave.Connection = CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)
            cmdSave.CommandType = CommandType.StoredProcedure

            cmdSave.CommandText = "uspAddOrUpdateAddress"

            param = cmdSave.Parameters.Add("AddressID", SqlDbType.Int)
            ' An id of zero or less is sent as NULL, the same rule SaveContact applies to
            ' ContactID.
            If AddressID > 0 Then
                param.Value = AddressID
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("Address1", SqlDbType.VarChar, 50)
            If Address1 <> "" Then
                param.Value = Address1
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("Address2", SqlDbType.VarChar, 50)
            If Address2 <> "" Then
                param.Value = Address2
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("City", SqlDbType.VarChar, 30)
            If City <> "" Then
                param.Value = City
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("StateCd", SqlDbType.VarChar, 2)
            If StateCd <> "" Then
                param.Value = StateCd
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("ZIPCode", SqlDbType.VarChar, 9)
            If ZIPCode <> "" Then
                param.Value = ZIPCode
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("LegalMunicipalityID", SqlDbType.VarChar, 4)
            If LegalMunicipalityID <> "" Then
                param.Value = LegalMunicipalityID
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("CountyCd", SqlDbType.VarChar, 3)
            If CountyCd <> "" Then
                param.Value = CountyCd
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("AddressIDOut", SqlDbType.Int)
            param.Direction = ParameterDirection.Output

            cmdSave.ExecuteNonQuery()

            newAddressId = CType(param.Value, Integer)

        Catch ex As Exception
            Throw
        Finally
            cmdSave.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return newAddressId
    End Function


    ''' <summary>
    ''' Calls uspAddOrUpdateAddressCrossRef and returns the id from AddressCrossRefIDOut, with the
    ''' same NULL rules as the contact cross-reference except for Active.
    ''' </summary>
    Public Function SaveAddressCrossRef(ByVal AddressCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal AddressID As Integer, ByVal AddressType As String, ByVal Active As String) As Integer
        Dim cmdSave As New SqlClient.SqlCommand
        Dim param As SqlClient.SqlParameter
        Dim newAddressCrossRefID As Integer = 0

        Try

            cmdSave.Connection = CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)
            cmdSave.CommandType = CommandType.StoredProcedure

            cmdSave.CommandText = "uspAddOrUpdateAddressCrossRef"

            param = cmdSave.Parameters.Add("AddressCrossRefID", SqlDbType.Int)
            If AddressCrossRefID > 0 Then
                param.Value = AddressCrossRefID
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("TableName", SqlDbType.VarChar, 10)
            If TableName <> "" Then
                param.Value = TableName
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("TableKey", SqlDbType.VarChar, 10)
            If TableKey <> "" Then
                param.Value = TableKey
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("AddressID", SqlDbType.Int)
            If AddressID <> 0 Then
                param.Value = AddressID
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("AddressType", SqlDbType.VarChar, 5)
            If AddressType <> "" Then
                param.Value = AddressType
            Else
                param.Value = DBNull.Value
            End If

            ' Unlike the contact cross-reference, an empty Active flag is sent as Y rather than
            ' NULL.
            param = cmdSave.Parameters.Add("Active", SqlDbType.Char, 1)
            If Active <> "" Then
                param.Value = Active
            Else
                param.Value = "Y"
            End If

            param = cmdSave.Parameters.Add("AddressCrossRefIDOut", SqlDbType.Int)
            param.Direction = ParameterDirection.Output

            cmdSave.ExecuteNonQuery()

            newAddressCrossRefID = CType(param.Value, Integer)

        Catch ex As Exception
            Throw
        Finally
            cmdSave.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return newAddressCrossRefID
    End Function

    ''' <summary>
    ''' Removes only the link row; the address row it pointed to remains.
    ''' </summary>
    Public Sub DeleteAddressCrossRef(ByVal AddressCrossRefID As Integer)
        Dim cmdSave As New SqlClient.SqlCommand

        Try

            cmdSave.Connection = CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)
            cmdSave.CommandType = CommandType.Text

            cmdSave.CommandText = "DELETE FROM AddressCrossRef WHERE AddressCrossRefID = " & AddressCrossRefID.ToString

            cmdSave.ExecuteNonQuery()

            Return

        Catch ex As Exception
            Throw
        Finally
            cmdSave.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Apostrophes in SystemName are doubled before it is quoted into the procedure call, and the
    ''' DataSet holds whatever result sets the procedure returns.
    ''' </summary>
    Public Function GetCurrentCommunicationTemplates(ByVal SystemName As String) As DataSet
        Dim ds As New DataSet
        Try
            ds = DBHelper.ExecuteDataSet("uspGetCurrentCommunicationTemplates '" + Replace(SystemName, "'", "''") + "'")
            Return ds
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs uspGetCommunicationData for the template id and lets
    ''' CommunicationData.PopulateFromDataSet read the result.
    ''' </summary>
    Public Function GetCommunicationData(ByRef CommunicationTemplateID As Integer) As CommunicationData
        Dim thisData As New CommunicationData()
        Try
            Dim ds As DataSet = Nothing
            ds = DBHelper.ExecuteDataSet("uspGetCommunicationData " + CommunicationTemplateID.ToString())
            thisData.PopulateFromDataSet(ds)

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return thisData
    End Function

    ''' <summary>
    ''' Calls uspSaveCommunicationData and returns the template and sender ids joined by a hyphen,
    ''' so 12 and 7 give 12-7. Both ids go in and come back through InputOutput parameters, so
    ''' existing ids are passed to the procedure and the resulting ids are read back.
    ''' </summary>
    Public Function SaveCommunicationData(ByVal CommData As CommunicationData) As String
        Dim cmdSave As New SqlClient.SqlCommand()
        Dim param As SqlClient.SqlParameter
        Dim templateParam As SqlClient.SqlParameter
        Dim senderParam As SqlClient.SqlParameter
        Dim returnIDs As String = ""

        Try

            cmdSave.Connection = CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)
            cmdSave.CommandType = CommandType.StoredProcedure

            cmdSave.CommandText = "uspSaveCommunicationData"

            param = cmdSave.Parameters.Add("SystemName", SqlDbType.VarChar, 50)
            If CommData.SystemName <> "" Then
                param.Value = CommData.SystemName
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("ProcessName", SqlDbType.VarChar, 50)
            If CommData.ProcessName <> "" Then
                param.Value = CommData.ProcessName
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("FunctionName", SqlDbType.VarChar, 50)
            If CommData.FunctionName <> "" Then
                param.Value = CommData.FunctionName
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("Subject", SqlDbType.VarChar, 250)
            If CommData.Subject <> "" Then
                param.Value = CommData.Subject
            Else
                param.Value = DBNull.Value
            End If

            ' The Body parameter is declared with a size of 1000000, so long message bodies fit in
            ' one parameter.
            param = cmdSave.Parameters.Add("Body", SqlDbType.VarChar, 1000000)
            If CommData.Body <> "" Then
                param.Value = CommData.Body
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("SenderName", SqlDbType.VarChar, 100)
            If CommData.SenderName <> "" Then
                param.Value = CommData.SenderName
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("SenderAddress", SqlDbType.VarChar, 100)
            If CommData.SenderAddress <> "" Then
                param.Value = CommData.SenderAddress
            Else
                param.Value = DBNull.Value
            End If

            param = cmdSave.Parameters.Add("SenderDescription", SqlDbType.VarChar, 100)
            If CommData.SenderDescription <> "" Then
                param.Value = CommData.SenderDescription
            Else
                param.Value = DBNull.Value
            End If

            ' templateParam and senderParam are kept in their own variables because param is
            ' reused for every input parameter.
            templateParam = cmdSave.Parameters.Add("CommunicationTemplateID", SqlDbType.Int)
            templateParam.Value = CommData.CommunicationTemplateID
            templateParam.Direction = ParameterDirection.InputOutput

            senderParam = cmdSave.Parameters.Add("CommunicationSenderID", SqlDbType.Int)
            senderParam.Value = CommData.CommunicationSenderID
            senderParam.Direction = ParameterDirection.InputOutput

            cmdSave.ExecuteNonQuery()

            ' Both values are read after ExecuteNonQuery, when the procedure has set them.
            returnIDs = templateParam.Value.ToString + "-" + senderParam.Value.ToString

            Return returnIDs
        Catch ex As Exception
            Throw
        Finally
            cmdSave.Dispose()
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' All five values are quoted with apostrophes doubled and passed in order to
    ''' uspLookupAddresses.
    ''' </summary>
    Public Function LookupAddress(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String) As DataSet
        Try
            Dim ds As DataSet
            ds = DBHelper.ExecuteDataSet("exec uspLookupAddresses '" + Replace(Address1, "'", "''") + "', '" + Replace(Address2, "'", "''") + "', '" + Replace(City, "'", "''") + "', '" + Replace(State, "'", "''") + "', '" + Replace(Zip, "'", "''") + "'")
            Return ds
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The three names are quoted with apostrophes doubled through String.Replace and passed in
    ''' order to uspLookupContacts.
    ''' </summary>
    Public Function LookupContacts(ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String) As DataSet
        Try
            Dim ds As DataSet
            ds = DBHelper.ExecuteDataSet("exec uspLookupContacts '" + FirstName.Replace("'", "''") + "', '" + MiddleInitial.Replace("'", "''") + "', '" + LastName.Replace("'", "''") + "'")
            Return ds
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Lists every other cross-reference that points at the same AddressId, excluding
    ''' currentAddressCrossRefID, with a readable owner type, owner name and address type. Change is
    ''' 1 in every row. Name is the first non-null of the vendor trade name, the applicant trade
    ''' name, the corporate parent name and the contact name, where an empty first name leaves only
    ''' the last name.
    ''' </summary>
    Public Function GetSharedAddresses(ByVal addressId As Integer, ByVal currentAddressCrossRefID As Integer) As DataSet
        Try
            Dim sql As String = "select CAST(1 as bit) as Change, " & _
                                "CASE when AddressCrossRef.TableName = 'VENDOR' then 'Vendor' " & _
                                "when AddressCrossRef.TableName = 'APPVENDOR' then 'Applicant' " & _
                                "when AddressCrossRef.TableName = 'CORPPRNT' then 'Corporate Parent' " & _
                                "when AddressCrossRef.TableName = 'CONTACTXR' then 'Contact (' +  case when ContactCrossRef.ContactType is null then '' " & _
                                "when ContactCrossRef.ContactType = 'AUTHAGENT' then 'AUTHORIZED AGENT' when ContactCrossRef.ContactType = 'WICCONTACT' then 'WIC CONTACT' else ContactCrossRef.ContactType end + ')' end as Type, " & _
                                "COALESCE(Vendor.Tradename, AppVendor.Tradename, CORPORATEPARENT.NAME, " & _
                                "case when LEN(Contact.Firstname) = 0 then Contact.LastName else CONTACT.FirstName + ' ' + Contact.LastName end) as Name, " & _
                                "CASE when AddressCrossRef.AddressType = 'MAIL' then 'Mailing' when AddressCrossRef.AddressType = 'PHYS' then 'Physical' when AddressCrossRef.AddressType = 'BANK' then 'Banking' end as Address_Type, " & _
                                "AddressCrossRef.AddressCrossRefID, AddressCrossRef.TableName, AddressCrossRef.TableKey, AddressCrossRef.Active, " & _
                                "AddressCrossRef.AddressID, AddressCrossRef.AddressType from AddressCrossRef " & _
                                "left join VENDOR on AddressCrossRef.TableKey = vendorid and AddressCrossRef.TableName = 'VENDOR' " & _
                                "left join APPVENDOR on AddressCrossRef.TableKey = CAST(followupactivityid as varchar(10)) and AddressCrossRef.TableName = 'APPVENDOR' " & _
                                "left join CORPORATEPARENT on AddressCrossRef.TableKey = CAST(CorporateParent.CORPORATEPARENTID as varchar(10)) and AddressCrossRef.TableName = 'CORPPRNT' " & _
                                "left join ContactCrossRef on AddressCrossRef.TableKey = CAST(ContactCrossRef.ContactCrossRefID as varchar(10)) and AddressCrossRef.TableName = 'CONTACTXR' " & _
                                "left join Contact on ContactCrossRef.ContactID = Contact.ContactID " & _
                                "where AddressCrossRef.AddressId = " & addressId & _
                                " and AddressCrossRef.AddressCrossRefID <> " & currentAddressCrossRefID & " order by Name, AddressCrossRef.AddressType "

            ' Owner rows are joined by casting their ids to varchar(10) to compare with TableKey,
            ' and results are ordered by Name and then AddressType.
            Return DBHelper.ExecuteDataSet(sql)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reads DatabaseVersion, either all rows or only those whose version matches the argument
    ''' exactly.
    ''' </summary>
    Public Function GetDatabaseVersionTable(Optional ByVal version As String = "") As DataSet
        Dim ds As DataSet
        Try
            ds = New DataSet
            If version = "" Then
                ds = DBHelper.ExecuteDataSet("select * from " & DBHelper.Owner & ".DatabaseVersion")
            Else
                ds = DBHelper.ExecuteDataSet("select * from " & DBHelper.Owner & ".DatabaseVersion where version = '" & Replace(version, "'", "''") & "'")
            End If
            ' TableName here is the class constant, so the result table is named tablename.
            ds.Tables(0).TableName = TableName
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' With CheckLocalDB, asks the local database's ClinicIsOffline function and treats only Y as
    ''' offline. Otherwise counts rows in the synchronization clinics table with IsOnline = 0 for
    ''' the agency and site, and any match means offline.
    ''' </summary>
    Public Function ClinicIsOffline(ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal CheckLocalDB As Boolean) As Boolean
        Dim OfflineAlready As Boolean = False

        Try
            Dim OfflineStr As String
            Dim sqlString As String

            If CheckLocalDB Then
                ' OfflineStr starts as N, so when no local connection can be made the clinic reads
                ' as online.
                OfflineStr = "N"
                Dim Conn As SqlClient.SqlConnection = GetConnectionToLocalDB()
                If Conn IsNot Nothing Then
                    ' Using disposes the local connection when done, which also closes it.
                    Using Conn
                        Using cmd As New SqlClient.SqlCommand
                            cmd.Connection = Conn
                            cmd.CommandText = "SELECT dbo.ClinicIsOffline('" + Replace(AgencyID, "'", "''") + "', '" + Replace(ServiceSiteID, "'", "''") + "')"
                            cmd.CommandType = CommandType.Text
                            OfflineStr = CStr(cmd.ExecuteScalar)
                        End Using
                    End Using
                End If
                ' Any value other than Y, including N, means not offline.
                If OfflineStr = "Y" Then
                    OfflineAlready = True
                Else
                    OfflineAlready = False
                End If
            Else
                ' The agency and site ids have apostrophes doubled before they are quoted into the
                ' count query.
                sqlString = "SELECT COUNT(*)               " + vbCrLf + _
                            "FROM   MIMETO_Clinics         C  " + vbCrLf + _
                            "WHERE  C.IsOnline      = 0" + vbCrLf + _
                            "AND    C.AgencyID      = '" + Replace(AgencyID, "'", "''") + "'" + vbCrLf + _
                            "AND    C.ServiceSiteID = '" + Replace(ServiceSiteID, "'", "''") + "'"
                If DBHelper.ExecuteScalar(sqlString) > 0 Then
                    OfflineAlready = True
                End If
            End If

        Catch ex As SqlClient.SqlException
            ' A SqlException from either path gives false instead of an error.
            OfflineAlready = False
            Return OfflineAlready
        Catch ex As Exception
            ' Exceptions other than SqlException are rethrown with their original stack.
            Throw
        End Try

        Return OfflineAlready
    End Function

    ''' <summary>
    ''' Builds and opens a SqlConnection from four encrypted session values: each of T1 to T4 must
    ''' be non-empty, and each is decrypted with the key and IV from GetParts into server, database,
    ''' user and password. Returns Nothing when any value is missing or when loading, decrypting or
    ''' opening fails; otherwise the caller receives an open connection and must dispose it.
    ''' </summary>
    Public Shared Function GetConnectionToLocalDB() As SqlClient.SqlConnection
        'This connection is set to nothing so the connection object doesn't need to be active when we have a Custom version of Connectionstring.
        Dim Conn As New SqlClient.SqlConnection

        Try
            Dim thisSession As SessionSettings = SessionSettings.Load(True)
            Dim cryptoProvider As New DRALENIA.BPDS.Security.CryptographicProvider
            Dim Key As String = ""
            Dim IVKey As String = ""
            ' Key and IVKey start empty and are filled by GetParts before any decryption.
            WIC.Common.Utilities.GetParts(Key, IVKey)
            ' Every one of the four values must be present; one missing value skips the connection
            ' entirely.
            If thisSession.T1 IsNot Nothing AndAlso thisSession.T1 <> "" AndAlso _
                thisSession.T2 IsNot Nothing AndAlso thisSession.T2 <> "" AndAlso _
                thisSession.T3 IsNot Nothing AndAlso thisSession.T3 <> "" AndAlso _
                thisSession.T4 IsNot Nothing AndAlso thisSession.T4 <> "" Then
                Dim Server As String = cryptoProvider.Decrypt(thisSession.T1, Key, IVKey)
                Dim IntDB As String = cryptoProvider.Decrypt(thisSession.T2, Key, IVKey)
                Dim SqlUser As String = cryptoProvider.Decrypt(thisSession.T3, Key, IVKey)
                Dim SqlPassword As String = cryptoProvider.Decrypt(thisSession.T4, Key, IVKey)
                ' The decrypted values form a connection string that uses SQL authentication with
                ' the given user and password.
                Dim strConn As String = "Data Source=" + Server + ";Initial Catalog=" + IntDB + ";User Id=" + SqlUser + ";Password=" + SqlPassword + ";"
                Conn.ConnectionString = strConn
                ' Open is inside the Try, so a server that cannot be reached also leads to
                ' Nothing.
                Conn.Open()
            Else
                ' Returning Nothing tells callers such as ClinicIsOffline that no local database
                ' is available.
                Conn = Nothing
            End If
        Catch ex As Exception
            Conn = Nothing
        End Try

        Return Conn

    End Function

    ''' <summary>
    ''' Counts OfflineClinicFlag rows whose IsOffline is '1'; a count above zero means at least one
    ''' clinic is offline.
    ''' </summary>
    Public Function IsAtleastOneClinicOffline() As Boolean
        Try
            Dim AtLeastOneOffline As Boolean

            Dim sSQL As String = "SELECT COUNT(*) FROM OfflineClinicFlag WHERE IsOffline = '1'"

            If DBHelper.ExecuteScalar(sSQL) > 0 Then
                AtLeastOneOffline = True
            Else
                AtLeastOneOffline = False
            End If
            Return AtLeastOneOffline
        Catch ex As Exception

        End Try
    End Function

#End Region


End Class
