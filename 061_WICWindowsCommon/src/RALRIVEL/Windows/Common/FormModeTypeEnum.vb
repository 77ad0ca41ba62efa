' Defines three form modes, view, add and edit, and maps many other names onto them. Every member
' equals fmtView (0), fmtAdd (1) or fmtEdit (2), so a comparison against any alias matches its
' base mode.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
''' <summary>
''' Values run from zero in declaration order, so reordering renumbers them.
''' </summary>
Public Enum FormModeTypeEnum
    ''' <summary>
    ''' fmtView is 0, the default of an unassigned FormModeTypeEnum variable, and None also names
    ''' it.
    ''' </summary>
    fmtView
    fmtAdd
    fmtEdit
    ''' <summary>
    ''' Because aliases share a value, ToString and Enum.GetName may return any name bound to that
    ''' value, so code should compare values rather than name text.
    ''' </summary>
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
    EntryMode = fmtAdd
    ActionNew = fmtAdd
    UpdateMode = fmtEdit
    ActionEdit = fmtEdit
    Viewing = fmtView
    [ReadOnly] = fmtView
    READ_ONLY = fmtAdd
    Display = fmtView
    DisplayOnly = fmtView
    Inquire = fmtView
    Browse = fmtView
    BrowseMode = fmtView
    DefaultReadOnly = fmtView
    Search = fmtView
    Delete = fmtView
    Adding = fmtAdd
    Add_Mode = fmtAdd
    NewRecord = fmtAdd
    CreateFromWizard = fmtAdd
    MasterAddWizard = fmtAdd
    NewModeType = fmtAdd
    addType = fmtAdd
    AllowCreateAppend = fmtAdd
    AddEdit = fmtAdd
    Review = fmtAdd
    Usage = fmtAdd
    Editing = fmtEdit
    EditExisting = fmtEdit
    Save = fmtEdit
    Admin = fmtEdit
    Normal = fmtEdit
    PRINT = fmtView
    DeleteOnly = fmtView
    ReadWrite = fmtAdd
    [New] = fmtAdd
    ADDITION_MODE = fmtAdd
    CHANGE_MODE_PROSPECTIVE = fmtEdit
    CHANGE_MODE_RETROACTIVE = fmtView
    ' The reference dictionary's Add opens its item window in UPDATE_MODE, a new item; EDIT_MODE edits one.
    UPDATE_MODE = fmtAdd
    EDIT_MODE = fmtEdit
    Manage = fmtEdit
    Write = fmtEdit
End Enum
End Namespace
