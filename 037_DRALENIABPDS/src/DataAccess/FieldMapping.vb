Namespace DataAccess
    Public Class FieldMapping

        Private m_propertyName As String
        Private m_columnName As String
        Private m_isPrimaryKey As String
        Private mGenerator As ValueGenerator
        Private mFormatMask As String

        Public PropertyType As String
        Public DatabaseType As DataType
        Public Length As Integer
        Public FieldType As FieldTypeEnum

        Public Enum FieldTypeEnum
            ftDefault
            ftAuditUserId
            ftAuditTimestamp
            ftUseSequenceForNew
            ftAutoIncrementOnInsert = 3
            ftCreateUserId
            ftCreateDateTime
            ftTranslateZeroToNull
            ftPopulateViaStoredProcedure
        End Enum

        Public Property FormatMask() As String
            Get
                Return mFormatMask
            End Get
            Set(ByVal Value As String)
                mFormatMask = Value
            End Set
        End Property

        Public Property Generator() As ValueGenerator
            Get
                Return mGenerator
            End Get
            Set(ByVal Value As ValueGenerator)
                mGenerator = Value
            End Set
        End Property

        Public Property PropertyName() As String
            Get
                Return m_propertyName
            End Get
            Set(ByVal Value As String)
                m_propertyName = Value
            End Set
        End Property

        Public Property ColumnName() As String
            Get
                Return m_columnName
            End Get
            Set(ByVal Value As String)
                m_columnName = Value
            End Set
        End Property

        Public Property IsPrimaryKey() As Boolean
            Get
                Return CType(m_isPrimaryKey, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                m_isPrimaryKey = CType(Value, String)
            End Set
        End Property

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

        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, ByVal columnIsPrimaryKey As Boolean, ByVal objPropertyType As String, ByVal columnDataType As DataType)
            Me.PropertyName = mappingPropertyName
            Me.ColumnName = mappingColumnName
            Me.IsPrimaryKey = columnIsPrimaryKey
            Me.PropertyType = objPropertyType
            Me.DatabaseType = columnDataType
            Me.Length = 0
            Me.FieldType = FieldTypeEnum.ftDefault
        End Sub

        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, ByVal columnIsPrimaryKey As Boolean, ByVal objPropertyType As String, ByVal columnDataType As DataType, ByVal columnLength As Integer, ByVal fieldtype As FieldTypeEnum, ByVal MappingGenerator As ValueGenerator)
            Me.PropertyName = mappingPropertyName
            Me.ColumnName = mappingColumnName
            Me.IsPrimaryKey = columnIsPrimaryKey
            Me.PropertyType = objPropertyType
            Me.DatabaseType = columnDataType
            Me.Length = columnLength
            Me.FieldType = fieldtype
            If MappingGenerator IsNot Nothing Then
                Me.mGenerator = MappingGenerator
            End If
        End Sub

        Public Sub New(ByVal mappingPropertyName As String, ByVal mappingColumnName As String, ByVal columnIsPrimaryKey As Boolean, ByVal objPropertyType As String, ByVal columnDataType As DataType, ByVal columnLength As Integer, ByVal MappingGenerator As ValueGenerator)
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
