' Typed collection of Letter objects: its indexer wraps the base collection's indexer, casting on
' read, so a non-Letter element makes the getter throw.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Summary description for Letters.
''' </summary>
Public Class Letters
    Inherits BusinessObjectCollection

#Region " Class Member Declarations "
    Default Public Overloads Property Item(ByVal index As Integer) As Letter
        Get
            Return CType(MyBase.Item(index), Letter)
        End Get
        Set(ByVal Value As Letter)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
