' Typed wrapper over the base collection whose indexer casts each stored item to Vaccine, so an
' item of another type makes the getter throw InvalidCastException.
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.ExceptionHandling

Public Class Vaccines
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As Vaccine
        Get
            Return CType(MyBase.Item(index), Vaccine)
        End Get
        Set(ByVal Value As Vaccine)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
