Option Strict Off
Option Explicit On

Namespace FoodInstrumentServices

    ''' <summary>
    ''' The service's FIDispositionSearchByTypeEnum as the proxy sends it: by member name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService")>  _
    Public Enum FIDispositionSearchByTypeEnum
        CheckNumber
        HouseholdId
        StateWicId
        VendorId
        PAN
    End Enum

End Namespace
