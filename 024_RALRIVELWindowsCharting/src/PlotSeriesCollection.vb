''' <summary>
''' Holds an ordered list of PlotSeries, numbering each series by its position as it is added and
''' finding a series by its type.
''' </summary>
Public Class PlotSeriesCollection
    Inherits ArrayList

    Default Public Shadows Property Item(ByVal index As Integer) As PlotSeries
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal Value As PlotSeries)
            MyBase.Item(index) = Value
        End Set
    End Property
    Public Shadows Sub Add(ByVal ps As PlotSeries)
        MyBase.Add(ps)
        ' The series just added sits at Count - 1, so the first one gets GroupId 0 and the third
        ' gets 2.
        Item(Count - 1).GroupId = (Count - 1)
    End Sub
    ''''<summary>
    ''''find a node within the series collection wht matching type
    ''''</summary>
    Public Function Find(ByVal pst As PlotPointTypeEnum) As PlotSeries
        For Each ps As PlotSeries In Me
            ' Matches on the numeric value of the two different enums, returning the first equal
            ' series or Nothing.
            If CInt(ps.Type) = CInt(pst) Then
                Return ps
            End If
        Next
        Return Nothing
    End Function
End Class
