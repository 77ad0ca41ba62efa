''' <summary>
''' Reasons for terminating a vendor, as the ExternalIDs of the vendor termination reason
''' dictionary (VendorTerminationReasonCodes). Each picks the termination letter to send.
''' </summary>
Public Enum TerminationReasonEnum As Integer
    Closed = 1
    Expired = 2
    Fraudulent = 3
    Other = 4
End Enum
