''' <summary>
''' Whom an occurrence belongs to. No stored occurrence type says "vendor", so Vendor holds a value
''' that matches none.
''' </summary>
Public Enum EventOccurenceTypeEnum
    Vendor = -1
End Enum
