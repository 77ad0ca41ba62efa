' Converts objects to and from XML strings and maps business objects to and from DataRows,
' DataTables, DataSets and DataGridView rows. The XML side is a chain of branches. Exception
' payloads are rethrown on read and written through ExceptionTranslator. Compressed objects travel
' as a Base64 string inside a BINARYDATA element. DataSets use their own XML support. Everything
' else goes to the library Translator, with XmlSerializer as a fallback. The tabular side rests on
' CreateMapping: it builds a FieldMappings list from the type's scalar public properties, and
' every toBusinessObject, toDataRow and toDataTable overload walks that list by index to move
' values, converting them through ChangeType.
Imports System.Reflection
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Imports RALRIVEL.Common.Cryptography
Imports System.IO
Imports RALRIVEL.Common.Compression
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Namespace WIC.Common
''' <summary>
''' Shared helpers only; every member below is Shared, so the class is used without an instance.
''' </summary>
Public Class ObjectTranslator
    Inherits Translator

    ''' <summary>
    ''' Binding flags for the reflection lookups below; IgnoreCase lets a mapping or column name
    ''' match a property regardless of letter case, and Static includes shared properties as well as
    ''' instance ones.
    ''' </summary>
    Public Class Constants
        Public Const SetProperty As BindingFlags = BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.SetProperty
        Public Const GetProperty As BindingFlags = BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.SetProperty
    End Class

    ''' <summary>
    ''' Pieces of the envelope that wraps compressed payloads; toXML writes prefix + Base64 + suffix
    ''' and fromXML strips exactly these lengths back off.
    ''' </summary>
    Private Class Elements
        Public Const BinaryDataRoot As String = "BINARYDATA"
        ''' <summary>
        ''' The doubled quote makes this prefix end with an opening attribute quote, which
        ''' BinaryDataSuffix closes before the self-closing tag end.
        ''' </summary>
        Public Const BinaryDataPrefix As String = "<BINARYDATA DATA="""
        Public Const BinaryDataSuffix As String = """/>"
    End Class


#Region "Serializers"

    ''' <summary>
    ''' Boxes the string so the Object overload can read into it, then unboxes whatever that
    ''' overload left in the reference.
    ''' </summary>
    Public Shared Shadows Sub fromXML(ByVal xml As String, ByRef s As String)
        Dim o As Object = s
        fromXML(xml, o)
        s = CStr(o)
    End Sub

    ''' <summary>
    ''' The Object overload may replace the instance it is given (decompression, XmlSerializer,
    ''' typed DataSet sync), so the result is cast back into the caller's variable.
    ''' </summary>
    Public Shared Shadows Sub fromXML(ByVal xml As String, ByRef obj As BusinessObject)
        Dim o As Object = obj
        fromXML(xml, o)
        obj = DirectCast(o, BusinessObject)
    End Sub

    Public Shared Shadows Sub fromXML(ByVal xml As String, ByRef col As BusinessObjectCollection)
        fromXML(xml, CObj(col))
    End Sub

    ''' <summary>
    ''' Builds a fresh target with the type's parameterless constructor and fills it; null or empty
    ''' XML yields Nothing without creating anything.
    ''' </summary>
    Public Shared Shadows Function fromXML(ByVal xml As String, ByVal t As Type) As Object
        If Not String.IsNullOrEmpty(xml) Then
            Dim o As Object = Activator.CreateInstance(t)
            fromXML(xml, o)
            Return o
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Branch order matters: an exception payload is rethrown first, then a BINARYDATA envelope is
    ''' decompressed, then DataSets and finally general objects are read. Null or empty XML leaves o
    ''' untouched.
    ''' </summary>
    Public Shared Shadows Sub fromXML(ByVal xml As String, ByRef o As Object)
        Dim boTranslator As DRALENIA.BPDS.DataAccess.Translator = Nothing
        Try
            If Not String.IsNullOrEmpty(xml) Then
                ' A serialized exception is turned back into an exception and thrown, so callers
                ' see the remote failure rather than an object.
                If ExceptionTranslator.ObjectContainsException(xml) Then
                    Using ot As ExceptionTranslator = New ExceptionTranslator(xml)
                        ot.ThrowWithStackTrace()
                    End Using
                ElseIf xml.StartsWith(Elements.BinaryDataPrefix) Then
                    Using ms As New MemoryStream
                        ' The Base64 body starts right after the prefix.
                        Dim rawStart As Long = Elements.BinaryDataPrefix.Length
                        ' Body length is the total minus prefix and suffix; the prefix is 18
                        ' characters and the suffix 3, so a 30-character envelope carries a
                        ' 9-character body.
                        Dim bodyLength As Long = xml.Length - Elements.BinaryDataPrefix.Length - Elements.BinaryDataSuffix.Length
                        Dim body() As Byte = Nothing
                        Try
                            'Strip the XML tag from around the Base64 string
                            body = System.Convert.FromBase64String(xml.Substring(rawStart, bodyLength))
                            ms.Write(body, 0, body.Length)
                            ms.Flush()
                            ms.Position = 0
                            ' The decompressed object replaces o outright, so the caller's
                            ' instance and its type are discarded; Return skips the DataSet and
                            ' object branches.
                            o = ObjectCompressor.Decompress(ms, Nothing)
                            Return
                        Finally
                            If body IsNot Nothing Then body = Nothing
                        End Try
                    End Using
                Else

#Region " Dataset "

                    ' DataSets are read with their own XML reader rather than the object
                    ' translator.
                    If TypeOf o Is DataSet Then
                        Dim targetDS As DataSet = DirectCast(o, DataSet)
                        ' A plain DataSet (runtime type name exactly "DataSet") is loaded in
                        ' place, so the rows are added to the caller's instance and o keeps its
                        ' reference.
                        If targetDS.GetType().Name = "DataSet" Then
                            Using strReader As New IO.StringReader(xml)
                                targetDS.ReadXml(strReader)
                            End Using
                        Else

                            ' A typed DataSet subclass is filled through a temporary untyped
                            ' DataSet, which is disposed in the Finally once its data has been
                            ' synced.
                            Dim xmlDS As New DataSet
                            Try
                                Using strReader As New IO.StringReader(xml)
                                    xmlDS.ReadXml(strReader)
                                    ' The synced result replaces o, so the caller receives
                                    ' whatever SyncWithTypedDataSet returns rather than
                                    ' necessarily the original instance.
                                    o = DBUtil.SyncWithTypedDataSet(xmlDS, targetDS, Nothing)
                                End Using
                            Finally
                                If xmlDS IsNot Nothing Then xmlDS.Dispose()
                            End Try

                        End If


                    Else

#End Region

#Region " Object "

                        ' The library translator fills o in place; if it throws for any reason,
                        ' XmlSerializer is tried next on o's runtime type.
                        Try
                            boTranslator = New DRALENIA.BPDS.DataAccess.Translator()
                            boTranslator.fromXML(xml, o)
                        Catch ex As Exception
                            ' Utilize the XMLSerializer
                            Dim serializer As XmlSerializer = Nothing
                            ' XmlSerializer needs o to be non-null for GetType, and its result
                            ' replaces o with a newly deserialized instance.
                            Try
                                serializer = New XmlSerializer(o.GetType())
                                Using reader As New System.IO.StringReader(xml)
                                    o = serializer.Deserialize(reader)
                                End Using
                            Catch xmle As Exception
                                ' When the fallback also fails, the first translator's exception
                                ' is the one thrown, not the serializer's.
                                Throw ex
                            Finally
                                serializer = Nothing
                            End Try
                        End Try

#End Region

                    End If
                End If
            End If

        Finally
            boTranslator = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' These typed overloads only widen to Object so the general overload does the work.
    ''' </summary>
    Public Shared Overloads Sub toXML(ByVal s As String, ByRef xml As String, Optional ByVal bCompress As Boolean = False)
        toXML(CObj(s), xml, bCompress)
    End Sub

    Public Shared Overloads Sub toXML(ByVal obj As BusinessObject, ByRef xml As String, Optional ByVal bCompress As Boolean = False)
        toXML(CObj(obj), xml, bCompress)
    End Sub

    Public Shared Overloads Sub toXML(ByVal col As BusinessObjectCollection, ByRef xml As String, Optional ByVal bCompress As Boolean = False)
        toXML(CObj(col), xml, bCompress)
    End Sub

    ''' <summary>
    ''' FaultException is tested before Exception because it derives from Exception; compression is
    ''' checked before the DataSet test, so a compressed DataSet is written as a binary envelope.
    ''' Exceptions are never compressed.
    ''' </summary>
    Public Shared Overloads Sub toXML(ByVal o As Object, ByRef xml As String, Optional ByVal bCompress As Boolean = False)
        Dim boTranslator As DRALENIA.BPDS.DataAccess.Translator = Nothing

        Try
            If o Is Nothing Then
                xml = Nothing

            ElseIf TypeOf o Is ServiceModel.FaultException Then
                ' Only the fault's message is carried over, wrapped in a SoapException, before
                ' ExceptionTranslator produces the XML.
                Using ot As ExceptionTranslator = New ExceptionTranslator(New System.Web.Services.Protocols.SoapException(DirectCast(o, Exception).Message, Nothing, String.Empty))
                    xml = ot.ExceptionXml
                End Using
            ElseIf TypeOf o Is Exception Then
                Using ot As ExceptionTranslator = New ExceptionTranslator(DirectCast(o, Exception))
                    xml = ot.ExceptionXml
                End Using

            Else ' Normal, non-exception serialization

                ' With bCompress set, the object goes through ObjectCompressor and the Base64
                ' bytes are framed between BinaryDataPrefix and BinaryDataSuffix; fromXML
                ' recognises this framing by the prefix.
                If bCompress Then
                    Dim rawxml As StringBuilder = Nothing
                    Try
                        rawxml = New StringBuilder(Elements.BinaryDataPrefix)
                        Using ms As New MemoryStream
                            ObjectCompressor.Compress(o, ms, Nothing)
                            ms.Flush()
                            ms.Position = 0
                            ' ToArray copies the whole buffer regardless of Position.
                            rawxml.Append(System.Convert.ToBase64String(ms.ToArray))
                            rawxml.Append(Elements.BinaryDataSuffix)
                        End Using
                        xml = rawxml.ToString
                    Finally
                        If rawxml IsNot Nothing Then rawxml = Nothing
                    End Try
                    ' do not initialize translator. We are done here   

                ElseIf TypeOf o Is DataSet Then
                    ' The DataSet's Namespace is cleared for GetXml and put back afterwards, so
                    ' the emitted XML carries no namespace and the caller's DataSet keeps its
                    ' setting.
                    Dim ds As DataSet = DirectCast(o, DataSet)
                    Dim ns As String = ds.Namespace
                    ds.Namespace = Nothing
                    xml = ds.GetXml()
                    ds.Namespace = ns


                Else ' Normal, non-compressed, non-exception, non-dataset serialization

                    Try
                        ' Mirrors fromXML: library translator first, then XmlSerializer on the
                        ' runtime type, and the first exception is rethrown if both fail.
                        boTranslator = New DRALENIA.BPDS.DataAccess.Translator()
                        boTranslator.toXML(o, xml)
                    Catch ex As Exception
                        ' Utilize the XMLSerializer
                        Dim serializer As XmlSerializer = Nothing
                        Try
                            serializer = New XmlSerializer(o.GetType())
                            Using writer As New System.IO.StringWriter()
                                serializer.Serialize(writer, o)
                                writer.Flush()
                                xml = writer.ToString
                            End Using
                        Catch xmle As Exception
                            Throw ex
                        Finally
                            serializer = Nothing
                        End Try
                    End Try

                End If


            End If
        Finally
            boTranslator = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Returns Nothing for a null object without calling the ByRef overload.
    ''' </summary>
    Public Shared Overloads Function toXML(ByVal o As Object, Optional ByVal bCompress As Boolean = False) As String
        Dim xml As String = Nothing
        If o IsNot Nothing Then toXML(o, xml, bCompress)
        Return xml
    End Function

    ''' <summary>
    ''' Throws the exception carried in the XML if there is one; otherwise it returns and the text
    ''' is left for normal handling.
    ''' </summary>
    Public Shared Sub CheckForException(ByVal xml As String)
        If ExceptionTranslator.ObjectContainsException(xml) Then
            Using ot As ExceptionTranslator = New ExceptionTranslator(xml)
                Throw CType(ot, Exception)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Passes the text through unchanged after rethrowing any embedded exception, for callers that
    ''' want the raw value.
    ''' </summary>
    Public Shared Function fromXMLtoRawValue(ByVal xml As String) As String
        CheckForException(xml)
        Return xml
    End Function

    ''' <summary>
    ''' The test asks whether TargetType can hold a value of each listed type, so a declared type of
    ''' Object (which can hold a Boolean) also counts as scalar. Nothing returns False.
    ''' </summary>
    Public Shared Function IsScalarType(ByVal TargetType As Type) As Boolean
        If TargetType IsNot Nothing Then
            If TargetType.IsAssignableFrom(GetType(Boolean)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Byte)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Int16)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Short)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Integer)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Int32)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Long)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Int64)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Single)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Double)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Decimal)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Date)) OrElse _
                    TargetType.IsAssignableFrom(GetType(DateTime)) OrElse _
                    TargetType.IsAssignableFrom(GetType(String)) OrElse _
                    TargetType.IsAssignableFrom(GetType(Byte())) Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Checks run in order and the first hit wins; Byte() passes IsScalarType but matches none of
    ''' these tests, so it maps to AnsiString, as do non-scalar types.
    ''' </summary>
    Public Shared Function GetMappingType(ByVal TargetType As Type) As DataType
        If IsScalarType(TargetType) Then
            If TargetType.IsAssignableFrom(GetType(Boolean)) Then Return DataType.Boolean
            If TargetType.IsAssignableFrom(GetType(Byte)) Then Return DataType.Byte
            ' All integer and floating types share DataType.Decimal.
            If TargetType.IsAssignableFrom(GetType(Int16)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Short)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Integer)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Int32)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Long)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Int64)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Single)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Double)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Decimal)) Then Return DataType.Decimal
            If TargetType.IsAssignableFrom(GetType(Date)) Then Return DataType.DateTime
            If TargetType.IsAssignableFrom(GetType(DateTime)) Then Return DataType.DateTime
            If TargetType.IsAssignableFrom(GetType(String)) Then Return DataType.String
        End If
        Return DataType.AnsiString
    End Function

    ''' <summary>
    ''' Each public settable property whose type passes IsScalarType gets a mapping whose property
    ''' name and column name are both the property's own name. Returns Nothing rather than an empty
    ''' list when no property qualifies, which callers test for.
    ''' </summary>
    Public Shared Function CreateMapping(ByVal BusinessObjectType As Type) As FieldMappings
        Dim Mapping As New FieldMappings
        If BusinessObjectType IsNot Nothing Then
            Dim Properties() As PropertyInfo = BusinessObjectType.GetProperties(Constants.SetProperty)
            If Properties IsNot Nothing AndAlso Properties.Count > 0 Then
                Dim FoundProperty As PropertyInfo
                For Each SourceProperty As PropertyInfo In Properties
                    ' The second lookup goes by name through the same flags, so a property found
                    ' here is the one already in hand unless another property shares its name.
                    FoundProperty = BusinessObjectType.GetProperty(SourceProperty.Name, Constants.SetProperty)
                    If FoundProperty IsNot Nothing Then
                        If IsScalarType(FoundProperty.PropertyType) AndAlso FoundProperty.PropertyType.IsAssignableFrom(SourceProperty.PropertyType) Then
                            ' Arguments: property name, column name (same text), the False flag,
                            ' the CLR type name, and the data type from GetMappingType.
                            Mapping.Add(New FieldMapping(SourceProperty.Name, SourceProperty.Name, False, SourceProperty.PropertyType.Name, GetMappingType(SourceProperty.PropertyType)))
                        End If
                    End If
                Next

            End If

        End If
        ' An empty mapping is reported as Nothing so callers can tell that no scalar property was
        ' found.
        If Mapping.Count > 0 Then Return Mapping
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds one object from one row. Per mapping entry it reads the column named after the
    ''' property, or else the mapping's ColumnName; DBNull and missing columns leave the property at
    ''' its constructor default.
    ''' </summary>
    Public Shared Function toBusinessObject(ByVal DataRow As DataRow, ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing) As BusinessObject
        If DataRow IsNot Nothing AndAlso BusinessObjectType IsNot Nothing Then

            Dim BO As BusinessObject = Activator.CreateInstance(BusinessObjectType)
            ' Throws if no mapping was supplied and the type has no scalar properties.
            If Mapping Is Nothing Then Mapping = CreateMapping(BusinessObjectType)
            If Mapping Is Nothing Then Throw New ArgumentNullException("Unable to convert DataRow to BusinessObject when the Mapping is Nothing.")

            Dim FP As PropertyInfo
            Dim Value As Object
            Dim Item As FieldMapping
            For i As Integer = 0 To Mapping.Count - 1
                Item = Mapping.Item(i)

                ' A mapping entry whose property does not exist on the type is skipped silently.
                FP = BusinessObjectType.GetProperty(Item.PropertyName, Constants.SetProperty)

                ' Can we find the corresponding property on the target BusinessObject?
                If FP IsNot Nothing AndAlso DataRow.Table IsNot Nothing Then
                    ' Are there columns sufficient to provide all of the properties to this business object?

                    If DataRow.Table.Columns.Contains(Item.PropertyName) Then

                        ' Good, lets set values until we have them all.
                        ' Do we have a value for that field?
                        If Not IsDBNull(DataRow(Item.PropertyName)) Then
                            ' Try to cast the value as the right type of value.
                            Value = ChangeType(DataRow(Item.PropertyName), FP.PropertyType)
                            ' Set value
                            FP.SetValue(BO, Value, Nothing)
                        End If
                    ElseIf DataRow.Table.Columns.Contains(Item.ColumnName) Then
                        ' Fallback for mappings whose column name differs from the property name;
                        ' the property name takes priority when both columns exist.
                        If Not IsDBNull(DataRow(Item.ColumnName)) Then
                            Value = ChangeType(DataRow(Item.ColumnName), FP.PropertyType)
                            FP.SetValue(BO, Value, Nothing)
                        End If
                    End If

                End If
            Next
            ' A null row with a known type yields a default instance; a null type yields Nothing.
            Return BO
        ElseIf BusinessObjectType IsNot Nothing Then
            Return Activator.CreateInstance(BusinessObjectType)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Only the first row is converted; an empty or null table yields Nothing.
    ''' </summary>
    Public Shared Function toBusinessObject(ByVal DataTable As DataTable, ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing) As BusinessObject
        If DataTable IsNot Nothing AndAlso DataTable.Rows.Count > 0 Then
            Return toBusinessObject(DataTable.Rows.Item(0), BusinessObjectType, Mapping)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Uses the first row of the first table only.
    ''' </summary>
    Public Shared Function toBusinessObject(ByVal DataSet As DataSet, ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing) As BusinessObject
        If DataSet IsNot Nothing AndAlso DataSet.Tables.Count > 0 AndAlso DataSet.Tables(0).Rows.Count > 0 Then
            Return toBusinessObject(DataSet.Tables(0).Rows.Item(0), BusinessObjectType, Mapping)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The mapping is built once and reused for every row; a null table still produces an empty
    ''' collection of the requested type.
    ''' </summary>
    Public Shared Function toBusinessObjectCollection(ByVal DataTable As DataTable, ByVal BusinessObjectCollectionType As Type, ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing) As BusinessObjectCollection
        If DataTable IsNot Nothing AndAlso BusinessObjectCollectionType IsNot Nothing Then
            ' A null mapping here is passed to toBusinessObject, which rebuilds it for each row
            ' and throws if the type has no scalar properties.
            If Mapping Is Nothing Then Mapping = CreateMapping(BusinessObjectType)
            Dim Collection As BusinessObjectCollection = Activator.CreateInstance(BusinessObjectCollectionType)
            Dim BO As BusinessObject
            For Each Row As DataRow In DataTable.Rows
                BO = toBusinessObject(Row, BusinessObjectType, Mapping)
                If BO IsNot Nothing Then Collection.Add(BO)
            Next
            Return Collection
        ElseIf BusinessObjectCollectionType IsNot Nothing Then
            Return Activator.CreateInstance(BusinessObjectCollectionType)
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Same rules as the DataRow overload, but columns are looked up on the owning grid and values
    ''' come from the row's cells; a row not attached to a grid leaves every property at its
    ''' default.
    ''' </summary>
    Public Shared Function toBusinessObject(ByVal DataRow As DataGridViewRow, ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing) As BusinessObject
        If DataRow IsNot Nothing AndAlso BusinessObjectType IsNot Nothing Then

            Dim BO As BusinessObject = Activator.CreateInstance(BusinessObjectType)
            If Mapping Is Nothing Then Mapping = CreateMapping(BusinessObjectType)
            If Mapping Is Nothing Then Throw New ArgumentNullException("Unable to convert DataRow to BusinessObject when the Mapping is Nothing.")

            Dim FP As PropertyInfo
            Dim Value As Object
            Dim Item As FieldMapping
            For i As Integer = 0 To Mapping.Count - 1
                Item = Mapping.Item(i)

                FP = BusinessObjectType.GetProperty(Item.PropertyName, Constants.SetProperty)

                ' Can we find the corresponding property on the target BusinessObject?
                If FP IsNot Nothing AndAlso DataRow.DataGridView IsNot Nothing Then
                    ' Are there columns sufficient to provide all of the properties to this business object?

                    If DataRow.DataGridView.Columns.Contains(Item.PropertyName) Then

                        ' Good, lets set values until we have them all.
                        ' Do we have a value for that field?
                        If Not IsDBNull(DataRow.Cells(Item.PropertyName).Value) Then
                            ' Try to cast the value as the right type of value.
                            Value = ChangeType(DataRow.Cells(Item.PropertyName).Value, FP.PropertyType)
                            ' Set value
                            FP.SetValue(BO, Value, Nothing)
                        End If
                    ElseIf DataRow.DataGridView.Columns.Contains(Item.ColumnName) Then
                        If Not IsDBNull(DataRow.Cells(Item.ColumnName).Value) Then
                            Value = ChangeType(DataRow.Cells(Item.ColumnName).Value, FP.PropertyType)
                            FP.SetValue(BO, Value, Nothing)
                        End If
                    End If

                End If
            Next
            Return BO
        ElseIf BusinessObjectType IsNot Nothing Then
            Return Activator.CreateInstance(BusinessObjectType)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Converts every row of the grid with one shared mapping.
    ''' </summary>
    Public Shared Function toBusinessObjectCollection(ByVal DataGrid As DataGridView, ByVal BusinessObjectCollectionType As Type, ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing) As BusinessObjectCollection
        If DataGrid IsNot Nothing AndAlso BusinessObjectCollectionType IsNot Nothing Then
            If Mapping Is Nothing Then Mapping = CreateMapping(BusinessObjectType)
            Dim Collection As BusinessObjectCollection = Activator.CreateInstance(BusinessObjectCollectionType)
            Dim BO As BusinessObject
            For Each Row As DataGridViewRow In DataGrid.Rows
                BO = toBusinessObject(Row, BusinessObjectType, Mapping)
                If BO IsNot Nothing Then Collection.Add(BO)
            Next
            Return Collection
        ElseIf BusinessObjectCollectionType IsNot Nothing Then
            Return Activator.CreateInstance(BusinessObjectCollectionType)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Only grid columns whose ValueType is scalar get a table column; a column with no ValueType
    ''' is left out.
    ''' </summary>
    Private Shared Function CloneSchema(ByVal DataGrid As DataGridView, Optional ByVal TableName As String = Nothing) As DataTable
        Dim DT As New DataTable
        If Not String.IsNullOrEmpty(TableName) Then DT.TableName = TableName
        If DataGrid IsNot Nothing Then
            Dim DC As DataColumn
            For Each Column As DataGridViewColumn In DataGrid.Columns
                ' Determine if this is a scalar type.
                If IsScalarType(Column.ValueType) Then
                    DC = New DataColumn(Column.Name, Column.ValueType)
                    ' The grid's display text for null becomes the column default, so rows created
                    ' from this table start with that value.
                    DC.DefaultValue = Column.DefaultCellStyle.NullValue
                    DT.Columns.Add(DC)
                End If
            Next
        End If
        Return DT
    End Function

    ''' <summary>
    ''' Returns a detached row from SchemaTable.NewRow; adding it to the table is left to the
    ''' caller. Nothing is returned when the row has no grid or the schema has no columns.
    ''' </summary>
    Public Shared Function toDataRow(ByVal DataGridRow As DataGridViewRow, Optional ByVal SchemaTable As DataTable = Nothing, Optional ByVal TableName As String = Nothing) As DataRow
        If DataGridRow IsNot Nothing AndAlso DataGridRow.DataGridView IsNot Nothing Then
            ' If schema table is missing then clone the schema
            If SchemaTable Is Nothing Then SchemaTable = CloneSchema(DataGridRow.DataGridView, TableName)
            ' Ensure
            If SchemaTable IsNot Nothing AndAlso SchemaTable.Columns.Count > 0 Then
                ' Produce the new row
                Dim DG As DataGridView = DataGridRow.DataGridView
                ' Columns in the schema but absent from the grid stay at the table's default
                ' value.
                Dim DR As DataRow = SchemaTable.NewRow
                For Each Column As DataColumn In SchemaTable.Columns
                    If DG.Columns.Contains(Column.ColumnName) Then
                        If Not IsDBNull(DataGridRow.Cells(Column.ColumnName).Value) AndAlso DataGridRow.Cells(Column.ColumnName).Value IsNot Nothing Then
                            ' Ensure that the data type of the value is exactly what is needed for the column, converting if necessary
                            DR.Item(Column.ColumnName) = ChangeType(DataGridRow.Cells(Column.ColumnName).Value, Column.DataType)
                        Else
                            ' Empty cells take the grid column's NullValue instead of DBNull.
                            DR.Item(Column.ColumnName) = DG.Columns(Column.ColumnName).DefaultCellStyle.NullValue
                        End If
                    End If
                Next
                Return DR
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Every grid row is converted against the same cloned schema and appended; a grid with no
    ''' scalar columns gives an empty table with no columns.
    ''' </summary>
    Public Shared Function toDataTable(ByVal DataGrid As DataGridView, Optional ByVal TableName As String = Nothing) As DataTable
        If DataGrid IsNot Nothing Then
            Dim DT As DataTable = CloneSchema(DataGrid, TableName)
            If DT IsNot Nothing Then
                Dim DR As DataRow
                For Each DGR As DataGridViewRow In DataGrid.Rows
                    DR = toDataRow(DGR, DT, TableName)
                    If DR IsNot Nothing Then DT.Rows.Add(DR)
                Next
            End If
            Return DT
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes each non-null scalar property value through a BinaryWriter and hashes the resulting
    ''' stream; the Write overload is picked at run time from the value's type. A null object hashes
    ''' an empty stream.
    ''' </summary>
    Public Shared Function ComputeHash(ByVal businessObject As BusinessObject, Optional ByVal algorithm As Cryptography.Cryptography.HashEngine = Cryptography.Cryptography.HashEngine.SHA512Managed) As Byte()
        Using ms As New System.IO.MemoryStream
            Using bw As New BinaryWriter(ms)
                If businessObject IsNot Nothing Then
                    Dim Properties() As PropertyInfo = businessObject.GetType.GetProperties(Constants.SetProperty)
                    If Properties IsNot Nothing AndAlso Properties.Count > 0 Then
                        Dim FoundProperty As PropertyInfo
                        Dim _value As Object
                        For Each SourceProperty As PropertyInfo In Properties
                            FoundProperty = businessObject.GetType.GetProperty(SourceProperty.Name, Constants.SetProperty)
                            If FoundProperty IsNot Nothing Then
                                If IsScalarType(FoundProperty.PropertyType) AndAlso FoundProperty.PropertyType.IsAssignableFrom(SourceProperty.PropertyType) Then
                                    _value = FoundProperty.GetValue(businessObject, Nothing)
                                    If _value IsNot Nothing Then
                                        ' Null values write nothing, so they add no bytes to the
                                        ' hashed stream.
                                        bw.Write(_value)
                                    End If
                                End If
                            End If
                        Next

                    End If

                End If
                ' Flush pushes buffered bytes into the MemoryStream, and rewinding lets the hash
                ' read from the start.
                bw.Flush()
                ms.Position = 0L
                Return Cryptography.Cryptography.ComputeHash(ms, algorithm)

            End Using
        End Using
        ' should never get here
    End Function

    ''' <summary>
    ''' Hashes the concatenation of each item's own hash, so the result depends on item order.
    ''' </summary>
    Public Shared Function ComputeHash(ByVal businessObjectCollection As BusinessObjectCollection, Optional ByVal algorithm As Cryptography.Cryptography.HashEngine = Cryptography.Cryptography.HashEngine.SHA512Managed) As Byte()
        Using ms As New System.IO.MemoryStream
            Using bw As New BinaryWriter(ms)
                If businessObjectCollection IsNot Nothing Then
                    For Each thisBo As BusinessObject In businessObjectCollection
                        ' Each item is hashed with the same algorithm as the outer hash.
                        bw.Write(ComputeHash(thisBo, algorithm))
                    Next
                End If
                bw.Flush()
                ms.Position = 0L
                Return Cryptography.Cryptography.ComputeHash(ms, algorithm)

            End Using
        End Using
        ' should never get here
    End Function

    Public Shared Function Copy(ByVal businessObject As BusinessObject) As BusinessObject
        If businessObject IsNot Nothing Then Return businessObject.Copy
        Return Nothing
    End Function

    ''' <summary>
    ''' The copy has the same runtime collection type as the source, and items whose Copy returns
    ''' Nothing are left out.
    ''' </summary>
    Public Shared Function Copy(ByVal businessObjectCollection As BusinessObjectCollection) As BusinessObjectCollection
        Dim returnCollection As BusinessObjectCollection = Nothing
        If businessObjectCollection IsNot Nothing Then
            returnCollection = Activator.CreateInstance(businessObjectCollection.GetType)
            Dim tmpBo As BusinessObject
            For i As Integer = 0 To businessObjectCollection.Count - 1
                tmpBo = Copy(businessObjectCollection.Item(i))
                If tmpBo IsNot Nothing Then returnCollection.Add(tmpBo)
            Next
        End If
        Return returnCollection
    End Function

    ' We want to be sure to fail in fromDataRow if we are being asked to replace a
    ' value of an existing property of one type with a value of an incompatible type.
    ' What is incompatible is a fuzzy definition, but starts with the idea of loss of
    ' data.  Thus if the Value is recieved as a string, and the Type.Name is a supported
    ' TypeCode, then convert the value as best we can, otherwise continue as designed
    ' this is useful for mapping values from DataSets into BusinessObjects because
    ' many BusinessObjects use strings as the datatype for number values because they
    ' don't know that the values will ever actually be numbers. Or nullable values, for
    ' that matter.

    Private Shared Function ChangeType(ByVal objectValue As Object, ByVal Type As Type) As Object
        ' Convert.ChangeType is tried first, so "True" or "False" strings already convert; only a
        ' failed conversion to Boolean from a string uses the flag rule below.
        Try
            Return System.Convert.ChangeType(objectValue, Type)
        Catch ex As Exception
            ' Matches on the type's name, so only a target type named Boolean takes this path; any
            ' other failure is rethrown.
            If TypeOf objectValue Is String AndAlso Type.Name.ToUpper = "BOOLEAN" Then
                ' "Y" in any case becomes True and every other string becomes False, e.g. "y"
                ' gives True while "N" or "yes" give False.
                If (String.Empty & objectValue).ToString.ToUpper = "Y" Then Return True
                Return False
            Else
                Throw
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns one value per mapping entry in mapping order, ready for DataTable.Rows.Add; entries
    ''' whose property is missing stay Nothing. Throws when no mapping can be built.
    ''' </summary>
    Public Shared Function toDataRow(ByVal bo As BusinessObject, ByVal BusinessObjectType As Type, Optional ByVal Mapping As FieldMappings = Nothing) As Object()

        If bo IsNot Nothing AndAlso BusinessObjectType IsNot Nothing Then
            If Mapping Is Nothing Then Mapping = CreateMapping(BusinessObjectType)
            If Mapping Is Nothing Then Throw New ArgumentNullException("Unable to convert DataRow to BusinessObject when the Mapping is Nothing.")

            Dim FP As PropertyInfo
            Dim Value As Object
            Dim Item As FieldMapping
            Dim Values() As Object = New Object() {}
            ' The array size equals the mapping count, so its slots line up with the columns the
            ' toDataTable overloads build from the same mapping.
            If Mapping.Count > 0 Then Values = New Object(Mapping.Count - 1) {}

            For i As Integer = 0 To Mapping.Count - 1
                Item = Mapping.Item(i)
                FP = BusinessObjectType.GetProperty(Item.PropertyName, Constants.SetProperty)
                If FP IsNot Nothing Then
                    Value = ChangeType(FP.GetValue(bo, Nothing), FP.PropertyType)
                    If TypeOf Value Is DateTime Then
                        ' Date.MinValue and Date.MaxValue are written as DBNull, e.g. an unset
                        ' Date property becomes a null cell.
                        If CDate(Value) = Date.MinValue OrElse CDate(Value) = Date.MaxValue Then
                            Value = DBNull.Value
                        End If
                    End If
                    Values(i) = Value
                End If
            Next
            Return Values

        ElseIf BusinessObjectType IsNot Nothing Then
            ' A null object with a known type is replaced by a default instance, giving a row of
            ' default values.
            Return toDataRow(Activator.CreateInstance(BusinessObjectType), BusinessObjectType, Mapping)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Columns are built from the same mapping that toDataRow then uses, so values and columns
    ''' share positions; the table always gets exactly one row.
    ''' </summary>
    Public Shared Function toDataTable(ByVal boObject As BusinessObject, ByVal BusinessObjectCollectionType As Type, ByVal BusinessObjectType As Type) As DataTable
        Dim Values() As Object
        Dim DT As New DataTable(BusinessObjectType.Name)
        Dim Mapping As FieldMappings = CreateMapping(BusinessObjectType)
        If Mapping Is Nothing Then Mapping = New FieldMappings
        Dim FP As PropertyInfo
        Dim DC As DataColumn

        For i As Integer = 0 To Mapping.Count - 1
            Dim Item As FieldMapping = Mapping.Item(i)
            ' Can we find the corresponding property on the target BusinessObject?
            FP = BusinessObjectType.GetProperty(Item.PropertyName, Constants.SetProperty)

            If FP IsNot Nothing Then
                DC = New DataColumn(Item.PropertyName, FP.PropertyType())
                DC.AllowDBNull = True
                DT.Columns.Add(DC)
            End If
        Next
        ' If the type has no scalar properties, the mapping is empty and the single row added has
        ' no values.
        Values = toDataRow(boObject, BusinessObjectType, Mapping)
        DT.Rows.Add(Values)
        Return DT
    End Function

    ''' <summary>
    ''' Builds the schema first, then adds one row per non-null item; a null or empty collection
    ''' yields a table with columns but no rows.
    ''' </summary>
    Public Shared Function toDataTable(ByVal boCollection As BusinessObjectCollection, ByVal BusinessObjectCollectionType As Type, ByVal BusinessObjectType As Type) As DataTable
        Dim DT As New DataTable(BusinessObjectType.Name)
        Dim Mapping As FieldMappings = CreateMapping(BusinessObjectType)
        If Mapping Is Nothing Then Mapping = New FieldMappings
        Dim FP As PropertyInfo
        Dim DC As DataColumn

        For i As Integer = 0 To Mapping.Count - 1
            Dim Item As FieldMapping = Mapping.Item(i)
            ' Can we find the corresponding property on the target BusinessObject?
            FP = BusinessObjectType.GetProperty(Item.PropertyName, Constants.SetProperty)

            If FP IsNot Nothing Then
                DC = New DataColumn(Item.PropertyName, FP.PropertyType())
                DC.AllowDBNull = True
                DT.Columns.Add(DC)
            End If
        Next

        ' Null items are skipped rather than added as default rows.
        If boCollection IsNot Nothing AndAlso boCollection.Count > 0 Then
            Dim boObject As BusinessObject
            Dim Values() As Object

            ' Do we have a value for that field?
            For i As Integer = 0 To boCollection.Count - 1
                boObject = boCollection(i)
                If boObject IsNot Nothing Then
                    ' Try to cast the value as the right type of value.
                    Values = toDataRow(boObject, BusinessObjectType, Mapping)
                    DT.Rows.Add(Values)
                End If
            Next
        End If

        Return DT
    End Function

    ''' <summary>
    ''' The DataSet is named after the collection type and holds one table named after the object
    ''' type.
    ''' </summary>
    Public Shared Function toDataSet(ByVal boObject As BusinessObject, ByVal BusinessObjectCollectionType As Type, ByVal BusinessObjectType As Type) As DataSet
        Dim DS As New DataSet(BusinessObjectCollectionType.Name)
        DS.Tables.Add(toDataTable(boObject, BusinessObjectCollectionType, BusinessObjectType))
        Return DS
    End Function

    Public Shared Function toDataSet(ByVal boCollection As BusinessObjectCollection, ByVal BusinessObjectCollectionType As Type, ByVal BusinessObjectType As Type) As DataSet
        Dim DS As New DataSet(BusinessObjectCollectionType.Name)
        DS.Tables.Add(toDataTable(boCollection, BusinessObjectCollectionType, BusinessObjectType))
        Return DS
    End Function

    ''' <summary>
    ''' Both arrays come from the collection type, so the inner loop matches the property itself.
    ''' The result is the type of the first property whose name contains "item" (in any case) and
    ''' whose type is not named BusinessObject, e.g. a typed Item property returning an element
    ''' class.
    ''' </summary>
    Private Shared Function GetBusinessObjectType(ByVal BusinessObjectCollectionType As Type) As Type
        Dim CollectionProperties() As PropertyInfo = BusinessObjectCollectionType.GetProperties(Constants.SetProperty)
        Dim BusinessObjectProperties() As PropertyInfo = BusinessObjectCollectionType.GetProperties(Constants.SetProperty)

        If CollectionProperties IsNot Nothing AndAlso CollectionProperties.Count > 0 Then

            For Each SourceProperty As PropertyInfo In CollectionProperties
                ' Skipping properties typed exactly as BusinessObject favours a strongly typed
                ' item property over a base-typed one.
                If BusinessObjectProperties IsNot Nothing AndAlso Not SourceProperty.PropertyType.Name = GetType(BusinessObject).Name _
                                AndAlso SourceProperty.Name.ToLower.Contains("item") Then
                    For Each TargetProperty As PropertyInfo In BusinessObjectProperties
                        If TargetProperty IsNot Nothing AndAlso _
                            TargetProperty.Name = SourceProperty.Name AndAlso _
                            TargetProperty.PropertyType.Name = SourceProperty.PropertyType.Name AndAlso _
                                TargetProperty.PropertyType.IsAssignableFrom(SourceProperty.PropertyType) Then

                            Return TargetProperty.PropertyType

                        End If
                    Next

                End If

            Next

        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Produces a schema-only DataSet from an empty instance of the collection type; the element
    ''' type must be discoverable by GetBusinessObjectType because its name is used for the table.
    ''' </summary>
    Public Shared Function toDataSet(ByVal BusinessObjectCollectionType As Type) As DataSet
        Dim boCollection As BusinessObjectCollection = Activator.CreateInstance(BusinessObjectCollectionType)
        Dim BusinessObjectType As Type = GetBusinessObjectType(BusinessObjectCollectionType)

        Return toDataSet(boCollection, BusinessObjectCollectionType, BusinessObjectType)
    End Function

    ''' <summary>
    ''' Same as toDataSet(Type) but returns the bare table with columns and no rows.
    ''' </summary>
    Public Shared Function toDataTable(ByVal BusinessObjectCollectionType As Type) As DataTable
        Dim boCollection As BusinessObjectCollection = Activator.CreateInstance(BusinessObjectCollectionType)
        Dim BusinessObjectType As Type = GetBusinessObjectType(BusinessObjectCollectionType)

        Return toDataTable(boCollection, BusinessObjectCollectionType, BusinessObjectType)
    End Function


#End Region

End Class
End Namespace
