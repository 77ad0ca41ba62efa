Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
''' <summary>
''' Values run from zero in declaration order, so reordering renumbers them.
''' </summary>
Public Enum FormModeTypeEnum
    fmtView
    fmtAdd
    fmtEdit
    Add = fmtAdd
    AddMode = fmtAdd
    AddNew = fmtAdd
    Create = fmtAdd
    Insert = fmtAdd
    Edit = fmtEdit
    EditMode = fmtEdit
    Modify = fmtEdit
    Update = fmtEdit
    View = fmtView
    ViewMode = fmtView
    ViewOnly = fmtView
    Read = fmtView
    Lookup = fmtView
    Searching = fmtView
    None = fmtView
End Enum
End Namespace
