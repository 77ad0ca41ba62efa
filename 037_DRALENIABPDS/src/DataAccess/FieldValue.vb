' Pairs a property name with the value it first held and the value it holds now, so that a change
' to one field can be tracked; both values are untyped and start as Nothing.
Namespace DataAccess
    <Serializable()> _
    Public Class FieldValue
        Private mPropertyName As String
        Private mOriginalValue As Object
        Private mNewValue As Object

        Public Property PropertyName() As String
            Get
                Return mPropertyName
            End Get
            Set(ByVal Value As String)
                mPropertyName = Value
            End Set
        End Property

        Public Property OriginalValue() As Object
            Get
                Return mOriginalValue
            End Get
            Set(ByVal Value As Object)
                mOriginalValue = Value
            End Set
        End Property

        Public Property NewValue() As Object
            Get
                Return mNewValue
            End Get
            Set(ByVal Value As Object)
                mNewValue = Value
            End Set
        End Property
    End Class
End Namespace
