' Generates the Transact-SQL batch that inserts one business object's row and returns any values
' the database produced for it. GetInsertSql joins three parts inside Begin/End, in this order: an
' Exec of each field's generator procedure into a declared output variable, the INSERT statement,
' and a Select of the generated variables plus SCOPE_IDENTITY() for the identity column. The
' INSERT's column list comes from the DBHelper passed in, and its values list comes from
' BuildValuesforInsert. Both walk the field mappings in the same index order and both skip
' AutoIncrement fields, so column and value positions line up.
Imports System.Text
Imports DRALENIA.BPDS.Base


Public Class SqlBuilder
   
    ''' <summary>
    ''' Builds the comma-separated VALUES list. A generator field uses the variable that its Exec
    ''' filled, "@" plus its OutputPropertyName. Other non-identity fields use "@" plus their column
    ''' name, the same names that MapAllParameters gives its SqlParameters.
    ''' </summary>
    Private Shared Function BuildValuesforInsert(ByVal fields As FieldMappings) As String
        Dim i As Integer
        Dim m As FieldMapping
        Dim sql As New StringBuilder(500)

        For i = 0 To fields.Count - 1
            m = fields.Item(i)
            If Not m.Generator Is Nothing Then
                sql.Append("@" & m.Generator.OutputPropertyName & ",")
            ElseIf m.FieldType <> FieldMapping.FieldTypeEnum.AutoIncrement Then
                sql.Append("@" & m.ColumnName & ",")
            End If
        Next

        ' Drops the trailing comma that follows the last value appended.
        sql.Remove(sql.Length - 1, 1)
        Return sql.ToString
    End Function
    
    ''' <summary>
    ''' Joins the declare-and-exec text of every field that has a generator, in field order, so each
    ''' output variable exists before the INSERT refers to it. The result is empty when no field has
    ''' a generator.
    ''' </summary>
    Public Shared Function BuildValueGenerators(ByVal Fields As FieldMappings, ByVal SchemaOwner As String) As String
        Dim i As Integer
        Dim m As FieldMapping
        Dim sql As New StringBuilder

        For i = 0 To Fields.Count - 1
            m = Fields.Item(i)
            If Not m.Generator Is Nothing Then
                sql.Append(SqlBuilder.BuildValueGenerator(m, SchemaOwner))
            End If
        Next

        ' Trims the final character of the joined text only when something was added, so an empty
        ' result stays empty.
        If sql.Length > 0 Then
            sql.Remove(sql.Length - 1, 1)
        End If
        Return sql.ToString

    End Function
    Private Shared Function BuildValueGenerator(ByVal Field As FieldMapping, ByVal SchemaOwner As String) As String

        Dim sql As New StringBuilder
        Dim s As String
        Dim k As String

        Dim sqlparms As New StringBuilder
        Dim builder As New StringBuilder

        Dim x As DictionaryEntry

        ' the variable template
        Dim declareTemplate As String = "Declare @[Parameter] [Type]"

        ' the exec sql template
        Dim execTemplate As String = "Exec [Owner].[Procedure] [Parameters]"

        If Not Field.Generator Is Nothing Then

            ' for each predefined output property name...
            Dim i As IDictionaryEnumerator = Field.Generator.Parameters.GetEnumerator
            'Create the select part of the procedure call
            While i.MoveNext
                x = CType(i.Current, DictionaryEntry)
                ' Only the entry whose key equals the output property name is declared and passed
                ' as "output". String values are wrapped in single quotes and other values are
                ' appended as they are.
                If Field.Generator.OutputPropertyName = x.Key Then
                    s = declareTemplate.Replace("[Parameter]", x.Key)
                    ' A length suffix is added only for VARCHAR. For INT32 and other types, k
                    ' stays empty and the type comes only from
                    ' TranslateDataBaseTypetoParameterType.
                    If Field.DatabaseType = DataType.VARCHAR Then
                        k = "(" & Field.Length & ")"
                    End If
                    s = s.Replace("[Type]", TranslateDataBaseTypetoParameterType(Field.DatabaseType) & k)
                    sqlparms.Append("@")
                    sqlparms.Append(x.Key)
                    sqlparms.Append(" output")
                ElseIf TypeOf x.Value Is String Then
                    sqlparms.Append("'")
                    sqlparms.Append(x.Value)
                    sqlparms.Append("'")
                Else
                    sqlparms.Append(x.Value)

                End If

                'build the sql up for the procedure
                sql.Append(s)
                sql.Append(vbCrLf)
                ' Every argument gets a trailing ", ". The Replace below removes the last one,
                ' where the Exec line meets its line break.
                sqlparms.Append(", ")
                ' Resetting s means non-output entries add only a line break to the declare
                ' section.
                s = Nothing
            End While
            builder.Append(sql.ToString)
            builder.Append(execTemplate.Replace("[Procedure]", Field.Generator.Function).Replace("[Parameters]", sqlparms.ToString).Replace("[Owner]", SchemaOwner))
            builder.Append(vbCrLf)

            builder.Replace(", " & vbCrLf, vbCrLf)


            Return builder.ToString
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Only VARCHAR and INT32 have a variable type here; any other type yields an empty type name
    ''' in the Declare.
    ''' </summary>
    Private Shared Function TranslateDataBaseTypetoParameterType(ByVal Value As DataType) As String
        Select Case Value
            Case DataType.VARCHAR
                Return "varchar"
            Case DataType.INT32
                Return "int"
            Case Else
                Return ""
        End Select
    End Function
    Public Shared Function BuildValueSelect(ByVal fields As FieldMappings) As String
        Dim i As Integer
        Dim m As FieldMapping
        Dim sql As New StringBuilder
        Dim t As String = "@[Parameter] as [Parameter], "

        For i = 0 To fields.Count - 1
            m = fields.Item(i)
            If Not m.Generator Is Nothing Then
                sql.Append(t.Replace("[Parameter]", m.Generator.OutputPropertyName))
            ElseIf m.FieldType = FieldMapping.FieldTypeEnum.AutoIncrement Then
                ' An identity column is read back from SCOPE_IDENTITY() under its column name. A
                ' generator value comes back under its output name, for example "Select @ORDER_NO
                ' as ORDER_NO, SCOPE_IDENTITY() as ID".
                sql.Append(t.Replace("@[Parameter]", "SCOPE_IDENTITY()").Replace("[Parameter]", m.ColumnName))
            End If
        Next
        If sql.Length > 0 Then

            ' Removes the final ", " and only then adds "Select ", so the method returns an empty
            ' string when there is nothing to read back.
            sql.Remove(sql.Length - 2, 2)
            sql.Insert(0, "Select ")
        End If

        Return sql.ToString

    End Function

    Public Shared Function GetInsertSql(ByVal fieldMappings As FieldMappings, ByVal schemaOwner As String, _
                                        ByVal Helper As DBHelper) As String

        ' setup sql statement and builder
        Dim sbSqlText As New StringBuilder(300)

        ' add each column name
        With sbSqlText
            ' Generators must run before the INSERT and the Select must follow it, because both
            ' use the declared variables and SCOPE_IDENTITY() reads the identity that this INSERT
            ' produced.
            .Append("Begin")
            .Append(vbCrLf)
            .Append(SqlBuilder.BuildValueGenerators(fieldMappings, schemaOwner))
            .Append(SqlBuilder.BuildInsert(fieldMappings, schemaOwner, Helper))
            .Append(SqlBuilder.BuildValueSelect(fieldMappings))
            .Append(vbCrLf)
            .Append("End")

        End With

        Return sbSqlText.ToString

    End Function

    ''' <summary>
    ''' Fills the table template with the owner, the table name, the column list for SELECT_INSERT
    ''' usage and the matching values list. The statement ends with a semicolon and a line break so
    ''' the Select that follows starts on its own line.
    ''' </summary>
    Public Shared Function BuildInsert(ByVal fieldMappings As FieldMappings, ByVal schemaOwner As String, _
                                       ByVal Helper As DBHelper) As String

        Dim sbSqlText As New StringBuilder

        Dim sqlText As String = "INSERT INTO [Owner].[TableName] ([ColumnNames]) VALUES ([Values]);"
        sbSqlText.Append(sqlText)
        sbSqlText = sbSqlText.Replace("[Owner]", schemaOwner)
        sbSqlText = sbSqlText.Replace("[TableName]", fieldMappings.TableName)
        sbSqlText = sbSqlText.Replace("[ColumnNames]", Helper.GetColumnListSql(fieldMappings, ColumnListUsage.SELECT_INSERT))
        sbSqlText = sbSqlText.Replace("[Values]", SqlBuilder.BuildValuesforInsert(fieldMappings))
        sbSqlText.Append(vbCrLf)

        Return sbSqlText.ToString

    End Function


End Class
