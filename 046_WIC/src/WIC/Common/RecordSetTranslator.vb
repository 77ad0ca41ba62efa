Imports WIC.Common.ProgressDelegates

Namespace WIC.Common
    Public Class RecordSetTranslator
#Region " Enumerations "

        Private Enum CursorLocationEnum
            adUseClient = 3 'Places the client-side cursor service provider (the Microsoft Cursor Service for OLE DB provider) on the top layer of the connection.
            adUseNone = 1 'This is a legacy value that is supported only for compatibility with earlier versions of ADO. Instead of this value, set the CursorLocation property of the Recordset object to adUseClient to access client-side cursors.
            adUseServer = 2 'Uses a server-side cursor. These cursors are supported by a variety of OLE DB providers.
        End Enum

        Private Enum CursorTypeEnum
            adOpenDynamic = 2 'Uses dynamic cursors. Dynamic cursors show additions, changes, and deletions by other users, and allow all types of movement through the Recordset that do not rely on bookmarks, such as moving forward and backward by a specified number of records. Bookmarks are supported if the provider can offer this functionality. If the provider cannot do so, an error is generated.
            adOpenForwardOnly = 0 'Default. Uses a forward-only cursor. Forward-only cursors are identical to static cursors, except that they allow you to only scroll forward through the Recordset. This improves performance when you need to make only one pass through a Recordset. If the provider doesn’t support this cursor type, the closest supported cursor type is used instead.
            adOpenKeyset = 1 'Uses keyset cursors. Keyset cursors behave like dynamic cursors, except that they prevent access to records that other users have deleted. Data changes by other users are still visible. Keyset cursors always support bookmarks and therefore all types of movement through the Recordset. If the provider cannot provide this functionality an error is generated.
            adOpenStatic = 3 'Uses static cursors. Static cursors are a static copy of a set of records that you can use to find data or generate reports. Additions, changes, or deletions by other users are not visible. This is the only type of cursor allowed when you open a client-side Recordset object. If an unsupported value is set, the value is changed to adOpenStatic and no error message is displayed.
            adOpenUnspecified = -1 'Does not specify the type of cursor.
        End Enum

        '-------------------------------------------------------------------------------------------
        '
        ' Enumeration: FieldAttributeEnum
        '
        ' Documentation:
        '   Specifies field attributes.
        '
        '-------------------------------------------------------------------------------------------
        Private Enum FieldAttributeEnum
            adFldCacheDeferred = &H1000 'Reflects whether the provider caches values and reads them in one operation
            adFldFixed = &H10 'Indicates that the field contains fixed-length data.
            adFldIsChapter = &H2000 'Indicates that the field contains a chapter value that specifies a set of child rows related to the parent row from another table. Not normally returned by the OLE DB Provider for SQL Server or Jet providers.
            adFldIsCollection = &H40000 'Indicates that the field contains a pointer to a hierarchical Recordset. Only provided by the OLE DB Provider for SQL Server when a SHAPE or other statement is used.
            adFldKeyColumn = &H8000 'Indicates that the field is a key column of the row, which uniquely identifies it. Not normally returned by the OLE DB Provider for SQL Server or Jet providers.
            adFldIsDefaultStream = &H20000 'Indicates that the corresponding data is sequential binary data that should be processed with field methods. If a provider processing the stream field returns a single Field whose ADO type is, adBinary and this bit is set, then the stream field is the default stream.
            adFldIsNullable = &H20 'Indicates that the field accepts Null values.
            adFldIsRowURL = &H10000 'Indicates that the field contains the URL for the row that it represents. URL can be absolute or relative to the base URL for the record. An absolute URL is in the standard URL format; a relative URL is in the format "~/Row/URL"
            adFldLong = &H80 'Indicates that the field is a long binary field. Also indicates that you can use the AppendChunk and GetChunk methods.
            adFldMayBeNull = &H40 'Indicates that the provider might set status information when reading data from the field.
            adFldMayDefer = &H2 'Indicates that the field data is not retrieved from the data source until you refer specifically to it
            adFldNegativeScale = &H4000 'Indicates that scale data is negative. Visual Basic automatically returns negative-scale numeric fields multiplied by 10^ (scale) to help prevent errors when converting to other data types.
            adFldRowID = &H100 'Indicates that the field contains some kind of a persistent row identifier. This does not include transient bookmarks
            adFldRowVersion = &H200 'Indicates that the field contains time stamps or time-incremented numbers that can be used to track record changes.
            adFldUnknownUpdatable = &H8 'Indicates that the provider cannot determine if you can or cannot write to the field.
            adFldUnspecified = -1 'Indicates that the provider did not specify the attributes of the field.
            adFldUpdatable = &H4 'Indicates that you can write to the field
        End Enum

        Private Enum LockTypeEnum
            adLockBatchOptimistic = 4 'Optimistic batch updates. Required for batch update mode.
            adLockOptimistic = 3 'Optimistic locking, record by record. The provider uses optimistic locking, locking records only when you call the Update method.
            adLockPessimistic = 2 'Pessimistic locking, record by record. The provider lock records immediately after editing.
            adLockReadOnly = 1 'Read-only. You cannot alter the data.
            adLockUnspecified = -1 'Does not specify a type of lock. Clones are created with the same lock type as the original.
        End Enum

        '-------------------------------------------------------------------------------------------
        '
        ' Enumeration: DataTypeEnum
        '
        ' Documentation:
        '   The ADO "variant" includes many data types and has been mapped to the interesting
        '   cases that bare relevance to this document. See Variant Data Type Mappings section of
        '   ADO SDK. NOTE: documentation for internal members has been included directly in the
        '   enumerations.
        '-------------------------------------------------------------------------------------------
        Private Enum DataTypeEnum
            adArray = &H2000
            adBigInt = 20 'BIGINT (signed, 8 bytes)
            adBinary = 128 'BINARY (fixed width) (ByVal value() as Byte)
            adBoolean = 11 'BIT (Boolean)
            adBSTR = 8 'NCHAR, NVARCHAR, LONGNVARCHAR (Char string)
            adChapter = 136
            adChar = 129
            adCurrency = 6
            adDate = 7
            adDBDate = 133
            adDBTime = 134
            adDBTimeStamp = 135 'DATE (also should be valid for TIMESTAMP, TIMESTAMP_WITH_TIMEZONE)
            adDecimal = 14
            adDouble = 5
            '-------------------------------------------------------------------------------------------
            ' Member: adEmpty
            '
            ' Documentation: No value was specified.
            '-------------------------------------------------------------------------------------------
            adEmpty = 0
            '-------------------------------------------------------------------------------------------
            ' Member: adError
            '
            ' Documentation: a 32-bit error code from COM
            '-------------------------------------------------------------------------------------------
            adError = 10
            adFileTime = 64 'FILETIME: 64-bit, GMT from 12:00 a.m. January 1, 1601 to the actual time
            adGUID = 72
            adIDispatch = 9
            adInteger = 3
            adIUnknown = 13
            adLongVarBinary = 205 'LONGVARBINARY
            adLongVarChar = 201 'LONGVARCHAR
            adLongVarWChar = 203 'LONGNVARCHAR
            adNumeric = 131
            adPropVariant = 138
            adSingle = 4
            adSmallInt = 2
            adTinyInt = 16
            adUnsignedBigInt = 21
            adUnsignedInt = 19
            adUnsignedSmallInt = 18
            adUnsignedTinyInt = 17
            adUserDefined = 132
            adVarBinary = 204 'VARBINARY (ByVal value() as Byte)
            adVarChar = 200
            adVariant = 12
            adVarNumeric = 139
            adVarWChar = 202 'NWCHAR, NVARCHAR, LONGNVARCHAR (Char string)
            adWChar = 130
        End Enum

