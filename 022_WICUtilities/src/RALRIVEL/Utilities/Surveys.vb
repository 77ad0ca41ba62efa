' Provides a typed collection whose default indexer casts each stored element to Survey, raising
' InvalidCastException for any other type.
Imports WIC.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Namespace Global.WIC.Utilities
    Public Class Surveys
        Inherits BusinessObjectCollection
        Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As Survey
            Get
                Return CType(MyBase.Item(index), Survey)
            End Get


        End Property

    End Class

End Namespace
