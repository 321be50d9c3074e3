' Stand-in for the Infragistics.Win.UltraWinGrid enums the program uses, written from the program's calls.
Namespace Infragistics.Win.UltraWinGrid
    ''' <summary>
    ''' Each enum holds only some of the library's members, numbered from zero in the order shown,
    ''' so a member's numeric value here can differ from its Infragistics value.
    ''' </summary>
    Public Enum UpdateMode
        OnRowChangeOrLostFocus = 0
        OnCellChangeOrLostFocus
        OnUpdate
    End Enum
    Public Enum AutoFitStyle
        None = 0
        ResizeAllColumns
    End Enum
    Public Enum SummaryType
        Sum = 0
        Count
    End Enum
    Public Enum SummaryPosition
        [Default] = 0
        UseSummaryPositionColumn
        Left
    End Enum
    Public Enum PerformAutoSizeType
        None = 0
        VisibleRows
    End Enum
    Public Enum RowSelectorNumberStyle
        None = 0
        ListIndex
        VisibleIndex
    End Enum
    Public Enum HeaderClickAction
        [Default] = 0
        SortMulti
    End Enum
    Public Enum SupportDataErrorInfo
        [Default] = 0
        None
        RowsAndCells
    End Enum
    Public Enum AllowRowSummaries
        [Default] = 0
        [True]
        [False]
        SingleSummary
    End Enum
    Public Enum SummaryDisplayAreas
        [Default] = 0
        InGroupByRows
    End Enum
    Public Enum ButtonDisplayStyle
        [Default] = 0
        OnRowActivate
        Always
    End Enum
    Public Enum RowSelectorHeaderStyle
        [Default] = 0
        ColumnChooserButton
    End Enum
    Public Enum ExcludeFromColumnChooser
        [Default] = 0
        [True]
        [False]
    End Enum
    Public Enum AllowAddNew
        [Default] = 0
        No
        Yes
        TemplateOnBottom
        FixedAddRowOnTop
    End Enum
    Public Enum CardScrollbars
        [Default] = 0
        None
    End Enum
    Public Enum CardStyle
        [Default] = 0
        StandardLabels
    End Enum
    Public Enum UltraGridAction
        ActivateCell = 0
        EnterEditMode
        EnterEditModeAndDropdown
        ExitEditMode
        NextCellByTab
        PrevCellByTab
        AboveCell
        BelowCell
        CommitRow
        DeleteRows
        ToggleDropdown
    End Enum
    <Flags()> Public Enum UltraGridState
        None = 0
        InEdit = 1
        IsDroppedDown = 2
    End Enum
    Public Enum CellClickAction
        [Default] = 0
        EditAndSelectText
    End Enum
    Public Enum ColumnStyle
        [Default] = 0
        DoubleNonNegative
        [Integer]
        DateTime
    End Enum
    Public Enum FilterUIType
        [Default] = 0
        FilterRow
    End Enum
    Public Enum FilterOperandDropDownItems
        [Default] = 0
        [Like]
        CellValues
    End Enum
    Public Enum FilterEvaluationTrigger
        [Default] = 0
        OnCellValueChange
    End Enum
    Public Enum FilterOperatorDefaultValue
        [Default] = 0
        Equals
        Contains
    End Enum
    Public Enum FilterOperandStyle
        [Default] = 0
        Combo
    End Enum
    Public Enum ViewStyleBand
        Vertical = 0
        OutlookGroupBy
    End Enum
    Public Enum PropertyCategories
        All = -1
    End Enum
    Public Enum ChildRow
        First = 0
    End Enum
    Public Enum SiblingRow
        [Next] = 0
    End Enum
    Public Enum RowConnectorStyle
        [Default] = 0
        Solid
    End Enum
    Public Enum ScrollBounds
        [Default] = 0
        ScrollToFill
    End Enum
    Public Enum ScrollStyle
        [Default] = 0
        Immediate
    End Enum
End Namespace
