''' <summary>
''' A collection of TransferHistory entries whose Item property casts each element with CType when
''' read.
''' </summary>
Public Class TransferHistories
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Property Item(ByVal index As Int32) As TransferHistory
        Get
            Return CType(MyBase.Item(index), TransferHistory)
        End Get
        Set(ByVal Value As TransferHistory)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
