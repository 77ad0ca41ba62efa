' Gives typed access to a serializable collection of Vendor_Report items, whose XmlRoot attribute
' names the serialized root element Vendors_Report.
Imports System.Xml.Serialization
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

<Serializable(), XmlRoot("Vendors_Report")> _
Public Class Vendors_Report
    Inherits BusinessObjectCollection

#Region " Method "

    Default Public Shadows Property Item(ByVal index As Integer) As Vendor_Report
        Get
            ' CType throws InvalidCastException for an element of another type.
            Return CType(MyBase.Item(index), Vendor_Report)
        End Get
        Set(ByVal Value As Vendor_Report)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
