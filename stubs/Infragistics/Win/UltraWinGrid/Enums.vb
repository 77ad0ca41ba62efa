' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinGrid: the setting values of the grid and its drop-down combo.

Namespace Infragistics.Win.UltraWinGrid

    Public Enum ScrollStyle
        Deferred = 0
        Immediate = 1
    End Enum

    Public Enum ScrollBounds
        ScrollToLastItem = 0
        ScrollToFill = 1
    End Enum

    Public Enum NewColumnLoadStyle
        Show = 0
        Hide = 1
    End Enum

    Public Enum UltraComboStyle
        DropDown = 0
        DropDownList = 1
    End Enum

    Public Enum AutoFitStyle
        None = 0
        ResizeAllColumns = 1
        ExtendLastColumn = 2
    End Enum

    Public Enum CellClickAction
        [Default] = 0
        Edit = 1
        RowSelect = 2
        CellSelect = 3
        EditAndSelectText = 4
        ActivateOnly = 5
    End Enum

    Public Enum UpdateMode
        OnRowChangeOrLostFocus = 0
        OnCellChangeOrLostFocus = 1
        OnRowChange = 2
        OnCellChange = 3
        OnUpdate = 4
    End Enum

    Public Enum FixedHeaderIndicator
        [Default] = 0
        Button = 1
        None = 2
        InSwapDropDown = 3
    End Enum

    Public Enum AllowAddNew
        [Default] = 0
        Yes = 1
        No = 2
        TemplateOnBottom = 3
        TemplateOnTop = 4
        TemplateOnTopWithTabRepeat = 5
        FixedAddRowOnTop = 6
        FixedAddRowOnBottom = 7
    End Enum

    Public Enum TabNavigation
        NextCell = 0
        NextControl = 1
        NextControlOnLastCell = 2
    End Enum

    Public Enum HeaderCheckBoxVisibility
        [Default] = 0
        Never = 1
        Always = 2
        WhenUsingCheckEditor = 3
    End Enum

    Public Enum SelectType
        [Default] = 0
        None = 1
        [Single] = 2
        Extended = 3
        SingleAutoDrag = 4
        ExtendedAutoDrag = 5
    End Enum

    Public Enum Activation
        AllowEdit = 0
        ActivateOnly = 1
        NoEdit = 2
        Disabled = 3
    End Enum

    Public Enum HeaderClickAction
        [Default] = 0
        [Select] = 1
        SortSingle = 2
        SortMulti = 3
        ExternalSortSingle = 4
        ExternalSortMulti = 5
    End Enum

    Public Enum ViewStyleBand
        Vertical = 0
        Horizontal = 1
        OutlookGroupBy = 2
    End Enum

    Public Enum ViewStyle
        MultiBand = 0
        SingleBand = 1
    End Enum

    Public Enum ShowExpansionIndicator
        [Default] = 0
        Always = 1
        Never = 2
        CheckOnExpand = 3
        CheckOnDisplay = 4
    End Enum

    Public Enum ChildRow
        First = 0
        Last = 1
    End Enum

    Public Enum UltraGridAction
        FirstRowInGrid = 0
        LastRowInGrid = 1
        NextRow = 2
        PrevRow = 3
        AboveCell = 4
        BelowCell = 5
        NextCell = 6
        PrevCell = 7
        NextCellByTab = 8
        PrevCellByTab = 9
        FirstCellInRow = 10
        LastCellInRow = 11
        FirstCellInGrid = 12
        LastCellInGrid = 13
        EnterEditMode = 14
        EnterEditModeAndDropdown = 15
        ExitEditMode = 16
        ActivateCell = 17
        CommitRow = 18
        UndoCell = 19
        UndoRow = 20
        DeleteRows = 21
        ToggleCellSel = 22
        ToggleRowSel = 23
        DeactivateCell = 24
    End Enum

    <Flags()> _
    Public Enum UltraGridState
        None = 0
        InEdit = 1
        Cell = 2
        Row = 4
        CellFirst = 8
        CellLast = 16
        RowFirst = 32
        RowLast = 64
        AddRow = 128
    End Enum

    Public Enum PerformAutoSizeType
        None = 0
        VisibleRows = 1
        AllRowsInBand = 2
    End Enum

    Public Enum RefreshRow
        RefreshDisplay = 0
        FireInitializeRow = 1
        ReloadData = 2
    End Enum

End Namespace
