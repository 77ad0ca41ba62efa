Namespace WIC.Calendar

    Public Class DefaultDurations
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As DefaultDuration
            Get
                Return DirectCast(MyBase.Item(index), DefaultDuration)
            End Get
        End Property

    End Class

End Namespace
