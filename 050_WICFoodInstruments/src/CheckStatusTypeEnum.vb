''' <summary>
''' Defines the status types to be used when updating checks 
''' </summary>
''' <remarks></remarks>
Public Enum CheckStatusTypeEnum As Integer
    ''' <summary>
    ''' Members are numbered from 0 in declaration order, Redeemed 0 to Lost 6. Inserting or
    ''' reordering members changes their values.
    ''' </summary>
    Redeemed
    Voided
    Expired
    Stolen
    Issued
    PartiallyRedeemed
    Lost
    OK = Redeemed
    Void = Voided
    PartialRedemption = PartiallyRedeemed
    PartialRdm = PartiallyRedeemed
End Enum
