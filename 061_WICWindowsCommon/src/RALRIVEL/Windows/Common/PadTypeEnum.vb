' Two pad types, valued 0 and 1 in declaration order.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
Public Enum PadTypeEnum
    ptTL766SE
    ptTL755
End Enum
End Namespace
