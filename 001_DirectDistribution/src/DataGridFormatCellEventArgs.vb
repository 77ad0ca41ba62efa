''' <summary>
''' Passed to FormatCellEventHandler before a formattable column paints a cell. A handler may set
''' BackBrush to paint that cell in another colour.
''' </summary>
Public Class DataGridFormatCellEventArgs
    Inherits EventArgs

    Private mColumn As Integer
    Private mBackBrush As Brush

    Public Sub New(ByVal column As Integer, ByVal backBrush As Brush)
        mColumn = column
        mBackBrush = backBrush
    End Sub

    Public ReadOnly Property Column() As Integer
        Get
            Return mColumn
        End Get
    End Property

    Public Property BackBrush() As Brush
        Get
            Return mBackBrush
        End Get
        Set(ByVal Value As Brush)
            mBackBrush = Value
        End Set
    End Property

End Class
