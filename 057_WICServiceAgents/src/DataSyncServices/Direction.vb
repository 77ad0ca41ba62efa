Option Strict Off
Option Explicit On

Namespace DataSyncServices

    ''' <summary>
    ''' The service's sync direction as GetChangedData sends it, by member name: the changes a clinic
    ''' checks out from the state server, or checks back in to it.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/DataSyncServices")>  _
    Public Enum Direction
        CheckOut
        CheckIn
    End Enum

End Namespace
