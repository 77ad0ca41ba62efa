' Typed, serialisable collection of VendorImage objects, mapped to the XML root VendorImages.
Imports System
Imports Wic.Utilities
Imports Wic.Reporting
Imports Wic.LocalCache
Imports Wic.Common
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.ExceptionManagement
Imports System.Exception
Imports DRALENIA.BPDS.DataAccess
Imports System.Xml.Serialization
<Serializable(), XmlRoot("VendorImages", DataType:="VendorImages")>
Public Class VendorImages
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Casts each stored item back to VendorImage. An item of another type raises
    ''' InvalidCastException on read.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As VendorImage
        Get
            Return CType(MyBase.Item(index), VendorImage)
        End Get
        Set(ByVal Value As VendorImage)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
