Option Strict Off
Option Explicit On

Namespace DataSyncServices

    ''' <summary>
    ''' The clinic status SetClinicStatus sends, by member name (the service's form of
    ''' WIC.Common.ClinicStatusTypeEnum).
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/DataSyncServices")>  _
    Public Enum CheckoutStatusEnumType
        Offline
        Online
        CheckoutInProgress
    End Enum

End Namespace
