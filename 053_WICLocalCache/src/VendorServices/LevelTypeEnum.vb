Option Strict Off
Option Explicit On

Namespace VendorServices

    ''' <summary>
    ''' The service's LevelTypeEnum (Rule.Level) as the proxy reads and sends it: by member name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Enum LevelTypeEnum
        ltError
        ltWarning
        ltMessage
    End Enum

End Namespace
