Namespace WIC.Reporting

    ''' <summary>
    ''' Maps the table of a report's data to the table of its TTX definition: ClassName is the
    ''' table the data gives (the class of the serialized items), TTXTableName the table the
    ''' report reads, and TTXFieldMappings its fields.
    ''' </summary>
    Public Class TTXTableMapping

        Private mTTXTableName As String
        Private mClassName As String
        Private mTTXFieldMappings As TTXFieldMapping() = New TTXFieldMapping() {}

        Public Sub New()
        End Sub

        Public Sub New(ByVal TTXTableName As String, ByVal ClassName As String)
            mTTXTableName = TTXTableName
            mClassName = ClassName
        End Sub

        Public Property TTXTableName() As String
            Get
                Return mTTXTableName
            End Get
            Set(ByVal value As String)
                mTTXTableName = value
            End Set
        End Property

        Public Property ClassName() As String
            Get
                Return mClassName
            End Get
            Set(ByVal value As String)
                mClassName = value
            End Set
        End Property

        Public Property TTXFieldMappings() As TTXFieldMapping()
            Get
                Return mTTXFieldMappings
            End Get
            Set(ByVal value As TTXFieldMapping())
                mTTXFieldMappings = value
            End Set
        End Property

    End Class

End Namespace
