' Holds descriptive metadata for one database column as a business object with plain get/set
' properties: name, data type, length, precision, scale, display heading and width, and owning
' table. Nothing in it validates or derives values. Callers fill the properties and read them
' back, and ColumnInfoItems groups instances into a typed list.
Imports DRALENIA.BPDS

Public Class ColumnInfo
    Inherits BusinessObject

    Private mColumnName As String
    Private mColumnLength As Integer
    Private mColumnDataType As String
    Private mColumnHeading As String
    Private mColumnWidth As Integer
    Private mPrecision As Integer
    Private mScale As Integer
    Private mTableName As String

    Public Property [ColumnName]() As String
        Get
            Return mColumnName
        End Get
        Set(ByVal Value As String)
            mColumnName = Value
        End Set
    End Property
    Public Property [ColumnLength]() As Integer
        Get
            Return mColumnLength
        End Get
        Set(ByVal Value As Integer)
            mColumnLength = Value
        End Set
    End Property
    Public Property [ColumnDataType]() As String
        Get
            Return mColumnDataType
        End Get
        Set(ByVal Value As String)
            mColumnDataType = Value
        End Set
    End Property
    Public Property [ColumnHeading]() As String
        Get
            Return mColumnHeading
        End Get
        Set(ByVal Value As String)
            mColumnHeading = Value
        End Set
    End Property
    Public Property [ColumnWidth]() As Integer
        Get
            Return mColumnWidth
        End Get
        Set(ByVal Value As Integer)
            mColumnWidth = Value
        End Set
    End Property
    Public Property [Precision]() As Integer
        Get
            Return mPrecision
        End Get
        Set(ByVal Value As Integer)
            mPrecision = Value
        End Set
    End Property
    Public Property [Scale]() As Integer
        Get
            Return mScale
        End Get
        Set(ByVal Value As Integer)
            mScale = Value
        End Set
    End Property
    Public Property [TableName]() As String
        Get
            Return mTableName
        End Get
        Set(ByVal Value As String)
            mTableName = Value
        End Set
    End Property
    ''' <summary>
    ''' Resets only the name, data type and length. ColumnHeading and TableName stay Nothing and the
    ''' other Integer fields stay 0 unless set, so callers reading them should allow for Nothing.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        mColumnName = ""
        mColumnDataType = ""
        mColumnLength = 0
    End Sub

    ''' <summary>
    ''' Adds no broken rules, so every ColumnInfo passes verification whatever its values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
