' Typed collection of FiscalYear objects; the shadowing default Item casts on read, so a foreign
' element makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class FiscalYears
    Inherits BusinessObjectCollection

#Region " Accessors "

    Public Shadows Default Property Item(ByVal index As Integer) As FiscalYear
        Get
            Return CType(MyBase.Item(index), FiscalYear)
        End Get
        Set(ByVal Value As FiscalYear)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
