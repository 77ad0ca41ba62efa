' Wraps text that StringUtil.GetValue writes into SQL without quotes, such as a column name or an
' expression, instead of treating it as a string literal; the value starts as an empty string.
Namespace DataAccess
    Public Class Token
        Private _Value As String

        Public Property Value() As String
            Get
                Return _Value
            End Get
            Set(ByVal Value As String)
                _Value = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub

        Public Sub New(ByVal Value As String)
            MyBase.New()
            InitObject()
            _Value = Value
        End Sub

        Private Sub InitObject()
            _Value = ""
        End Sub

    End Class
End Namespace
