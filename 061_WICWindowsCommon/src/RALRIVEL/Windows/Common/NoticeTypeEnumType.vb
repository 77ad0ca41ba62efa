' Three notice kinds take values 0 to 2; the later names are aliases sharing those values.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
Public Enum NoticeTypeEnumType
    ntLetter
    ntReport
    ntPostCard
    Letter = ntLetter
    LargeEnvelope = ntLetter
    CheckPickupNotice = ntLetter
    PostCard = ntPostCard
    WaitingListNotice = ntReport
End Enum
End Namespace