#End Region

        Private Shared Function GetRecordSetType(ByVal columnType As System.Type) As Integer
            Select Case columnType.UnderlyingSystemType.ToString
                Case "System.Boolean"
                    Return DataTypeEnum.adBoolean
                Case "System.Byte"
                    Return DataTypeEnum.adUnsignedTinyInt
                Case "System.Char"
                    Return DataTypeEnum.adChar
                Case "System.DateTime"
                    Return DataTypeEnum.adDate
                Case "System.Decimal"
                    Return DataTypeEnum.adCurrency
                Case "System.Double"
                    Return DataTypeEnum.adDouble
                Case "System.Int16"
                    Return DataTypeEnum.adSmallInt
                Case "System.Int32"
                    Return DataTypeEnum.adInteger
                Case "System.Int64"
                    Return DataTypeEnum.adBigInt
                Case "System.SByte"
                    Return DataTypeEnum.adTinyInt
                Case "System.Single"
                    Return DataTypeEnum.adSingle
                Case "System.UInt16"
                    Return DataTypeEnum.adUnsignedSmallInt
                Case "System.UInt32"
                    Return DataTypeEnum.adUnsignedInt
                Case "System.UInt64"
                    Return DataTypeEnum.adUnsignedBigInt
                Case "System.String"
                    Return DataTypeEnum.adVarChar
                Case Else
                    Return DataTypeEnum.adVarChar
            End Select
        End Function

        Public Shared Function ToRecordset(ByRef inTable As DataTable, ByVal Offset As Integer, ByVal Count As Integer, Optional ByVal lpDelegate As MultipleArgumentDelegate = Nothing, Optional ByVal DelegateArgs() As Object = Nothing) As Object
            Dim rsObj As Object = CreateObject("ADODB.Recordset")
            rsObj.CursorLocation = CursorLocationEnum.adUseClient

            Dim rsFields As Object = rsObj.Fields
            Dim inColumn As DataColumn
            Dim outColumn As Object
            Dim inRow As DataRow
            Dim inIndex As Integer
            Dim columnsToProcess As New List(Of Integer)

            For Each inColumn In inTable.Columns
                rsFields.Append(inColumn.ColumnName, GetRecordSetType(inColumn.DataType), inColumn.MaxLength, _
                    If(inColumn.AllowDBNull, FieldAttributeEnum.adFldIsNullable, FieldAttributeEnum.adFldUnspecified), Nothing)

                columnsToProcess.Add(inTable.Columns.IndexOf(inColumn))
            Next

            ' Open the recordset
            rsObj.Open(, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, 0)

            ' Load the rows using the table/field definitions
            If Offset < 0 Then Offset = 0
            If Count < 0 Then Count = inTable.Rows.Count
            For recordNumber = 0 To inTable.Rows.Count - 1
                If recordNumber >= Count Then Exit For
                If Offset >= inTable.Rows.Count Then Exit For

                inRow = inTable.Rows(Offset)

                rsObj.AddNew(, )

                For inIndex = 0 To columnsToProcess.Count - 1
                    rsFields(inIndex).Value = inRow.Item(columnsToProcess.Item(inIndex))
                Next

                If lpDelegate IsNot Nothing AndAlso Not lpDelegate(Offset, DelegateArgs) Then Return Nothing
                Offset += 1
            Next
            If rsObj.RecordCount > 0 Then rsObj.MoveFirst()
            Return rsObj
        End Function
    End Class
End Namespace
