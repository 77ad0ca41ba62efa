' Implements DBHelper for SQL Server. It opens one SqlConnection when constructed, builds SQL text
' through SqlBuilder and the base class, turns each business object's field values into
' SqlParameters, and copies result rows back onto objects. Every command relies on shared state
' set at construction: the open connection, the "dbo" owner that prefixes table and procedure
' names, and the upper-cased user written into audit columns. When the base Transaction is set,
' each write command joins it. Insert sends a whole batch and reads its result row back. Load and
' RowDoesExist swap an object's field mappings in for the call and restore them afterwards.
Imports System.Text
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient

Public Class SQLServerHelper
    Inherits DBHelper

    ''' <summary>
    ''' This creates the SQL server helper class to handle the database objects
    ''' specific to this database. The connection specified will be used for all
    ''' database accesses. The userid specified will be used to populate
    ''' audit columns in the schema.
    ''' </summary>
    Public Sub New(ByVal dataSource As String, ByVal userId As String, ByVal schemaID As String, _
                        ByVal connectionUser As String, ByVal connectionPassword As String)

        ' Parameter names use the "@" prefix and nulls are sent as DBNull.Value, the forms
        ' SqlClient expects.
        HistoryEnabled = True
        ParameterPrefix = "@"
        NullValue = DBNull.Value

        ' put connection string together
        DatabaseConnection = New System.Data.SqlClient.SqlConnection

        DatabaseConnection.ConnectionString = "Database=" & schemaID & _
            ";Data Source=" & dataSource & _
            ";User Id=" & connectionUser & _
            ";Password=" & connectionPassword
        ' The connection opens here, so a bad server, database or login fails at construction and
        ' not at the first query.
        DatabaseConnection.Open()

        ' set the id and owner used to create and query objects
        Owner = "dbo"
        ' Upper-cased once here; MapAllParameters writes this value into CreatedBy and UpdatedBy
        ' fields.
        User = userId.ToUpper

    End Sub
    ''' <summary>
    ''' Same setup as the constructor above, but it logs in with the current Windows identity (SSPI)
    ''' instead of a user id and password.
    ''' </summary>
    Public Sub New(ByVal dataSource As String, ByVal userId As String, ByVal schemaID As String)

        ParameterPrefix = "@"
        NullValue = DBNull.Value
        HistoryEnabled = True

        ' put connection string together
        DatabaseConnection = New System.Data.SqlClient.SqlConnection
        DatabaseConnection.ConnectionString = "Database=" & schemaID & _
           ";Server=" & dataSource & _
           ";Integrated Security=SSPI;Persist Security Info=False;"

        DatabaseConnection.Open()
        Owner = "dbo"
        User = userId.ToUpper
    End Sub

#Region " Base Methods "
    ''' <summary>
    ''' Runs the batch from SqlBuilder.GetInsertSql. MapAllParameters first sets audit values and
    ''' zeroes the identity property on PO, then binds the remaining fields.
    ''' </summary>
    Protected Overrides Sub Insert(ByVal PO As BusinessObject)
        Dim cmd As SqlClient.SqlCommand = GetCommand()
        Dim sdr As SqlClient.SqlDataReader

        Try
            'Command created to do the inserting, 
            With cmd
                .CommandText = SqlBuilder.GetInsertSql(PO.FieldMappings, Owner, Me)

                If Not Transaction Is Nothing Then _
                    .Transaction = Transaction

                ' map properties to parameters
                MapAllParameters(.Parameters, PO)

                'create sqlcommands to insert
                LogSql(cmd)
                sdr = .ExecuteReader

                ' The batch's final Select gives at most one row, holding generated output values
                ' and SCOPE_IDENTITY(). SetProperties copies it onto PO so the object carries its
                ' new keys.
                If sdr.Read Then
                    SetProperties(sdr, PO)
                End If
                ' Runs even when no row was read, so the object's original values always match
                ' what was just inserted.
                SaveOriginal(PO)
            End With
        Catch e As Exception
            Throw e
        Finally
            ' The reader is closed before the command is disposed, on success and on failure.
            If Not sdr Is Nothing Then
                sdr.Close()
            End If
            cmd.Dispose()
            cmd = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Only supplies a SqlClient command; the base Update builds the SQL and runs it, and the
    ''' command is disposed afterwards.
    ''' </summary>
    Protected Overrides Sub Update(ByVal BO As BusinessObject)
        Dim cmd As SqlClient.SqlCommand = GetCommand()

        Try
            ' the base class version is sufficient
            MyBase.Update(BO, cmd)
        Catch e As Exception
            Throw e
        Finally
            cmd.Dispose()
        End Try
    End Sub

    Public Overrides Sub Delete(ByVal PO As BusinessObject)
        'this is the delete procedure which accepts a business object
        Dim cmd As SqlClient.SqlCommand = GetCommand()
        Try
            With cmd
                .CommandText = GetDeleteSql(PO.FieldMappings, Owner)

                If Not Transaction Is Nothing Then _
                    .Transaction = Transaction

                ' map properties to parameters
                MapKeyParametersUsingOriginalFieldValues(.Parameters, PO)
                LogSql(cmd)
                .ExecuteNonQuery()
            End With
        Catch e As Exception
            Throw e
        Finally
            cmd.Dispose()
        End Try
    End Sub
