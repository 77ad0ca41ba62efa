Public Class Charts
    Inherits ArrayList
    Default Public Shadows Property Item(ByVal index As Integer) As Chart
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal Value As Chart)
            MyBase.Item(index) = Value
        End Set
    End Property
    Public Shadows Sub Add(obj As Chart)
        MyBase.Add(obj)
    End Sub
    ''''<sumary>
    ''''Gets the chart from the collecton, that must be one of the enumerated type Chart
    ''''</sumary>
    Public Function GetChart(ByVal id As Chart.ChartTypeEnum) As Chart
        For i = 0 To Count - 1
            If Item(i).ChartType = id Then
                Return Item(i)
            End If
        Next
        Return Nothing
    End Function
End Class
