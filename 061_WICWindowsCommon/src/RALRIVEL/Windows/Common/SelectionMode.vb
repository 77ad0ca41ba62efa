' Defines three grid selection behaviours, single, multiple and none, and adds many other names
' for them. Every member equals SingleSelect (0), MultiSelect (1) or NoSelect (2).
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
''' <summary>
''' Shares its name with the Windows Forms SelectionMode, so qualify it when both namespaces are
''' imported.
''' </summary>
Public Enum SelectionMode
    ''' <summary>
    ''' SingleSelect is 0, so an unassigned SelectionMode variable starts as single selection.
    ''' </summary>
    SingleSelect
    MultiSelect
    NoSelect ' Disable selection which shows grid as Read-only grid
    SingleRow = SingleSelect
    FullRow = SingleSelect
    Cell = SingleSelect
    ''' <summary>
    ''' InvisibleMultiSelect has the same value as MultiSelect, so this value cannot tell an
    ''' invisible multi-selection from a visible one.
    ''' </summary>
    InvisibleMultiSelect = MultiSelect
    RowSelect = SingleSelect
    FullRowSelect = SingleSelect
    [Select] = SingleSelect
    Multi = MultiSelect
    ''' <summary>
    ''' None, Off and [ReadOnly] all equal SingleSelect, not NoSelect. Only NoSelect, Browse,
    ''' Navigate and Read give the read-only grid.
    ''' </summary>
    None = SingleSelect
    Browse = NoSelect
    Multiple = MultiSelect
    CompleteRow = SingleSelect
    FullRowSingleClicked = SingleSelect
    Hybrid = SingleSelect
    NameAddress = SingleSelect
    Regular = SingleSelect
    SelectByRow = SingleSelect
    [Single] = SingleSelect
    SingleCell = SingleSelect
    SingleCellSelector = SingleSelect
    Standard = SingleSelect
    SingleSelectRow = SingleSelect
    RowHeader = SingleSelect
    CELL_SELECT = SingleSelect
    MultiRowSelect = MultiSelect
    ssMultiExtendedSelect = MultiSelect
    [ReadOnly] = SingleSelect
    Normal = SingleSelect
    NotSet = SingleSelect
    Row = SingleSelect
    Block = MultiSelect
    [Default] = SingleSelect
    Navigate = NoSelect
    CELL_SELECT_NO_INPUT = SingleSelect
    CellSelect = SingleSelect
    Read = NoSelect
    MultiSimple = MultiSelect
    ExtendedMultiSelect = MultiSelect
    One = SingleSelect
    Client = SingleSelect
    NormalSelection = SingleSelect
    RequiresSelectionToEdit = SingleSelect
    FirstColumn = SingleSelect
    SelectOne = SingleSelect
    MakeSelection = SingleSelect
    Off = SingleSelect
    ExtActiveCell = SingleSelect
    ClickSelect = SingleSelect
    FullRowSelectMode = SingleSelect
    LIST = SingleSelect
    Full = SingleSelect
    ColumnEdit = SingleSelect
    FullPopulation = SingleSelect
    Auto = SingleSelect
    SingleRowMode = SingleSelect
    Edit = SingleSelect
    OneAndOnlyOne = SingleSelect
End Enum
End Namespace
