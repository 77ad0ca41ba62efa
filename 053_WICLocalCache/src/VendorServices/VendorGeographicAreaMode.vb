Option Strict Off
Option Explicit On

Namespace VendorServices

    ''' <summary>
    ''' The service's VendorGeographicAreaMode as the proxy sends it: by member name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Enum VendorGeographicAreaMode
        ZipCounty
        Custom
    End Enum

End Namespace
