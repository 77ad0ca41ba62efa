Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
''' <summary>
''' Values run from zero in declaration order, so reordering renumbers them.
''' </summary>
Public Enum FormModeTypeEnum
    fmtView
    fmtAdd
    fmtEdit
End Enum
End Namespace
