' Maps business objects to and from database rows through one shared connection, an optional
' transaction and per-property field mappings. A provider subclass supplies parameter creation,
' insert, delete, search, column lists and the row-existence test. This base class builds the
' update, select, count and delete SQL. It converts column values into property values on load and
' property values into parameter values on save, and it records each field's original and new
' values. Save verifies the object, copies current property values into NewValue, then chooses
' insert or update from the object's state or from a row-existence query. Commands built here join
' the transaction held in a single field, so each BeginTrans must be paired with CommitTrans,
' RollbackTrans or ClearTrans.
Namespace DataAccess

Public MustInherit Class DBHelper

   Private mRowstoReturn as Long
   Private moConn As IDBConnection
   ''' <summary>
   ''' Schema owner placed before table names with a dot in every generated statement and by
   ''' AddOwner.
   ''' </summary>
   Private msOwner As String
   ''' <summary>
   ''' Current transaction: set by BeginTrans, cleared by CommitTrans, RollbackTrans and ClearTrans,
   ''' and attached to each command built by CreateCommand, GetCommand and Update.
   ''' </summary>
   private mtrans As IDbTransaction
   ''' <summary>
   ''' User name written into audit user id columns by MapNonKeyParameters.
   ''' </summary>
   Private muserId as String
   Private mhistoryEnabled as Boolean
   ''' <summary>
   ''' Prepended to column names to form parameter placeholders in generated SQL and to find
   ''' parameters by name after an insert.
   ''' </summary>
   Private mParameterPrefix As String
   ''' <summary>
   ''' Substituted for zero, blank text and default dates when MapNonKeyParameters builds parameter
   ''' values.
   ''' </summary>
   Private mNullValue As Object
   Private mCRC As Long
   Private mVerificationIsEnabled as Boolean = True
   Private mBaseInsertOnRowExistance as Boolean = False
   private mExecutionTimeOut As Integer = 0

   ''' <summary>
   ''' Each provider subclass supplies the members below; Save relies on Insert, Update(BO) and
   ''' RowDoesExist, and the SQL builders rely on GetColumnListSql and NewInputParameter.
   ''' </summary>
   Protected MustOverride Sub MapAllParameters(ByVal parameters As IDataParameterCollection, ByVal obj As BusinessObject)
   Protected MustOverride Function NewInputParameter( ByVal fieldMapping As FieldMapping,  ByVal  propertyValue As Object ) As IDataParameter
   Protected MustOverride Function NewInputParameter(propertyName as string, propertyValue as object, obj as BusinessObject) As IDataParameter
   Protected MustOverride Sub LoadDOCollection(ByVal oCommand As IDBCommand, ByVal DOCollection As BusinessObjectCollection, optional byval mappings as FieldMappings = nothing)
   Public MustOverride Function ExecuteDataSet( ByVal SQLText As String ) As DataSet
   Public MustOverride Function FillTable( ByVal SQLText As String, byref DataTable as DataTable) As Object
   Public MustOverride Function GetSearchSQL(ByVal Mappings As FieldMappings, ByVal DOCOllection As BusinessObjectCollection) As String
   Public MustOverride Function GetSearchSQL(ByVal mappings As FieldMappings, ByVal DOCOllection As BusinessObjectCollection, ByVal Filters as Filters) As String
   Public MustOverride Function GetFunctionReturnString(FunctionName As String, parm1 As String) As String
   Public MustOverride Sub Search(ByVal Mappings As FieldMappings, ByVal DOCOllection As BusinessObjectCollection)
   Public MustOverride Sub Search(ByVal mappings As FieldMappings, ByVal DOCOllection As BusinessObjectCollection, ByVal Filters as Filters)
   Protected MustOverride Sub Insert(ByVal BO as Businessobject)
   Protected MustOverride Sub Update(ByVal BO as Businessobject)
   Public MustOverride Sub Delete(ByVal PO as BusinessObject)
   Public MustOverride Sub Load(ByRef BO As BusinessObject, ByVal DataMap As FieldMappings)

   Public MustOverride Function RowDoesExist(ByRef BO As BusinessObject, ByVal DataMap As FieldMappings) As Boolean
   Public MustOverride Function GetColumnListSql(ByVal fieldMappings As FieldMappings, ByVal Usage As ColumnListUsage) As String

   ''' <summary>
   ''' Command timeout in seconds; zero, the default, makes CreateCommand double the provider's
   ''' default instead.
   ''' </summary>
   Public Property ExecutionTimeOut As Integer
   Get
      Return mExecutionTimeOut
   End Get
   Set(value As Integer)
      mExecutionTimeOut = value
   End Set
   End Property

   ''' <summary>
   ''' When True, Save asks RowDoesExist instead of IsNew, and updates write every non-key column
   ''' rather than only the changed ones.
   ''' </summary>
   Public Property BaseInsertOnRowExistance As Boolean
   Get
      Return mBaseInsertOnRowExistance
   End Get
   Set(value As Boolean)
      mBaseInsertOnRowExistance = value
   End Set
   End Property

   ''' <summary>
   ''' When False, Save skips BO.Verify and the broken-rules check.
   ''' </summary>
   Public Property VerificationIsEnabled As Boolean
   Get
      Return mVerificationIsEnabled
   End Get

   Set(value As Boolean)
      mVerificationIsEnabled = value
   End Set
   End Property

   Friend Property MyCRC() As Long
   Get
      Return mCRC
   End Get
   Set(value As Long)
      mCRC = value
   End Set
   End Property

   Public property RowstoReturn() As Long
      get
         return mRowstoReturn
   end get
   set (value as Long)
      mRowstoReturn = value
   end set
   End Property

   ''' <summary>
   ''' Represents a connection to a database
   ''' </summary>
   Public Property DatabaseConnection() As IDbConnection
      Get
         Return moConn
      End Get
      Set(ByVal Value As IDbConnection)
         moConn = Value
      End Set
   End Property

   Public Property Owner() As String
      Get
         Dim s As String = msOwner
         Return s
      End Get
      Set(ByVal Value As String)
         msOwner = Value
      End Set
   End Property

   '* Read only

   Public ReadOnly Property State() As ConnectionState
      Get
         Dim e As ConnectionState
         ' Reads straight from the connection, so it raises if no connection has been set.
         e = moConn.State
         Return e
      End Get
   End Property

   Public Property User() As String
      Get
         Return muserId
      End Get
      Set(value As String)
         muserId = value
      End Set
   End Property

   Public ReadOnly Property Transaction() As IDBTransaction
      Get
         Return mtrans
      End Get
   End Property

   Public Property HistoryEnabled as Boolean
   Get
      return mhistoryEnabled
   End Get
   Set(value As Boolean)
      mhistoryEnabled = value
   End Set
   End Property

   Public ReadOnly Property inTransaction() as boolean
   Get
      ' True from BeginTrans until CommitTrans, RollbackTrans or ClearTrans resets the field.
      Return IIF(mtrans is nothing, false, true)
   End Get
   End Property

Protected Property ParameterPrefix() As String
   Get
      Return mParameterPrefix
   End Get
   Set(ByVal value As String)
      mParameterPrefix = value
   End Set
End Property

Protected Property NullValue() As Object
   Get
      Return mNullValue
   End Get
   Set(value As Object)
      mNullValue = value
   End Set
End Property

Public Sub New(ByVal dataSource As String, ByVal Database As String, ByVal userId As String, ByVal schemaOwner As String, ByVal connectionUser As String, ByVal connectionPassword As String)
   MyBase.New
End Sub 'New

Public Sub New()
   RowstoReturn = 0
End Sub 'New

Protected Sub Open()
   moConn.Open()
End Sub 'Open

Protected Sub Close()
   ' Closes and disposes the connection but leaves the field pointing at it; Dispose below also
   ' clears the field.
   moConn.Close()
   moConn.Dispose()
End Sub 'Close

Protected Sub Dispose()
   moConn.Dispose()
   ' With the field cleared, State, Open and command creation raise until a new connection is
   ' assigned.
   moConn = Nothing
End Sub 'Dispose

Public Function BeginTrans() As IDBTransaction
   ' Starts a transaction with history turned off.
   Return BeginTrans(False)
End Function 'BeginTrans

Public Function BeginTrans(enableHistory As Boolean) As IDBTransaction
   ' Only one transaction is held; calling again replaces the field, and the earlier transaction
   ' can no longer be reached through this object.
   mtrans = DatabaseConnection.BeginTransaction()
   HistoryEnabled = enableHistory
   Return mtrans    
End Function 'Begin Trans

Public Sub CommitTrans()
   ' Raises if no transaction is active, since mtrans is then Nothing; once cleared, inTransaction
   ' turns False and new commands run outside a transaction.
   mtrans.Commit()
   mtrans.Dispose()
   mtrans = Nothing
End Sub

Public Sub RollbackTrans()
   mtrans.Rollback()
   mtrans.Dispose()
   mtrans = Nothing
End Sub

Public Sub ClearTrans()
   ' Drops the reference without committing, rolling back or disposing, so whatever else holds the
   ' transaction must finish it.
   mtrans = nothing
End Sub

''' <summary>
''' Executes a SQL statement and returns the number of rows affected.
''' </summary>

