Option Strict Off
Option Explicit On

Namespace InventoryServices

    ''' <summary>
    ''' The service's IssuanceTypeEnum as the proxy sends it: by member name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://localhost/Wic.Services/InventoryServices")>  _
    Public Enum IssuanceTypeEnum
        itBFCounselor
        itParticipant
        itNonWicWoman
    End Enum

End Namespace