#End Region

#Region " Function methods "
    ''' <summary>
    ''' Calls the stored procedure Owner.FunctionName with one input, USER_IN, and reads its return
    ''' value. Both parameters are STRING, a type that ConverttoNativeDataType does not list.
    ''' Convert.ToString turns a DBNull return into "", and Trim removes padding.
    ''' </summary>
    Public Overrides Function GetFunctionReturnString(ByVal FunctionName As String, ByVal parm1 As String) As String
        Dim cmd As SqlClient.SqlCommand = CreateCommand()

        With cmd
            .CommandType = CommandType.StoredProcedure
            .CommandText = Owner & "." & FunctionName

            .Parameters.Add(SQLServerHelper.CreateParm("USER_IN", DataType.STRING, _
                    ParameterDirection.Input, 20, parm1))

            .Parameters.Add(SQLServerHelper.CreateParm("RETURN_VALUE", DataType.STRING, _
                ParameterDirection.ReturnValue, 20, parm1))

            Try
                .ExecuteNonQuery()
                Return Convert.ToString(.Parameters("RETURN_VALUE").Value).Trim
            Catch e As Exception
                Throw e
            Finally
                .Dispose()
            End Try
        End With
    End Function

#End Region

#Region " Helper methods "
    Public Shared Function CreateParm(ByVal ParmName As String, ByVal DataType As DataType, _
                    ByVal ParmDir As ParameterDirection, ByVal Size As Integer, ByVal Val As Object) As SqlParameter
        Dim UI_Parm As New SqlClient.SqlParameter
        UI_Parm.ParameterName = ParmName
        ' The SqlDbType comes from ConverttoNativeDataType.
        UI_Parm.SqlDbType = ConverttoNativeDataType(DataType)
        UI_Parm.Direction = ParmDir
        UI_Parm.Size = Size
        UI_Parm.Value = Val

        Return UI_Parm
    End Function
#End Region

#Region " search load overrides "

    ''' <summary>
    ''' Fills a DataSet from the command and adds one new business object per row to the collection.
    ''' When mappings are given they choose the row-to-property mapping; otherwise the object's own
    ''' mappings are used.
    ''' </summary>
    Protected Overrides Sub LoadDOCollection(ByVal oCommand As IDbCommand, _
                            ByVal DOCollection As BusinessObjectCollection, Optional ByVal mappings As FieldMappings = Nothing)

        Dim BO As BusinessObject
        Dim da As New SqlClient.SqlDataAdapter
        Dim sqlSource As New DataSet
        da.SelectCommand = CType(oCommand, SqlClient.SqlCommand)

        Try
            LogSql(oCommand)
            ' A Rowstoreturn of 0 loads every row. Otherwise rows are fetched from the start, up
            ' to Rowstoreturn + 1; for example, 50 loads at most 51 rows into a table named
            ' "Table".
            If Rowstoreturn = 0 Then
                da.Fill(sqlSource)
            Else
                da.Fill(sqlSource, 0, Rowstoreturn + 1, "Table")
            End If

            Dim dr As System.Data.DataRow
            For Each dr In sqlSource.Tables(0).Rows()

                ' The element type is found by reflection: a fresh instance of the return type of
                ' the first property that reflection lists for the collection's class. No object
                ' is reused between rows.
                BO = CType(System.Activator.CreateInstance(DOCollection.GetType().GetDefaultMembers()(0).ReflectedType.GetProperties()(0).GetGetMethod(False).ReturnType), BusinessObject)

                If mappings IsNot Nothing Then
                    Load(dr, mappings, BO)
                Else
                    Load(dr, BO)
                End If

                DOCollection.Add(BO)
                BO = Nothing
            Next
        Catch ex As SqlException
            Throw (ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Loads BO's column values by primary key using DataMap. If no row matches, BO is left
    ''' unchanged.
    ''' </summary>
    Public Overrides Sub Load(ByRef BO As BusinessObject, ByVal DataMap As FieldMappings)

        'This will get the data from a data object using the standard SQL.
        'The property names will be replaced by the column names and the where
        'clause generated will be based on key columns.

        'Create initial command
        Dim cmd As SqlClient.SqlCommand = GetCommand()
        Dim sdr As SqlClient.SqlDataReader
        Dim tmp As FieldMappings

        tmp = BO.FieldMappings
        Try


            With cmd
                'use the supplied mappings while loading the object
                BO.FieldMappings = DataMap
                .CommandText = GetSelectSqlByPrimaryKey(DataMap, Owner)


                'Add all the key parameters to the command, setting their value to the key values 
                'Return the first record from the read and populate the object with it's values
                MapKeyParameters(.Parameters, BO)

                LogSql(cmd)
                sdr = .ExecuteReader
                If sdr.Read Then
                    SetProperties(sdr, BO)
                End If

            End With
        Catch e As Exception
            Throw e
        Finally
            If sdr IsNot Nothing AndAlso Not sdr.IsClosed Then
                sdr.Close()
            End If
            cmd.Dispose()
            sdr = Nothing
            ' Restores the caller's mappings in Finally, so BO keeps its own mappings even when
            ' the query throws.
            BO.FieldMappings = tmp
        End Try

    End Sub
    ''' <summary>
    ''' Counts rows that match BO's key values under DataMap. It swaps the mappings in and out in
    ''' the same way Load does.
    ''' </summary>
    Public Overrides Function RowDoesExist(ByRef BO As BusinessObject, ByVal DataMap As FieldMappings) As Boolean
        'This will check to see if a row with the existing keys exists in the like DB.
        Dim cmd As SqlClient.SqlCommand = GetCommand()
        Dim holdDataMap As FieldMappings = BO.FieldMappings

        Try
            With cmd
                BO.FieldMappings = DataMap
                .CommandText = GetRowCountByPrimaryKey(DataMap, Owner)

                ' map keys to parameters
                MapKeyParameters(.Parameters, BO)

                LogSql(cmd)
                ' The scalar count is converted to Short; any count above zero means the row
                ' exists.
                Dim Count As Short = CType(.ExecuteScalar, Short)
                If Count > 0 Then Return True Else Return False
            End With
        Catch e As Exception
            Throw e
        Finally
            cmd.Dispose()
            BO.FieldMappings = holdDataMap
        End Try
    End Function

    ''' <summary>
    ''' Maps the framework's data types to SqlDbType; INT32 maps to Decimal. Any type not listed
    ''' returns Nothing, which for this enum is its zero value, SqlDbType.BigInt.
    ''' </summary>
    Public Shared Function ConverttoNativeDataType(ByVal DataType As DataType) As SqlDbType
        Select Case DataType
            Case DataAccess.DataType.INT32
                Return SqlDbType.Decimal
            Case DataAccess.DataType.BINARY
                Return SqlDbType.Binary
            Case DataAccess.DataType.CHAR
                Return SqlDbType.Char
            Case DataAccess.DataType.DATETIME
                Return SqlDbType.DateTime
            Case DataAccess.DataType.VARCHAR
                Return SqlDbType.VarChar
            Case Else
                Return Nothing
        End Select

    End Function
    'Base DBHelper MapAllParameters calls this function. If it is not overridden it uses generic parameterCollection.Add which will throw exception when used by SQL SERVER.
    Protected Overloads Overrides Sub MapAllParameters(ByVal parameters As System.Data.IDataParameterCollection, _
                          ByVal obj As BusinessObject)

        Dim i As Integer
        Dim propertyValue As Object
        Dim fieldType As FieldMapping.FieldTypeEnum
        Dim fm As FieldMapping
        Dim fv As FieldValue

        ' add input parameters for settable properties
        With parameters
            ' FieldValues and FieldMappings are both read by index i, so the two lists must be in
            ' the same order.
            For i = 0 To obj.FieldMappings.Count - 1

                fv = obj.FieldValues(i)
                fm = obj.FieldMappings.Item(i)
                fieldType = fm.FieldType

                ' if the field is a normal "database stored" field, the add it
                ' (i.e. don't do special handling of Generator or AutoIncrement
                ' fields - for inserts, we do that seperately elsewhere;  for
                ' updates we don't add them to the parameter collection at
                ' all).
                If fieldType = FieldMapping.FieldTypeEnum.Normal Then

                    ' A Boolean stored in anything but CHAR_1 is sent as "Y" or "N". A Boolean
                    ' stored as CHAR_1 falls through to the branches below.
                    If fm.PropertyType = "Boolean" And fm.DatabaseType <> DataType.CHAR_1 Then
                        propertyValue = IIf(obj.GetValue(fv.PropertyName) = True, "Y", "N")

                    ElseIf fm.PropertyType = "String" And fm.DatabaseType = DataType.INT32 Then

                        propertyValue = obj.GetValue(fm.PropertyName)
                        Dim str As String = CStr(propertyValue)
                        ' A blank or all-space string becomes NULL; otherwise the text must parse
                        ' as a decimal, so "42" is sent as 42D.
                        If str.Trim.Length = 0 Then
                            propertyValue = DBNull.Value
                        Else
                            propertyValue = Convert.ToDecimal(str)
                        End If

                    ElseIf fm.PropertyType = "String" And fm.DatabaseType = DataType.VARCHAR Then

                        propertyValue = obj.GetValue(fm.PropertyName)
                        Dim str As String = CStr(propertyValue)
                        If str.Trim.Length = 0 Then
                            propertyValue = DBNull.Value
                        End If

                    ElseIf fm.DatabaseType = DataType.DATETIME Then
                        propertyValue = obj.GetValue(fm.PropertyName)
                        ' An unset date (the default, January 1 of year 1) is sent as NULL.
                        If propertyValue = New Date Then
                            propertyValue = DBNull.Value
                        End If
                    Else
                        propertyValue = obj.GetValue(fv.PropertyName)
                    End If

                ElseIf fieldType = FieldMapping.FieldTypeEnum.ForeignKey Then
                    propertyValue = obj.GetValue(fv.PropertyName)
                    ' A foreign key of 0 means there is no parent row and is sent as NULL.
                    If propertyValue = 0 Then
                        propertyValue = DBNull.Value
                    End If

                ElseIf fieldType = FieldMapping.FieldTypeEnum.CreatedBy Or _
                        fieldType = FieldMapping.FieldTypeEnum.UpdatedBy Then

                    ' Audit fields get the helper's user and the current time, and the same values
                    ' are written back so the object matches the stored row.
                    propertyValue = User
                    obj.SetValue(fm.PropertyName, propertyValue)

                ElseIf fieldType = FieldMapping.FieldTypeEnum.CreationTime Or _
                        fieldType = FieldMapping.FieldTypeEnum.UpdatedTime Then

                    propertyValue = Now
                    obj.SetValue(fm.PropertyName, propertyValue)

                ElseIf fieldType = FieldMapping.FieldTypeEnum.AutoIncrement Then
                    ' The identity property is zeroed before the insert; its real value comes back
                    ' later through SCOPE_IDENTITY().
                    propertyValue = 0
                    obj.SetValue(fm.PropertyName, propertyValue)
                End If

                ' A Nothing value is replaced by a default that depends on the property type.
                ' Other property types stay Nothing.
                If propertyValue Is Nothing Then

                    ' --- this SHOULD be the case, but we can be forgiving
                    ' if the value is null, then we must represent a null value in a certain way
                    If fm.PropertyType = "String" Then
                        propertyValue = ""
                    ElseIf fm.PropertyType = "Decimal" Then
                        propertyValue = DBNull.Value
                    ElseIf fm.PropertyType = "Boolean" Then
                        propertyValue = False
                    End If
                End If

                ' we don't need to pass generated params
                If ((fm.FieldType <> FieldMapping.FieldTypeEnum.AutoIncrement) AndAlso (fm.Generator Is Nothing)) Then
                    'dont need to pass the mode param, and we never pass result params
                    Try
                        ' Only non-identity fields without a generator get a parameter, named "@"
                        ' plus the column name. These are the names that SqlBuilder's VALUES list
                        ' refers to.
                        .Add(NewInputParameter(fm, propertyValue))
                    Catch e As Exception
                        Throw e
                    End Try
                End If
            Next

        End With

    End Sub

    Protected Overrides Function NewInputParameter(ByVal fieldMapping As FieldMapping, ByVal propertyValue As Object) As IDataParameter

        ' Builds a parameter from the field's column name, database type and length.
        Return SQLServerHelper.CreateParm("@" & fieldMapping.ColumnName, fieldMapping.DatabaseType, ParameterDirection.Input, fieldMapping.Length, propertyValue)

    End Function
    Protected Overrides Function NewInputParameter(ByVal propertyName As String, ByVal propertyValue As Object, ByVal obj As BusinessObject) As IDataParameter

        ' Finds the mapping by property name and throws when the object has no such mapping.
        Dim fm As FieldMapping = obj.FieldMappings.Item(propertyName)
        If fm Is Nothing Then
            Throw New Exception("FieldMapping not specified for " & propertyName)
        End If
        Return SQLServerHelper.CreateParm("@" & fm.ColumnName, fm.DatabaseType, ParameterDirection.Input, fm.Length, propertyValue)

    End Function


#Region " search overrides "
    ''' <summary>
    ''' Runs an unfiltered select over the mapped table. The order-by and group-by text is appended
    ''' after property names are swapped for column names.
    ''' </summary>
    Public Overrides Sub Search(ByVal Mappings As FieldMappings, ByVal DOCOllection As BusinessObjectCollection)
        If Mappings Is Nothing Then Throw New Exception("FieldMappings must be provided!")
        If DOCOllection Is Nothing Then Throw New Exception("DataObjectCollection must be provided!")
        Dim oCommand As SqlClient.SqlCommand = Nothing

        Try
            oCommand = GetCommand()
            oCommand.CommandType = CommandType.Text
            oCommand.CommandText = GetSelectSql(Mappings, Owner)
            ' Add the ordering to the sql
            oCommand.CommandText &= ReplacePropertyNames(Mappings, Mappings.OrderBy.ToString)
            oCommand.CommandText &= ReplacePropertyNames(Mappings, Mappings.Groupby.ToString)

            LoadDOCollection(oCommand, DOCOllection, Mappings)
        Finally
            If Not oCommand Is Nothing Then
                oCommand.Dispose()
            End If
        End Try

    End Sub

    Public Overrides Sub Search(ByVal mappings As FieldMappings, ByVal DOCOllection As BusinessObjectCollection, ByVal Filters As Filters)
        If mappings Is Nothing Then Throw New Exception("FieldMappings must be provided!")
        If DOCOllection Is Nothing Then Throw New Exception("DataObjectCollection must be provided!")
        Dim oCommand As SqlClient.SqlCommand = Nothing

        Try
            ' The where clause is built from the filters first; " where " is added only when that
            ' text is not empty.
            Dim where As String = Filters.ToString(mappings)

            oCommand = GetCommand()
            oCommand.CommandType = CommandType.Text
            oCommand.CommandText = GetSelectSql(mappings, Owner)
            If where.Length > 0 Then
                oCommand.CommandText &= " where " & where
            End If
            ' Add the ordering to the sql

            oCommand.CommandText &= ReplacePropertyNames(mappings, mappings.OrderBy.ToString)
            oCommand.CommandText &= ReplacePropertyNames(mappings, mappings.Groupby.ToString)

            LoadDOCollection(oCommand, DOCOllection, mappings)

        Catch e As Exception
            Throw e
        Finally
            If Not oCommand Is Nothing Then
                oCommand.Dispose()
            End If

        End Try

    End Sub

#End Region

#Region " data set overrides "
    ''' <summary>
    ''' Returns the same SQL that the matching Search would run, without executing it. The
    ''' collection is only checked for Nothing.
    ''' </summary>
    Public Overrides Function GetSearchSQL(ByVal Mappings As FieldMappings, ByVal DOCOllection As BusinessObjectCollection) As String
        If Mappings Is Nothing Then Throw New Exception("FieldMappings must be provided!")
        If DOCOllection Is Nothing Then Throw New Exception("DataObjectCollection must be provided!")
        Dim Sql As String = String.Empty

        Try
            ' build the sql
            Sql = GetSelectSql(Mappings, Owner)
            ' Add the ordering to the sql
            Sql &= ReplacePropertyNames(Mappings, Mappings.OrderBy.ToString)
            Sql &= ReplacePropertyNames(Mappings, Mappings.Groupby.ToString)
        Finally
            ' Assigning the result in Finally returns whatever text was built when the method
            ' exits.
            GetSearchSQL = Sql
            Sql = String.Empty
        End Try

    End Function
    ''' <summary>
    ''' Same as the overload above, with the filter clause inserted before ordering, as in the
    ''' filtered Search.
    ''' </summary>
    Public Overrides Function GetSearchSQL(ByVal mappings As FieldMappings, ByVal DOCOllection As BusinessObjectCollection, ByVal Filters As Filters) As String
        If mappings Is Nothing Then Throw New Exception("FieldMappings must be provided!")
        If DOCOllection Is Nothing Then Throw New Exception("DataObjectCollection must be provided!")

        Dim Sql As String = String.Empty

        Try
            Dim where As String = Filters.ToString(mappings)
            ' build the sql
            Sql = GetSelectSql(mappings, Owner)
            If where.Length > 0 Then
                Sql &= " where " & where
            End If

            ' Add the ordering to the sql
            Sql &= ReplacePropertyNames(mappings, mappings.OrderBy.ToString)
            Sql &= ReplacePropertyNames(mappings, mappings.Groupby.ToString)

        Catch e As Exception
            Throw e
        Finally
            GetSearchSQL = Sql
            Sql = String.Empty
        End Try

    End Function

    ''' <summary>
    ''' Runs any SQL text and returns all of its result sets. The command and the adapter are
    ''' disposed whether or not the fill succeeds.
    ''' </summary>
    Public Overrides Function ExecuteDataSet(ByVal SQLText As String) As DataSet
        Dim oCommand As IDbCommand = Me.CreateCommand
        Dim da As New SqlClient.SqlDataAdapter
        Dim sqlSource As New DataSet

        Try
            With oCommand
                .CommandType = CommandType.Text
                .CommandText = SQLText
            End With
            LogSql(oCommand)
            With da
                .SelectCommand = CType(oCommand, SqlClient.SqlCommand)
                .Fill(sqlSource)
            End With
            Return sqlSource
        Catch e As Exception
            Throw e
        Finally
            oCommand.Dispose()
            da.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Runs any SQL text and fills the caller's DataTable.
    ''' </summary>
    Public Overrides Function FillTable(ByVal SQLText As String, ByRef DataTable As DataTable)
        Dim oCommand As IDbCommand = Me.CreateCommand
        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter

        Try

            With oCommand
                .CommandType = CommandType.Text
                .CommandText = SQLText
            End With

            LogSql(oCommand)
            With da
                .SelectCommand = CType(oCommand, SqlClient.SqlCommand)
                .Fill(DataTable)

            End With
        Catch e As Exception
            Throw e
        Finally
            oCommand.Dispose()
            da.Dispose()
        End Try
    End Function
#End Region

#Region " Sql creation overrides "
    ''' <summary>
    ''' Builds the comma-separated column list. SELECT_UPDATE lists every column; SELECT_INSERT
    ''' leaves out AutoIncrement columns. For example, ID (AutoIncrement), NAME and ORDER_NO give
    ''' "NAME,ORDER_NO" for an insert. With no mappings at all the result is "*".
    ''' </summary>
    Public Overrides Function GetColumnListSql(ByVal fieldMappings As FieldMappings, ByVal Usage As ColumnListUsage) As String

        Dim i As Integer
        Dim m As FieldMapping
        Dim sql As New StringBuilder(300)
        Dim n As Integer = fieldMappings.Count

        With sql

            ' The trailing-comma removal runs only in this branch, so the "*" case is left as it
            ' is.
            If n > 0 Then
                For i = 0 To n - 1
                    m = fieldMappings.Item(i)
                    If (Usage = ColumnListUsage.SELECT_UPDATE Or (Usage = ColumnListUsage.SELECT_INSERT And m.FieldType <> FieldMapping.FieldTypeEnum.AutoIncrement)) Then
                        .Append(m.ColumnName)
                        sql.Append(",")
                    End If
                Next

                ' remove the last comma

                sql.Remove(sql.Length - 1, 1)
            Else

                ' otherwise, no fields, so use "*"
                .Append("*")

            End If
        End With

        Return sql.ToString

    End Function
#End Region


End Class
