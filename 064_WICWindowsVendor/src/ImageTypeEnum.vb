''' <summary>
''' Occurrence types of the document dialog that have a secured feature of their own. ScanDocument
''' is the Document event type. No event type for assigning an invoice is stored, so
''' AssignInvoice has a value that matches no stored type.
''' </summary>
Public Enum ImageTypeEnum As Integer
    ScanDocument = EventsTypeEnum.Document
    AssignInvoice = -1
End Enum
