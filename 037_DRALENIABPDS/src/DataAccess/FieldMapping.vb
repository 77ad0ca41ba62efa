' Describes how one property of a business object maps to one database column: the column name, a
' key flag, the property and database types, a length, a field type that other data-access code
' branches on, an optional value generator and a format mask. Mappings are gathered in
' FieldMappings, keyed by property name. Filter.ToString looks a mapping up by its attribute to
' write the column name instead of the attribute, to render zero as NULL for ftTranslateZeroToNull
' fields, and to write Boolean properties over character columns as 'Y' or 'N'. The constructors
' all set the same core values and differ only in which of them take defaults.
Namespace DataAccess
    Public Class FieldMapping

        Private m_propertyName As String
        Private m_columnName As String
        ''' <summary>
        ''' Kept as a String even though IsPrimaryKey exposes a Boolean: the setter stores the text
        ''' of the Boolean and the getter converts it back, so True is held as "True".
        ''' </summary>
        Private m_isPrimaryKey As String
        ''' <summary>
        ''' Stays Nothing unless a constructor receives a non-Nothing generator or the Generator
        ''' property is set.
        ''' </summary>
        Private mGenerator As ValueGenerator
        Private mFormatMask As String

        ''' <summary>
        ''' Holds the property's type name as text and is compared literally: Filter checks it
        ''' against "Boolean" to choose 'Y'/'N' output, so the spelling matters.
        ''' </summary>
        Public PropertyType As String
        Public DatabaseType As DataType
        ''' <summary>
        ''' Set to 0 by the constructors that take no length.
        ''' </summary>
        Public Length As Integer
        ''' <summary>
        ''' Filter.ToString tests this only for ftTranslateZeroToNull.
        ''' </summary>
        Public FieldType As FieldTypeEnum
        Public Const Zero As Integer = 0

        ''' <summary>
        ''' Shorthand names over DataType. csDate and csDateTime both stand for DataType.DateTime,
        ''' so they compare equal, and csBoolean puts Booleans in a Character column, which matches
        ''' the 'Y'/'N' rendering in Filter.
        ''' </summary>
        Public Enum DataTypeEnum
            csText = DataType.VarChar
            csNumeric = DataType.Numeric
            csDate = DataType.DateTime
            csDateTime = DataType.DateTime
            csBoolean = DataType.Character
        End Enum

        ''' <summary>
        ''' Many names share a few values. Each name without an initializer takes the previous
        ''' member's value plus one, and every alias repeats its group's head, so ftDefault is 0,
        ''' ftAuditUserId 1, ftAuditTimestamp 2, ftUseSequenceForNew 3, ftCreateUserId 4,
        ''' ftCreateDateTime 5, ftTranslateZeroToNull 6 and ftPopulateViaStoredProcedure 7. Code
        ''' compares only the numbers, so an alias behaves exactly like its head; for example,
        ''' ForeignKey or Nullable on a mapping triggers Filter's zero-to-NULL translation.
        ''' </summary>
        Public Enum FieldTypeEnum
            ftDefault
            Normal = ftDefault
            NormalField = ftDefault
            Standard = ftDefault
            Generic = ftDefault
            Base = ftDefault
            Data = ftDefault
            Value = ftDefault
            Other = ftDefault
            None = ftDefault
            Numeric = ftDefault
            Number = ftDefault
            [Integer] = ftDefault
            NumericId = ftDefault
            CymType = ftDefault
            Key = ftDefault
            KeyField = ftDefault
            PrimaryKey = ftDefault
            Primary = ftDefault
            PK = ftDefault
            PrimaryKeyOnly = ftDefault
            PrimaryKeyAutoOnly = ftDefault
            ImplicitKey = ftDefault
            Keycode = ftDefault
            IsaSearchKey = ftDefault
            Searchable = ftDefault
            Where = ftDefault
            All = ftDefault
            RowVersion = ftDefault
            [Static] = ftDefault
            RefUpdate = ftDefault
            Load = ftDefault
            MustSet = ftDefault
            Persistant = ftDefault
            RequiredField = ftDefault
            NotAudited = ftDefault
            Internal = ftDefault
            Hidden = ftDefault
            DontCare = ftDefault
            AllowSpecifyDisplayString = ftDefault
            CertificationId = ftDefault
            ftCheckBox_Integer = ftDefault
            ToDb = ftDefault
            [ReadOnly] = ftDefault
            ftReadOnly = ftDefault
            Read = ftDefault
            FindOnly = ftDefault
            ReferenceOnly = ftDefault
            CriteriaOnly = ftDefault
            Query = ftDefault
            LookupField = ftDefault
            LookupCode = ftDefault
            Linked = ftDefault
            Translation = ftDefault
            NotPersistabled = ftDefault
            Not_Updated = ftDefault
            IgnoreOnInsertOrUpdate = ftDefault
            vDBFieldTypeNonInsertNonUpdate = ftDefault
            ''' <summary>
            ''' Takes 1 because it follows the last ftDefault alias, which is 0.
            ''' </summary>
            ftAuditUserId
            ModifyUserId = ftAuditUserId
            ModifyUser = ftAuditUserId
            Modify = ftAuditUserId
            Update = ftAuditUserId
            UpdateOnly = ftAuditUserId
            UpdateUser = ftAuditUserId
            UpdateUserId = ftAuditUserId
            UpdatedBy = ftAuditUserId
            UpdateByUser = ftAuditUserId
            LastUpdateUser = ftAuditUserId
            AuditModifyUserId = ftAuditUserId
            ModifyUserAudit = ftAuditUserId
            AuditUpdateUser = ftAuditUserId
            AuditWriteUser = ftAuditUserId
            ModifiedBy = ftAuditUserId
            ModifiedUser = ftAuditUserId
            Modified = ftAuditUserId
            ftModifiedBy = ftAuditUserId
            ftModifyUser = ftAuditUserId
            UserUpdate = ftAuditUserId
            UserFieldOnly = ftAuditUserId
            Delayed = ftAuditUserId
            IgnoreOnInsert = ftAuditUserId
            UpdateConcurrency = ftAuditUserId
            IsaAuditModifyUserId = ftAuditUserId
            ControlModifyUser = ftAuditUserId
            OnModifyUser = ftAuditUserId
            ModifyField = ftAuditUserId
            Updatable = ftAuditUserId
            Modify_User = ftAuditUserId
            vDBFieldTypeModifyAuditUserId = ftAuditUserId
            SystemAssignedModifyUser = ftAuditUserId
            ftAuditTimestamp
            ModifyDate = ftAuditTimestamp
            ModifyDateTime = ftAuditTimestamp
            ModifyDttm = ftAuditTimestamp
            ModifyTimeStamp = ftAuditTimestamp
            UpdateDate = ftAuditTimestamp
            UpdateTimeStamp = ftAuditTimestamp
            UpdateOnlyDtTm = ftAuditTimestamp
            UpdatedOn = ftAuditTimestamp
            UpdatedTime = ftAuditTimestamp
            UpdateByDate = ftAuditTimestamp
            UpdateAudit = ftAuditTimestamp
            LastUpdateDate = ftAuditTimestamp
            LastModified = ftAuditTimestamp
            AuditModifyDate = ftAuditTimestamp
            ModifyDateAudit = ftAuditTimestamp
            AuditUpdateDate = ftAuditTimestamp
            AuditWriteDate = ftAuditTimestamp
            AuditDate = ftAuditTimestamp
            ModifiedDate = ftAuditTimestamp
            ModifiedOn = ftAuditTimestamp
            ModifiedTimestamp = ftAuditTimestamp
            DateModified = ftAuditTimestamp
            DateModify = ftAuditTimestamp
            DateUpdateOnly = ftAuditTimestamp
            ftModified = ftAuditTimestamp
            ftModifyDt = ftAuditTimestamp
            TimeUpdate = ftAuditTimestamp
            AutoModify = ftAuditTimestamp
            IgnoreOnInsertTimestamp = ftAuditTimestamp
            DateOnlyUpdateConcurrency = ftAuditTimestamp
            IsaAuditModifyDate = ftAuditTimestamp
            ControlModifyDate = ftAuditTimestamp
            OnModifyDate = ftAuditTimestamp
            ModifyDateField = ftAuditTimestamp
            Modify_Date = ftAuditTimestamp
            Computed = ftAuditTimestamp
            vDBFieldTypeModifyAuditDateTime = ftAuditTimestamp
            SystemAssignedModifyDate = ftAuditTimestamp
            ''' <summary>
            ''' Takes 3 by counting on from ftAuditTimestamp's 2. The next line gives
            ''' ftAutoIncrementOnInsert 3 explicitly, so the two names and all their aliases compare
            ''' equal.
            ''' </summary>
            ftUseSequenceForNew
            ftAutoIncrementOnInsert = 3
            AutoIncrement = ftAutoIncrementOnInsert
            DB_AutoIncrement = ftAutoIncrementOnInsert
            ''' <summary>
            ''' Set to ftDefault, so this name is 0 while its neighbours are 3, and a mapping given
            ''' AutoNumber is handled as a plain field.
            ''' </summary>
            AutoNumber = ftDefault
            Identity = ftAutoIncrementOnInsert
            PrimaryKeyAuto = ftAutoIncrementOnInsert
            AutoAssignOnInsert = ftAutoIncrementOnInsert
            KeyGenerator = ftAutoIncrementOnInsert
            SEQUENCE = ftAutoIncrementOnInsert
            ''' <summary>
            ''' Counts on from SEQUENCE, which is 3, giving 4; ftCreateDateTime after this group is
            ''' therefore 5.
            ''' </summary>
            ftCreateUserId
            CreateUser = ftCreateUserId
            CreateUserId = ftCreateUserId
            Create = ftCreateUserId
            CreatedBy = ftCreateUserId
            CreateByUser = ftCreateUserId
            Creator = ftCreateUserId
            Created = ftCreateUserId
            Insert = ftCreateUserId
            InsertOnly = ftCreateUserId
            InsertUser = ftCreateUserId
            InsertUserId = ftCreateUserId
            Insertable = ftCreateUserId
            AuditCreateUserId = ftCreateUserId
            AuditCreateUser = ftCreateUserId
            CreateUserAudit = ftCreateUserId
            AuditInsertUser = ftCreateUserId
            ftCreatedBy = ftCreateUserId
            ftCreateUser = ftCreateUserId
            UserAdd = ftCreateUserId
            DoNotCompare = ftCreateUserId
            IgnoreOnUpdate = ftCreateUserId
            InsertConcurrency = ftCreateUserId
            IsaAuditCreateUserId = ftCreateUserId
            ControlCreateUser = ftCreateUserId
            OnCreateUser = ftCreateUserId
            CreateField = ftCreateUserId
            Create_User = ftCreateUserId
            vDBFieldTypeCreateAuditUserId = ftCreateUserId
            SystemAssignedCreateUser = ftCreateUserId
            ftCreateDateTime
            CreateDate = ftCreateDateTime
            CreateDateTime = ftCreateDateTime
            CreateDttm = ftCreateDateTime
            CreateTimeStamp = ftCreateDateTime
            CreatedOn = ftCreateDateTime
            CreatedTimestamp = ftCreateDateTime
            CreationTime = ftCreateDateTime
            CreateByDate = ftCreateDateTime
            CreateAudit = ftCreateDateTime
            CreateDateAudit = ftCreateDateTime
            AuditCreateDate = ftCreateDateTime
            AuditInsertDate = ftCreateDateTime
            InsertDate = ftCreateDateTime
            InsertTimeStamp = ftCreateDateTime
            InsertOnlyDtTm = ftCreateDateTime
            DateCreated = ftCreateDateTime
            DateCreate = ftCreateDateTime
            DateInsertOnly = ftCreateDateTime
            ftCreated = ftCreateDateTime
            ftCreateDt = ftCreateDateTime
            TimeAdd = ftCreateDateTime
            [Select] = ftCreateDateTime
            SystemFieldOnly = ftCreateDateTime
            IgnoreOnUpdateTimestamp = ftCreateDateTime
            DateOnlyInsertConcurrency = ftCreateDateTime
            IsaAuditCreateDate = ftCreateDateTime
            ControlCreateDate = ftCreateDateTime
            OnCreateDate = ftCreateDateTime
            CreateDateField = ftCreateDateTime
            Create_Date = ftCreateDateTime
            vDBFieldTypeCreateAuditDateTime = ftCreateDateTime
            SystemAssignedCreateDate = ftCreateDateTime
            ''' <summary>
            ''' Value 6. For mappings of this type, Filter.ToString turns = 0 into IS NULL and
            ''' &lt;&gt; 0 into IS NOT NULL, so every alias below, Calculated included, gets that
            ''' behaviour.
            ''' </summary>
            ftTranslateZeroToNull
            ForeignKey = ftTranslateZeroToNull
            SelectOnly = ftTranslateZeroToNull
            FK = ftTranslateZeroToNull
            ParentID = ftTranslateZeroToNull
            NullIfZero = ftTranslateZeroToNull
            Nullable = ftTranslateZeroToNull
            NullEmptyStringConvert = ftTranslateZeroToNull
            Calculated = ftTranslateZeroToNull
            CalculatedField = ftTranslateZeroToNull
            ''' <summary>
            ''' Value 7, the last in the enumeration.
            ''' </summary>
            ftPopulateViaStoredProcedure
            StoreProcedure = ftPopulateViaStoredProcedure
            OracleTriggerManaged = ftPopulateViaStoredProcedure
        End Enum

        ''' <summary>
        ''' Plain storage with no checks; it stays Nothing until set, since no constructor assigns
        ''' it.
        ''' </summary>
        Public Property FormatMask() As String
            Get
                Return mFormatMask
            End Get
            Set(ByVal Value As String)
                mFormatMask = Value
            End Set
        End Property

        ''' <summary>
        ''' Holds the generator given to a constructor or set here; this class only stores it.
        ''' </summary>
        Public Property Generator() As ValueGenerator
            Get
                Return mGenerator
            End Get
            Set(ByVal Value As ValueGenerator)
                mGenerator = Value
            End Set
        End Property

        ''' <summary>
        ''' FieldMappings.Add also files the mapping under this name, and FieldValues.Load copies
        ''' it, so changing it after the mapping is added does not re-key the collection.
        ''' </summary>
        Public Property PropertyName() As String
            Get
                Return m_propertyName
            End Get
            Set(ByVal Value As String)
                m_propertyName = Value
            End Set
        End Property

        ''' <summary>
        ''' Filter.ToString writes this name in place of the filter's attribute once the mapping is
        ''' found.
        ''' </summary>
        Public Property ColumnName() As String
            Get
                Return m_columnName
            End Get
            Set(ByVal Value As String)
                m_columnName = Value
            End Set
        End Property

        ''' <summary>
        ''' Converts the stored text back on every read. Only this setter writes the field and every
        ''' constructor calls it, so the text is always "True" or "False".
        ''' </summary>
        Public Property IsPrimaryKey() As Boolean
            Get
                Return CType(m_isPrimaryKey, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                m_isPrimaryKey = CType(Value, String)
            End Set
        End Property

        ''' <summary>
        ''' Full form with every value given explicitly; the generator stays Nothing.
        ''' </summary>
        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, ByVal columnIsPrimaryKey As Boolean, ByVal objPropertyType As String, ByVal columnDataType As DataType, ByVal columnLength As Integer, ByVal fieldtype As FieldTypeEnum)
            MyBase.New()
            Me.PropertyName = mappingPropertyName
            Me.ColumnName = mappingColumnName
            Me.IsPrimaryKey = columnIsPrimaryKey
            Me.PropertyType = objPropertyType
            Me.DatabaseType = columnDataType
            Me.Length = columnLength
            Me.FieldType = fieldtype
        End Sub

        ''' <summary>
        ''' Same as the full form, except that the field type is fixed at ftDefault.
        ''' </summary>
        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, ByVal columnIsPrimaryKey As Boolean, ByVal objPropertyType As String, ByVal columnDataType As DataType, ByVal columnLength As Integer)
            MyBase.New()
            Me.PropertyName = mappingPropertyName
            Me.ColumnName = mappingColumnName
            Me.IsPrimaryKey = columnIsPrimaryKey
            Me.PropertyType = objPropertyType
            Me.DatabaseType = columnDataType
            Me.Length = columnLength
            Me.FieldType = FieldTypeEnum.ftDefault
        End Sub

        ''' <summary>
        ''' Short form for a column with no length: Length 0 and ftDefault.
        ''' </summary>
        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, ByVal columnIsPrimaryKey As Boolean, ByVal objPropertyType As String, ByVal columnDataType As DataType)
            Me.PropertyName = mappingPropertyName
            Me.ColumnName = mappingColumnName
            Me.IsPrimaryKey = columnIsPrimaryKey
            Me.PropertyType = objPropertyType
            Me.DatabaseType = columnDataType
            Me.Length = 0
            Me.FieldType = FieldTypeEnum.ftDefault
        End Sub

        ''' <summary>
        ''' Form with optional trailing arguments. Any left out make the mapping a non-key String
        ''' property over a VarChar column with length 0 and ftDefault; New FieldMapping("Name",
        ''' "NAME") yields exactly that.
        ''' </summary>
        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, Optional ByVal isPrimaryKey As Boolean = False, Optional ByVal objPropertyType As String = "String", Optional ByVal dataType As DataType = DataType.VarChar, Optional ByVal length As Integer = 0, Optional ByVal fieldType As FieldTypeEnum = FieldTypeEnum.ftDefault, Optional ByVal MappingGenerator As ValueGenerator = Nothing)
            Me.PropertyName = mappingPropertyName
            Me.ColumnName = mappingColumnName
            Me.IsPrimaryKey = isPrimaryKey
            Me.PropertyType = objPropertyType
            Me.DatabaseType = dataType
            Me.Length = length
            Me.FieldType = fieldType
            ' A Nothing argument leaves mGenerator at its default, which is also Nothing.
            If MappingGenerator IsNot Nothing Then
                Me.mGenerator = MappingGenerator
            End If
        End Sub

        ''' <summary>
        ''' Takes a generator but no field type, so the field type here is always ftDefault; the
        ''' length defaults to 0.
        ''' </summary>
        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, ByVal columnIsPrimaryKey As Boolean, ByVal objPropertyType As String, ByVal columnDataType As DataType, Optional ByVal columnLength As Integer = 0, Optional ByVal MappingGenerator As ValueGenerator = Nothing)
            Me.PropertyName = mappingPropertyName
            Me.ColumnName = mappingColumnName
            Me.IsPrimaryKey = columnIsPrimaryKey
            Me.PropertyType = objPropertyType
            Me.DatabaseType = columnDataType
            Me.Length = columnLength
            Me.FieldType = FieldTypeEnum.ftDefault
            If MappingGenerator IsNot Nothing Then
                Me.mGenerator = MappingGenerator
            End If
        End Sub

        ''' <summary>
        ''' Generator without a length: Length 0 and ftDefault.
        ''' </summary>
        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, ByVal columnIsPrimaryKey As Boolean, ByVal objPropertyType As String, ByVal columnDataType As DataType, ByVal MappingGenerator As ValueGenerator)
            Me.PropertyName = mappingPropertyName
            Me.ColumnName = mappingColumnName
            Me.IsPrimaryKey = columnIsPrimaryKey
            Me.PropertyType = objPropertyType
            Me.DatabaseType = columnDataType
            Me.Length = 0
            Me.FieldType = FieldTypeEnum.ftDefault
            If MappingGenerator IsNot Nothing Then
                Me.mGenerator = MappingGenerator
            End If
        End Sub

    End Class
End Namespace
