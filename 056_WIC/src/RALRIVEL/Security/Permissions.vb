Option Strict On
Option Explicit On

Imports DRALENIA.BPDS

Namespace WIC.Security

    ''' ---
    ''' <summary>
    ''' A collection of permission objects.
    ''' </summary>
    <Serializable()> _
    Public Class Permissions
        Inherits BusinessObjectCollection

        'This class represents a collection of Permission objects.
        'Indexer------------------------------
        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As Permission
            Get
                ' An item that is not a Permission throws InvalidCastException here.
                Return CType(MyBase.Item(index), Permission)
            End Get
        End Property

    End Class

End Namespace
