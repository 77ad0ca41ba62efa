''' <summary>
''' Reasons a certification is marked ineligible, by the code stored in its IneligibleReasonCode
''' ("3" is over income, as the guided scripts and the participant folder set it).
''' </summary>
Public Enum CertIneligibleReasonEnum As Integer
    Income = 3
End Enum
