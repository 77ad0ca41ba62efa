' Typed collection of Bloodwork objects; Item casts each base entry to Bloodwork and stores
' assigned ones back.
Imports DRALENIA.BPDS

Public Class BloodWorks
    Inherits BusinessObjectCollection

    Public Overloads Property Item(ByVal index As Integer) As Bloodwork
        Get
            Return (CType(MyBase.Item(index), Bloodwork))
        End Get
        Set(ByVal Value As Bloodwork)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
