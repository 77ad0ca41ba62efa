' Describes one fixed-width field of an ASCII record: its name, its start and end positions, its
' width, how its value is formatted, and which business-object property supplies it.
' ExportManager.GetDetailsRecord reads only Type, Length and PropertyName to fetch each value and
' pad it to width.
Option Explicit On

''' <summary>
''' Marked Serializable so it can be serialized with the Serializable ASCIIFieldMappings list and
''' ASCIIFileDefinition that hold it.
''' </summary>
<Serializable()> Public Class ASCIIFieldMapping
#Region " Member Variables "
    Private mFieldName As String
    Private mFromPosition As Integer
    Private mToPosition As Integer
    ''' <summary>
    ''' Target width of the field; the exporter pads shorter values up to it and leaves longer
    ''' values untruncated.
    ''' </summary>
    Private mLength As Integer
    ''' <summary>
    ''' Chooses the padding: afDecimal and afNumString values are zero-filled on the left, every
    ''' other type is space-filled on the right.
    ''' </summary>
    Private mType As ASCIIFieldTypeEnum
    Private mPropertyName As String
    Private mRecordId As String
#End Region

    Public Property FieldName() As String
        Get
            Return mFieldName
        End Get
        Set(ByVal Value As String)
            mFieldName = Value
        End Set
    End Property

    Public Property FromPosition() As Integer
        Get
            Return mFromPosition
        End Get
        Set(ByVal Value As Integer)
            mFromPosition = Value
        End Set
    End Property

    Public Property ToPosition() As Integer
        Get
            Return mToPosition
        End Get
        Set(ByVal Value As Integer)
            mToPosition = Value
        End Set
    End Property

    Public Property Length() As Integer
        Get
            Return mLength
        End Get
        Set(ByVal Value As Integer)
            mLength = Value
        End Set
    End Property

    Public Property Type() As ASCIIFieldTypeEnum
        Get
            Return mType
        End Get
        Set(ByVal Value As ASCIIFieldTypeEnum)
            mType = Value
        End Set
    End Property

    Public Property PropertyName() As String
        Get
            Return mPropertyName
        End Get
        Set(ByVal Value As String)
            mPropertyName = Value
        End Set
    End Property

    Public Property RecordId() As String
        Get
            Return mRecordId
        End Get
        Set(ByVal Value As String)
            mRecordId = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves PropertyName and RecordId as Nothing; set PropertyName before using this mapping for
    ''' detail export, which looks values up by that name.
    ''' </summary>
    Public Sub New(ByVal FieldName As String, ByVal FromPosition As Integer, _
                   ByVal ToPosition As Integer, ByVal Length As Integer, ByVal Type As ASCIIFieldTypeEnum)
        mFieldName = FieldName
        mFromPosition = FromPosition
        mToPosition = ToPosition
        mLength = Length
        mType = Type
    End Sub

    ''' <summary>
    ''' Same as the five-argument form plus the property name read during detail export; RecordId
    ''' still stays Nothing.
    ''' </summary>
    Public Sub New(ByVal FieldName As String, ByVal FromPosition As Integer, _
                   ByVal ToPosition As Integer, ByVal Length As Integer, ByVal Type As ASCIIFieldTypeEnum, ByVal PropertyName As String)
        mFieldName = FieldName
        mFromPosition = FromPosition
        mToPosition = ToPosition
        mLength = Length
        mType = Type
        mPropertyName = PropertyName
    End Sub

End Class