Public Function ExecuteNonQuery(ByVal SQLText As String) As Integer
   ' Commands come from CreateCommand, so they join the current transaction and use the configured
   ' timeout; the command is disposed whether execution succeeds or fails.
   Dim Command As IDbCommand = CreateCommand()
   with Command
      .CommandType = CommandType.Text
      .CommandText = SQLText
      Try
         ExecuteNonQuery = .ExecuteNonQuery()
      Catch e as Exception
         Throw (e)
      Finally
         .Dispose()
      End Try
   end with

End Function 'ExecuteNonQuery

''' <summary>
''' Executes a SQL statement and loads the results in a datareader.
''' </summary>

Public Function ExecuteReader(ByVal SQLText As String) As IDataReader
   Dim Command As IDbCommand = CreateCommand()
   with command
      .CommandType = CommandType.Text
      .CommandText = SQLText
      Try
         ' The caller must read and close the returned reader.
         ExecuteReader = .ExecuteReader()
      Catch e as Exception
         Throw (e)
      Finally
         .Dispose()
      End Try
   end with
End Function 'ExecuteReader

''' <summary>
''' Executes a SQL statement and returns the first column of the first row as a single object
''' </summary>

Public Function ExecuteScalar(ByVal SQLText As String) As Object
   Dim Command As IDbCommand = CreateCommand()
   with command
      .CommandType = CommandType.Text
      .CommandText = SQLText
      Try
         ' The provider returns Nothing when there are no rows and DBNull when the first value is
         ' null.
         ExecuteScalar = .ExecuteScalar()
      Catch e as Exception
         Throw (e)
      Finally
         .Dispose()
      End Try
   end with
End Function 'ExecuteScalar

''' <summary>
''' Instantiate a new Command with the current instance variables if
''' a transaction is active the transaction attribute is set.
''' </summary>

Protected Function CreateCommand() as IDbCommand
   dim oCommand as IDbCommand = DatabaseConnection.CreateCommand()

   ' Example: with ExecutionTimeOut 0 and a provider default of 30 seconds the command gets 60;
   ' with ExecutionTimeOut 120 it gets 120.
   If Me.ExecutionTimeOut <> 0 Then
      oCommand.CommandTimeout = Me.ExecutionTimeOut
   Else
      oCommand.CommandTimeout = oCommand.CommandTimeout * 2
   End If

   If Transaction IsNot Nothing Then
     oCommand.Transaction = Transaction
   End If
   Return oCommand
End Function

