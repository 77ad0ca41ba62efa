Option Strict Off
Option Explicit On

Namespace BreastfeedingServices

    ''' <summary>
    ''' The service's PeerCounselorContactReportTypeEnum as the proxy sends it: by member name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://localhost/Wic.Services/BreastfeedingServices")>  _
    Public Enum PeerCounselorContactReportTypeEnum
        BreastfeedingContact
        PrenatalContact
    End Enum

End Namespace
