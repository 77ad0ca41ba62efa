' Typed list of SecuritySetting records. A read casts the stored element to SecuritySetting, and a
' write passes the value straight through.
Imports WIC.Common

Namespace WIC.Common

Public Class SecuritySettings
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As SecuritySetting
        Get
            Return CType(MyBase.Item(index), SecuritySetting)
        End Get
        Set(ByVal Value As SecuritySetting)
            MyBase.Item(index) = Value
        End Set
    End Property


End Class
End Namespace