Protected Function GetCommand() As IDbCommand
   Dim oCommand As IDbCommand
   ' Unlike CreateCommand, this checks the connection first and leaves the provider's timeout
   ' unchanged.
   If DatabaseConnection Is Nothing Then
       Throw New System.Exception("Connection not set for object " & Me.GetType().Name)
   End If
  
   oCommand = DatabaseConnection.CreateCommand()

   If Transaction IsNot Nothing Then
      oCommand.Transaction = Transaction
   End If

   Return oCommand

End Function

''' <summary>
''' Used to control access to the database
''' </summary>

Public Sub VerifyConnection()
    ' Gives one message for a missing connection and another for a connection that is set but not
    ' open; it never opens the connection itself.
    If DatabaseConnection Is Nothing Then
        Throw New System.Exception("Database connection not set")
    Else
        If DatabaseConnection.State <> ConnectionState.Open Then
            Throw New System.Exception("Database connection not open")
        End If
    End If
End Sub

Protected Function AddOwner(ByVal tableName As String) As String
    ' Example: Owner sales and tableName Orders give sales.Orders; no quoting is added.
    AddOwner = Owner & "." & tableName
End Function

Public Sub Load (Byval datarow as DataRow, ByVal PO as BusinessObject)
   ' Uses the object's own mappings, then copies the loaded values into OriginalValue so the
   ' object starts out unchanged.
   SetProperties(datarow, PO.FieldMappings, PO)
   SaveOriginal (PO)
End Sub

Protected Sub Load(ByVal datarow As DataRow, ByVal mappings As FieldMappings, ByVal PO As BusinessObject)

   SetProperties(datarow, mappings, PO)

   ' Mappings are assigned before SaveOriginal because SaveOriginal looks up each field in
   ' PO.FieldMappings by property name.
   PO.FieldMappings = mappings

   SaveOriginal (PO)

End Sub


Public Sub Load(ByVal datareader As IDataReader, ByVal PO As BusinessObject)
   ' No SaveOriginal call is needed because the reader overload of SetProperties writes
   ' OriginalValue as it sets each property.
   SetProperties(datareader, PO)
End Sub

Private Function TranslateValue(ByVal fieldMapping As FieldMapping, ByVal valueIn As Object) As Object
   ' convert the found value according to the fieldMapping information

   If fieldMapping.PropertyType = "Boolean" Then
      TranslateValue = IIf(valueIn = "Y", True, False)
   Else
      If fieldMapping.PropertyType = "Integer"  _
      And fieldMapping.DatabaseType = DataType.Numeric Then
         ' SimpleDB puts the values as integers into an object wich cannot be converted 
         ' directly into a string. It does ensure that a string is passed back when you
         ' use Convert.ToString, but that messes up the classes. 
         TranslateValue = Convert.ToInt32(valueIn)
      ElseIf fieldMapping.PropertyType = "Long" _
      And fieldMapping.DatabaseType = DataType.Numeric Then
         TranslateValue = Convert.ToInt64(valueIn)
      Elseif fieldMapping.PropertyType = "String" _
      And fieldMapping.DatabaseType = DataType.Numeric Then
         TranslateValue = Convert.ToString(valueIn)
      end if
   End If
   If IsDBNull(valueIn) Then
      ' Build up constructors in the event where we are not dealing with strings
      If fieldMapping.PropertyType = "String" Then
         TranslateValue = ""
      ElseIf fieldMapping.PropertyType = "Date" _
         Or fieldMapping.PropertyType = "DateTime" Then
         TranslateValue = DBNull.Value
      ElseIf fieldMapping.PropertyType = "Decimal" Then
         TranslateValue = 0D
      End If
   End If


End Function

Protected Sub SetProperties(ByVal oRow As DataRow, ByVal fieldMappings As FieldMappings, ByVal PO As BusinessObject)
   Dim i As Integer
   Dim cnt As Integer
   Dim fieldMapping As FieldMapping
   Dim value As Object
   Dim tmp As Date


   ' Every mapping's column must exist in the row, because oRow.Item raises for an unknown column
   ' name; properties are set in mapping order.
   cnt = fieldMappings.Count

   For i = 0 To cnt - 1
      fieldMapping = fieldMappings.Item(i)

      value = oRow.Item(fieldMapping.ColumnName)
      If IsDBNull(value) Then
         ' Null columns get a type default: String gives an empty string, Date gives 1/1/0001,
         ' Decimal and Int32 give 0, and Boolean gives False; any other type, including Integer
         ' and Long, is passed on as DBNull.
         Select Case fieldMapping.PropertyType
            Case "String" : value = ""
            Case "Date" : 
                ' 1/1/0001 equals New Date, which MapNonKeyParameters turns back into NullValue on
                ' save for DateTime columns.
                tmp = new date(1,1,1)
                value = tmp
            Case "Decimal" : value = 0D
            Case "Int32" : value = Convert.ToInt32(0)
            Case "Boolean" : value = False ' avoids trouble with nulls in boolean values
         End Select
      Else

         ' Character flags hold Y for True; any other text, such as N or a blank, becomes False.
         If fieldMapping.PropertyType = "Boolean" _
         AND (fieldMapping.DatabaseType = DataType.Character  Or _
         fieldMapping.DatabaseType = DataType.VarChar) Then
            value = IIf(value = "Y", True, False)
         ' oracle stores all numbers as decimal.
         ' need to convert them back to ints or longs if that is what BO expects
         ElseIf fieldMapping.PropertyType = "Integer" _
         And fieldMapping.DatabaseType = DataType.Numeric Then
            ' Example: a Numeric column returning 7.0 becomes the Integer 7; Convert.ToInt32
            ' rounds a fraction to the nearest even number, so 2.5 gives 2.
            value = Convert.ToInt32(value)

         ElseIf fieldMapping.PropertyType = "Int32" _
         And fieldMapping.DatabaseType = DataType.Numeric Then
            value = Convert.ToInt32(value)

         ElseIf fieldMapping.PropertyType = "Long" _
         And fieldMapping.DatabaseType = DataType.Numeric Then
            value = Convert.ToInt64(value)
         Elseif fieldMapping.PropertyType = "String" _
         And fieldMapping.DatabaseType = DataType.Numeric Then
            ' Numeric columns mapped to String properties arrive as text, and MapNonKeyParameters
            ' converts that text back to Decimal on save.
            value = Convert.ToString(value)
         End If
      End If
      PO.SetValue(fieldMapping.PropertyName, value)
   Next
End Sub

Protected Sub Update(ByVal BO As BusinessObject, ByVal Command As IDbCommand)
   Try
    With Command
        ' The SQL lists key columns, audit columns and changed columns, or every column when
        ' BaseInsertOnRowExistance is set.
        .CommandText = GetUpdateSqlForChangedFields(BO, Owner)

        If Not Transaction Is Nothing Then
            .Transaction = Transaction
        End If

        ' Non-key values are added first and key values second; the key values come from
        ' OriginalValue, so the where clause matches the key as it was loaded or last saved.
        MapNonKeyParameters(.Parameters, BO)
        MapKeyParametersUsingOriginalFieldValues(.Parameters, BO)
        LogSql(Command)
        .ExecuteNonQuery()
        ' Runs only after a successful execute, so a failed statement leaves OriginalValue
        ' untouched.
        SaveOriginal(BO)
    End With

    Catch e As Exception
        Throw e
    Finally
        ' The command passed in is disposed here in every case, so callers must not reuse it.
        Command.Dispose()
    End Try
End Sub

Public Sub Save(ByVal BOC As BusinessObjectCollection)
   Dim BO As BusinessObject
   Dim FV As FieldValues
   Dim pObjItem As BusinessObject
   Try
      ' Deleted entries hold only FieldValues, so each one is wrapped in a fresh object before
      ' Delete runs.
      If Not BOC.DeletedItems Is Nothing Then
       ' Iterate through the deleted items and call Delete for each object
       For Each FV In BOC.DeletedItems
          ' The item type is found by reflection as the return type of the getter of the first
          ' public property of the collection's own type; that type needs a parameterless
          ' constructor for Activator.CreateInstance.
          BO = CType(Activator.CreateInstance(BOC.GetType.GetDefaultMembers(0).ReflectedType.GetProperties()(0).GetGetMethod(False).ReturnType), BusinessObject)
          BO.FieldValues = FV
          Me.Delete(BO)
       Next
       ' Once we  have all the deleted objects, clear the list
       BOC.DeletedItems.Clear()
      End If

      ' Now save additions and modifications according to each
      ' individual object's status
      ' Iterate through the collection and call save (save) for each object
      For Each pObjItem In BOC
          ' Each item goes through the single-object Save, so verification and the
          ' insert-or-update choice apply per item; an exception stops the loop, leaving earlier
          ' items written and later ones unsaved.
          Save(pObjItem)
     Next
   Catch e as Exception
      Throw(e)
   Finally

   End Try
End Sub 'Save

Public Sub Load(ByRef BO As BusinessObject)
   ' Delegates to the provider's Load with the object's own mappings.
   Load(BO, BO.FieldMappings)
End Sub

Protected Sub SetProperties(ByVal oReader As IDataReader, ByRef PO As BusinessObject)
   Dim fieldMapping As FieldMapping
   Dim FieldValue As FieldValue
   Dim i As Integer
   Dim cnt As Integer
   Dim x As Integer
   Dim value As Object
   Dim dbValue As Object

   ' The loop counts mappings but reads FieldValues by the same index, so both collections must
   ' have the same length; each value is matched to its mapping by property name.
   cnt = PO.FieldMappings.Count

   ' For each field value, find the database value and copy it into the object
   For i = 0 To cnt - 1
      ' gets the fieldValue for a property

      FieldValue = PO.FieldValues.Item(i)
      ' Get the Field Mapping for the Property Name
      fieldMapping = PO.FieldMappings.Item(FieldValue.PropertyName)
      ' Make sure that this property is mapped to a column in the BO.
      ' The column does not exist for properties that are only maintained in memory

      Try
         x = oReader.GetOrdinal(fieldMapping.ColumnName)
      Catch e As Exception
         ' GetOrdinal throws an error if columnName not exists - x is set to -1
         x = -1
      End Try

      ' A property whose column is absent keeps its current value and OriginalValue.
      If (Not x = -1) Then
         'Get Ordinal returns the index of the column in a datareader
         ' Get the data value from the datareader for that column

         If oReader.IsDBNull(x) Then
            ' A type not named below takes its empty value, not the previous column's.
            value = Nothing
            ' Order matters: a Boolean mapping flagged ftTranslateZeroToNull reaches that flag's
            ' branch first and gets 0 rather than False, and an Int-type property with the flag
            ' gets Nothing.
            If fieldMapping.PropertyType = "String" And fieldMapping.DatabaseType = DataType.VarChar Then
               value = ""
            ElseIf fieldMapping.PropertyType = "String" And fieldMapping.DatabaseType = DataType.Numeric Then
               value = ""
            ElseIf fieldMapping.PropertyType = "String" And fieldMapping.DatabaseType = DataType.Character Then
               value = ""
            ElseIf fieldMapping.PropertyType = "Date" Or fieldMapping.PropertyType = "DateTime" Then
               ' DateTime.MinValue is 1/1/0001, the same value New Date gives, so saving it
               ' unchanged writes NullValue to DateTime columns.
               value = DateTime.MinValue
            ElseIf fieldMapping.PropertyType.StartsWith("Int") AndAlso fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftTranslateZeroToNull Then
               value = Nothing
            ElseIf  fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftTranslateZeroToNull Then
               value = 0D
            ElseIf fieldMapping.PropertyType = "Boolean" Then
               value = False
            End If
            Try
               PO.SetValue(fieldMapping.PropertyName, value)
               ' Setting OriginalValue together with the property makes the loaded field compare
               ' as unchanged.
               FieldValue.OriginalValue = value
            Catch e As Exception
               Throw e
            End Try
         Else

            dbValue = oReader.GetValue(x)
            Try
               If (fieldMapping.PropertyType = "Boolean" And _
               (fieldMapping.DatabaseType = DataType.Character Or _
               fieldMapping.DatabaseType = DataType.VarChar)) Then
                  ' Y gives True, and any other value gives False.
                  value = IIf(dbValue = "Y", True, False)

               ElseIf fieldMapping.PropertyType = "Integer" And fieldMapping.DatabaseType = DataType.Numeric Then
                  value = Convert.ToInt32(dbValue)
               ElseIf fieldMapping.PropertyType = "Int32" And fieldMapping.DatabaseType = DataType.Numeric Then
                  value = Convert.ToInt32(dbValue)
               ElseIf fieldMapping.PropertyType = "Long" And fieldMapping.DatabaseType = DataType.Numeric Then
                  value = Convert.ToInt64(dbValue)
               ElseIf fieldMapping.PropertyType = "String" And fieldMapping.DatabaseType = DataType.Numeric Then
                  value = Convert.ToString(dbValue)
               Else
                  ' All other combinations pass the provider's value through unconverted, so its
                  ' runtime type must already suit the property.
                  value = dbValue
               End If

               PO.SetValue(fieldMapping.PropertyName, value)
               FieldValue.OriginalValue = value
            Catch e As Exception
               Throw e
            End Try
         End If
      End If
   Next
End Sub

Protected Sub SaveOriginal(ByRef PO As BusinessObject)
   Dim fieldMapping As FieldMapping
   Dim FieldValue As FieldValue
   Dim i As Integer
   Dim cnt As Integer

   cnt = PO.FieldValues.Count
   For i = 0 To cnt - 1


      FieldValue = PO.FieldValues.Item(i)
      ' Mappings are looked up by property name, and field values without a mapping are skipped;
      ' OriginalValue takes the property's current value, not NewValue.
      fieldMapping = PO.FieldMappings.Item(FieldValue.PropertyName)
      If Not fieldMapping Is Nothing Then
         FieldValue.OriginalValue = PO.GetValue(fieldMapping.PropertyName)
      End If
   Next
End Sub

Protected Sub SaveNewValues(ByRef PO As BusinessObject)
   Dim i As Integer
   Dim cnt As Integer
   Dim FieldValue As FieldValue
   cnt = PO.FieldMappings.Count
   If PO.FieldValues Is Nothing Then
      Throw New System.Exception("FieldValues not initialized for " & Me.GetType().Name)
   End If
   If PO.FieldMappings Is Nothing Then
      Throw New System.Exception("FieldMappings not initialized for " & Me.GetType().Name)
   End If
   ' Mappings and field values are only checked to have equal counts; the loop reads each property
   ' by the field value's own name.
   If PO.FieldMappings.Count <> PO.FieldValues.Count Then
      Throw New System.Exception("FieldMappings and FieldValues not initialized for " & Me.GetType().Name)
   End If
   For i = 0 To cnt - 1
      FieldValue = PO.FieldValues.Item(i)
      ' The SaveOriginal overload that takes parameters copies NewValue into OriginalValue for
      ' ordinary fields, so this must run before it.
      FieldValue.NewValue = PO.GetValue(FieldValue.PropertyName)
   Next

End Sub

Protected Sub SaveNewValue(ByVal PropertyName As String, ByRef PO As BusinessObject)
   	Dim i As Integer
   	Dim cnt As Integer
   	Dim FieldValue As FieldValue
   	cnt = PO.FieldMappings.Count
   	If PO.FieldValues Is Nothing Then
       Throw New System.Exception("FieldValues not initialized for " & Me.GetType().Name)
   	End If
   	If PO.FieldMappings Is Nothing Then
       Throw New System.Exception("FieldMappings not initialized for " & Me.GetType().Name)
   	End If
   	If PO.FieldMappings.Count <> PO.FieldValues.Count Then
       Throw New System.Exception("FieldMappings and FieldValues not initialized for " & Me.GetType().Name)
   	End If

   	For i = 0 To cnt - 1
   	   ' Only the first field value with a matching name is refreshed; an unknown name changes
   	   ' nothing.
   	   If PO.FieldValues.Item(i).PropertyName = PropertyName Then
   	      FieldValue = PO.FieldValues.Item(i)
   	      FieldValue.NewValue = PO.GetValue(FieldValue.PropertyName)
   	      Exit For
   	   End If
   	Next

End Sub


' Field Name is the column name the DataReader
Protected Function GetString(ByVal reader As IDataReader, ByVal columnName As String) As String
   Dim x As Integer
   ' GetOrdinal raises for an unknown column; a null column yields an empty string.
   x =  reader.GetOrdinal(columnName)
   If Not reader.IsDBNull(x) Then
       GetString = reader.GetString(x)
   Else
       GetString = ""
   End If
End Function

Protected Function GetBoolean(ByVal reader As IDataReader, ByVal columnName As String) As Boolean
   Dim x As Integer
   x =  reader.GetOrdinal(columnName)
   If Not reader.IsDBNull(x) Then
       ' Reads the column as text with Y meaning True; a null column or any other text gives
       ' False.
       GetBoolean = IIf(reader.GetString(x) = "Y", True, False)
   Else
       GetBoolean = False
   End If
End Function

Protected Function GetValue(ByVal reader As IDataReader, ByVal columnName As String) As Object
   Dim returnValue as object
   Dim x As Integer
   x =  reader.GetOrdinal(columnName)
   If not reader.isDBNull(x) then
      ' Converts the value to the reader's own field type for the column; a null column yields
      ' Nothing.
      returnValue = System.Convert.ChangeType(reader.GetValue(x), reader.GetFieldType(x))
   Else
      returnValue = Nothing
   End If

   return returnValue
End function

Protected Function GetDateTime(ByVal reader As IDataReader, ByVal columnName As String) As DateTime
   Dim x As Integer
   x =  reader.GetOrdinal(columnName)
   If Not reader.IsDBNull(x) Then
       GetDateTime = reader.GetDateTime(x)
   Else
       ' Nothing assigned to a DateTime gives 1/1/0001.
       GetDateTime = Nothing
   End If
End Function

Protected Function GetInt(ByVal reader As IDataReader, ByVal columnName As String) As Integer
   Dim i as Integer
   Dim x As Integer
   x =  reader.GetOrdinal(columnName)
   If Not reader.IsDBNull(x) Then
       ' CType converts a provider numeric such as 5.0 to 5; a null column gives 0.
       i = CType(reader.GetValue(x), Integer)
   Else
       i = 0
   End If
   Return i
End Function

Protected Function GetInt(ByVal dataRow As DataRow, ByVal columnName As String) As Integer
   Dim i as Integer
   ' IsNull raises for a column name the row does not contain.
   If Not dataRow.IsNull (columnName)  Then
       i = CType(dataRow.Item(columnName), Integer)
   Else
       i = 0
   End If
   Return i
End Function

Protected Function GetString(ByVal dataRow As DataRow, ByVal columnName As String) As String
   Dim s As String
   If Not dataRow.IsNull (columnName)  Then
       s = CType (dataRow.Item(columnName), String)
   Else
       s = ""
   End If
   Return s
End Function

Protected Function GetBoolean(ByVal dataRow As DataRow, ByVal columnName As String) As Boolean
   Dim b As Boolean
   If Not dataRow.IsNull (columnName)  Then
       ' Compares the raw item with Y; a null column gives False.
       b = CType( IIf(dataRow.Item(columnName) = "Y", True, False), Boolean)
   Else
       b = False
   End If
   Return b
End Function

Protected Function ReplaceWildCards(ByVal ParmText As String) As String
   ' Example: Smi becomes Smi%, a prefix match, while S*th becomes S%th with no trailing percent
   ' added.
   If ParmText.IndexOf("*") = -1 Then
      Return ParmText & "%"
   Else
      Return ParmText.Replace("*", "%")
   End If
End Function

Protected Function ReplacePropertyNames(ByVal Mappings As FieldMappings, ByVal SQLClause As String) As String
   Dim i As Integer
   Dim e As Exception
    Try
        ' Clauses of two characters or fewer come back unchanged.
        If SQLClause.Length > 2 Then
            For i = 0 To Mappings.Count - 1
                Dim mapping As FieldMapping = Mappings.Item(i)
                ' Only names with a space on both sides are replaced, so a name at the very start
                ' or end of the clause, or next to a bracket or comma without a space, stays as
                ' written. Example: ' Name = :p ' with Name mapped to CUST_NAME becomes '
                ' CUST_NAME = :p '.
                SQLClause = SQLClause.Replace(" " & Mappings.Item(i).PropertyName & " ", " " & Mappings.Item(i).ColumnName & " ")
            Next
        End If
    Catch e
      ' Any exception is swallowed, and the clause is returned with whatever replacements were
      ' already made.
      e = e
    End Try
    ReplacePropertyNames = SQLClause

End Function

Protected Sub LogSql(ByVal Command As IDbCommand)
   Try
      ' Only the command text is logged; parameter values are not included.
      Logger.Info(Command.CommandText)
   Catch e As Exception
      ' this is the least important part of the code squelch any exceptions
   End Try
End Sub
Protected Function GetUpdateSqlForChangedFields(ByVal BO As BusinessObject, ByVal schemaOwner As String) As String
    Dim fieldMapping As FieldMapping
    Dim fieldValue As FieldValue
    Dim setClause As Text.StringBuilder
    Dim keyClause As Text.StringBuilder
    Dim cnt, i As Integer

    setClause = New Text.StringBuilder()
    keyClause = New Text.StringBuilder()

    ' Mappings and FieldValues are paired by index, so both must be in the same order.
    cnt = BO.FieldMappings.Count
    With setClause
        .Append("update ")
        .Append(schemaOwner & "." & BO.FieldMappings.TableName)
        .Append(" set ")
        For i = 0 To cnt - 1
            fieldMapping = BO.FieldMappings.Item(i)
            fieldValue = BO.FieldValues.Item(i)
            ' Example with prefix : and mappings ID (key), NAME (changed) and QTY (unchanged):
            ' update sales.T set ID=:ID,NAME=:NAME where ID=:ID.
            If fieldMapping.IsPrimaryKey Then
                If keyClause.Length > 0 Then
                    keyClause.Append(" AND ")
                End If
                keyClause.Append(fieldMapping.ColumnName)
                keyClause.Append("=")
                keyClause.Append(ParameterPrefix)
                keyClause.Append(fieldMapping.ColumnName)
                ' cannot update sequence-based new fields that are key fields
                If fieldMapping.FieldType <> FieldMapping.FieldTypeEnum.ftUseSequenceForNew Then
                    .Append(fieldMapping.ColumnName)
                    .Append("=")
                    .Append(ParameterPrefix)
                    .Append(fieldMapping.ColumnName)
                    .Append(",")
                End If
            ElseIf BO.PropertyHasChanged(fieldValue, fieldMapping) _
            Or fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftAuditTimestamp _
            Or fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftAuditUserId _
            Or BaseInsertOnRowExistance Then
                .Append(fieldMapping.ColumnName)
                .Append("=")
                .Append(ParameterPrefix)
                .Append(fieldMapping.ColumnName)
                .Append(",")
            End If
        Next
        ' remove the trailing comma
        .Remove(setClause.Length - 1, 1)
        .Append(" where ")
        .Append(keyClause.ToString())
    End With

    Return setClause.ToString()
End Function

Public Sub MapKeyParameters(ByVal parameters As IDataParameterCollection, ByVal obj As BusinessObject)
    Dim fieldMapping As FieldMapping
    Dim cnt, i As Integer
    With parameters
        cnt = obj.FieldMappings.Count
        For i = 0 To cnt - 1
            fieldMapping = obj.FieldMappings.Item(i)
            ' Uses the current property values of the keys, whereas the OriginalValues variant
            ' below uses the values recorded at load or save.
            If fieldMapping.IsPrimaryKey Then
                .Add(NewInputParameter(fieldMapping.PropertyName, obj.GetValue(fieldMapping.PropertyName),obj))
            End If
        Next
    End With

End Sub

Public Sub MapKeyParametersUsingOriginalFieldValues(ByVal parameters As IDataParameterCollection, ByVal obj As BusinessObject)
    Dim fieldMapping As FieldMapping
    Dim fieldValue as FieldValue
    Dim cnt, i As Integer
    With parameters
        cnt = obj.FieldValues.Count
        For i = 0 To cnt - 1
            fieldValue = obj.FieldValues.Item(i)
            ' Mappings are looked up by property name, so every field value needs a mapping here.
            fieldMapping = obj.FieldMappings.Item(fieldValue.PropertyName)
            If fieldMapping.IsPrimaryKey Then
                .Add(NewInputParameter(fieldMapping.PropertyName, fieldValue.OriginalValue, obj))
            End If
        Next
    End With

End Sub

Public Sub MapNonKeyParameters(ByVal parameters As IDataParameterCollection, ByVal BO As BusinessObject)
    Dim fieldMapping As FieldMapping
    Dim value As Object
    Dim cnt, i As Integer

    With parameters
        cnt = BO.FieldMappings.Count
        For i = 0 To cnt - 1
            fieldMapping = BO.FieldMappings.Item(i)
            If Not fieldMapping.IsPrimaryKey Then
                ' Audit columns get User or the current local time on every update, changed or
                ' not.
                If fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftAuditUserId Then
                    value = User
                    .Add(NewInputParameter(fieldMapping, value))
                ElseIf fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftAuditTimestamp Then
                    value = Now
                    .Add(NewInputParameter(fieldMapping, value))
                Else
                    ' FieldValues is indexed by the mapping's position, so the two collections
                    ' must be in the same order.
                    If BO.PropertyHasChanged(BO.FieldValues(i), fieldMapping) OR _
                    BaseInsertOnRowExistance Then

                        If fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftTranslateZeroToNull Then
                            value = BO.GetValue(fieldMapping.PropertyName)
                             ' recodes zeros as nulls for now - this can be extended into a customized element
                             ' of the base behavior for a given property later
                            If value = 0 Then
                                value = NullValue
                            End If
                        ElseIf fieldMapping.PropertyType = "String" _
                        And fieldMapping.DatabaseType = DataType.Numeric Then
                            value = BO.GetValue(fieldMapping.PropertyName)
                            Dim tmp as String = CType(value, String)
                            ' Example: blank text or Nothing becomes NullValue, while 12.50 is
                            ' sent as the Decimal 12.50.
                            If tmp Is Nothing OrElse tmp.Trim().Length = 0 then
                                value = NullValue
                            Else
                                ' must ensure the value goes to the database as
                                ' a number to ensure correct update with quotes
                                value = Convert.ToDecimal(tmp)
                            End if
                        ElseIf fieldMapping.PropertyType = "String" _
                        And fieldMapping.DatabaseType = DataType.VarChar Then
                            value = BO.GetValue(fieldMapping.PropertyName)
                            Dim tmp As String = CType(value, String)
                            If tmp Is Nothing OrElse tmp.Trim().Length = 0 Then
                                value = NullValue
                            End If
                        ElseIf fieldMapping.DatabaseType = DataType.DateTime Then
                            value = BO.GetValue(fieldMapping.PropertyName)
                            ' New Date is 1/1/0001, the value that null dates are loaded as, so an
                            ' untouched null date is written back as NullValue.
                            If value = New Date Then
                                value = NullValue
                            End If
                        ElseIf fieldMapping.PropertyType = "Boolean" _
                        And (fieldMapping.DatabaseType = DataType.VarChar _
                        Or fieldMapping.DatabaseType = DataType.Character) Then
                            ' True becomes Y and False becomes N, matching how loading reads these
                            ' columns.
                            value = IIf(BO.GetValue(fieldMapping.PropertyName) = True, "Y", "N")
                        Else
                            value = BO.GetValue(fieldMapping.PropertyName)
                        End If
                        .Add(NewInputParameter(fieldMapping, value))
                    End If
                End If
            End If
        Next
    End With
End Sub

Protected Sub SaveOriginal(ByVal oParms As IDataParameterCollection, ByRef PO As BusinessObject)

    Dim fieldMapping As FieldMapping
    Dim FieldValue As FieldValue
    Dim i As Integer
    Dim cnt As Integer
    cnt = PO.FieldValues.Count

    ' Pairs FieldValues and FieldMappings by index; the first matching rule below decides each
    ' field.
    For i = 0 To cnt - 1
        FieldValue = PO.FieldValues.Item(i)
        fieldMapping = PO.FieldMappings.Item(i)
      ' Generated fields are read back from a parameter named prefix, V and column name, for
      ' example :VORDER_ID for prefix : and column ORDER_ID. The value is converted to the
      ' property type and written to both the property and OriginalValue.
      If Not fieldMapping.Generator Is Nothing Then
            If fieldMapping.DatabaseType = DataType.DateTime Then
               ' This code exists because Ingres will return the string "00" for a database
               ' field in a table that has a DBNull in it and is used as a counter
               If Not IsDate(FieldValue.OriginalValue) Then
                  FieldValue.OriginalValue = Date.MinValue
               End If
            End If
            If oParms.Contains(ParameterPrefix & "V" & fieldMapping.ColumnName) Then
                FieldValue.OriginalValue = PO.ConverttoPropertyType(fieldMapping.PropertyName, oParms.Item(ParameterPrefix & "V" & fieldMapping.ColumnName).Value)
                PO.SetValue(fieldMapping.PropertyName, FieldValue.OriginalValue)
            End If
    ElseIf fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftUseSequenceForNew Then
                ' The sequence value is read from a parameter with a fixed name, whatever
                ' ParameterPrefix is.
                If oParms.Contains(":V_NEXTNUMBER") Then
                    FieldValue.OriginalValue = oParms.Item(":V_NEXTNUMBER").Value
                    PO.SetValue(fieldMapping.PropertyName, FieldValue.OriginalValue)
                End If
      ElseIf fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftCreateDateTime _
       OrElse fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftCreateUserId _
          OrElse fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftAuditTimestamp _
          OrElse fieldMapping.FieldType = FieldMapping.FieldTypeEnum.ftAuditUserId Then
        ' Create and audit fields take the property value as it stands.
        FieldValue.OriginalValue = PO.GetValue(fieldMapping.PropertyName)
    ElseIf fieldMapping.PropertyType = "Boolean" And fieldMapping.DatabaseType <> DataType.Bool Then
        If oParms.Contains(ParameterPrefix & fieldMapping.ColumnName) Then
                ' Y gives True; if the parameter is absent, OriginalValue keeps its earlier value.
                FieldValue.OriginalValue = IIf(oParms.Item(ParameterPrefix & fieldMapping.ColumnName).Value = "Y", True, False)
            End If
    ElseIf fieldMapping.PropertyType = "Boolean" And fieldMapping.DatabaseType =  DataType.Bool Then
            If oParms.Contains(ParameterPrefix & fieldMapping.ColumnName) Then
                ' For native Bool columns the parameter value is compared with 1.
                FieldValue.OriginalValue = IIf(oParms.Item(ParameterPrefix & fieldMapping.ColumnName).Value = "1", True, False)
            End If
        ElseIf fieldMapping.DatabaseType = DataType.DateTime Then
            ' This code exists because Ingres will return the string "00" for a database
            ' field in a table that has a dbnull in it and is used as a counter
            If Not IsDate(FieldValue.OriginalValue) Then
                FieldValue.OriginalValue = Date.MinValue
            End If
        Else
            ' All other fields take NewValue, which SaveNewValues must already have filled.
            FieldValue.OriginalValue = FieldValue.NewValue
        End If
    Next
End Sub

Public Function GetSelectSql(ByVal fieldMappings As FieldMappings, ByVal schemaOwner As String) As String

    ' Builds an unfiltered select over the columns that the provider lists for selection.
    Return "SELECT " & GetColumnListSql(fieldMappings, ColumnListUsage.useForSelect) & " FROM " & schemaOwner & "." & fieldMappings.TableName

End Function

Public Function GetSelectSqlByPrimaryKey(ByVal fieldMappings As FieldMappings, ByVal schemaOwner As String) As String
    Dim sql As New Text.StringBuilder()
    With sql
        .Append("SELECT " & GetColumnListSql(fieldMappings, ColumnListUsage.useForSelect))
        .Append(" FROM ")
        .Append(schemaOwner & "." & fieldMappings.TableName)
        ' The caller must supply the key placeholders in the where clause, for instance through
        ' MapKeyParameters.
        .Append(BuildWhereClause(fieldMappings))
    End With
    Return sql.ToString()
End Function

Public Function GetRowCountByPrimaryKey(ByVal fieldMappings As FieldMappings, ByVal schemaOwner As String) As String
    Dim sql As New Text.StringBuilder()
    With sql
        .Append("SELECT count(")
        ' Counts the first mapping's column, so rows where that column is null are not counted.
        .Append(fieldMappings.Item(0).ColumnName)
        .Append(") ")
        .Append(" FROM ")
        .Append(schemaOwner & "." & fieldMappings.TableName)
        .Append(BuildWhereClause(fieldMappings))
    End With
    Return sql.ToString()
End Function

Public Function GetDeleteSql(ByVal fieldMappings As FieldMappings, ByVal schemaOwner As String) As String
    Dim sql As New Text.StringBuilder()
    With sql
        .Append("delete from ")
        .Append(schemaOwner & "." & fieldMappings.TableName)
        .Append(BuildWhereClause(fieldMappings))
    End With
    Return sql.ToString()
End Function

Public Function BuildWhereClause(ByVal Mappings As FieldMappings) As String

    Dim mapping As FieldMapping
    Dim cnt, i As Integer

    cnt = Mappings.Count
    Dim keyClause As New Text.StringBuilder()

    For i = 0 To cnt - 1

        mapping = Mappings.Item(i)
        ' Example: keys A and B with prefix : give ' where A=:A AND B=:B'; with no key mappings
        ' the result is just ' where '.
        If mapping.IsPrimaryKey Then
            If keyClause.Length > 0 Then
                keyClause.Append(" AND ")
            End If
            keyClause.Append(mapping.ColumnName)
            keyClause.Append("=")
            keyClause.Append(ParameterPrefix)
            keyClause.Append(mapping.ColumnName)
        End If
    Next
    keyClause.Insert(0, " where ")

    Return keyClause.ToString()
End Function

Public Sub Save(ByVal BO as BusinessObject)
    ' Verification runs before anything is written; a broken rule aborts the save and carries all
    ' the broken rules in the exception.
    If VerificationIsEnabled Then
        BO.Verify()
        If BO.BrokenRules.Count > 0 Then
            Throw New BusinessObjectException(BO.BrokenRules)
        End If
    End If

   ' Need to ensure original fields contain the value set in the object
   ' The following operations rely on the original field containing the original 
   ' database content
   SaveNewValues(BO)
   Dim alwaysUpdateBaseInsertOnRowExistance As Boolean = mBaseInsertOnRowExistance
   If alwaysUpdateBaseInsertOnRowExistance Then
      ' The existence check replaces IsNew, so an object marked new still updates a row that
      ' already exists.
      If RowDoesExist(BO, BO.FieldMappings)  Then
         Update(BO)
      Else
         Insert(BO)
      End If
   Else
      ' An object that is neither new nor changed is not written at all.
      If BO.IsNew() Then
         Insert(BO)
      ElseIf BO.HasChanged() Then
         Update(BO)
      End If
   End If

End Sub
End Class
End Namespace
