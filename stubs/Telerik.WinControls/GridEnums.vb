' Stand-in for Telerik UI for WinForms: the grid's enumerations, mapped by RadGridView onto the
' matching DataGridView settings where one exists.
Namespace Telerik.WinControls.UI

    Public Enum GridViewSelectionMode
        FullRowSelect = 0
        CellSelect = 1
    End Enum

    Public Enum GridViewAutoSizeColumnsMode
        None = 0
        Fill = 1
    End Enum

    ''' <summary>Which cells a column's best fit measures.</summary>
    Public Enum BestFitColumnMode
        None = 0
        HeaderCells = 1
        DisplayedDataCells = 2
        DisplayedCells = 3
        AllCells = 4
    End Enum

    Public Enum SystemRowPosition
        Top = 0
        Bottom = 1
    End Enum

    Public Enum GridAggregateFunction
        None = 0
        Sum = 1
    End Enum

    Public Enum ConditionTypes
        None = 0
        Equal = 1
        NotEqual = 2
        Greater = 3
        GreaterOrEqual = 4
        Less = 5
        LessOrEqual = 6
    End Enum

    Public Enum GridUINotifyAction
        Reset = 0
    End Enum

    Public Enum GridViewClipboardCutMode
        Disabled = 0
        Enable = 1
    End Enum

    Public Enum GridViewClipboardPasteMode
        Disable = 0
        Disabled = 0
        Enable = 1
    End Enum

    ''' <summary>What Enter does in a data row.</summary>
    Public Enum RadGridViewEnterKeyMode
        None = 0
        EnterMovesToNextCell = 1
        EnterMovesToNextRow = 2
    End Enum

    ''' <summary>What Enter does in the new row.</summary>
    Public Enum RadGridViewNewRowEnterKeyMode
        None = 0
        EnterMovesToNextCell = 1
        EnterMovesToNextRow = 2
        EnterMovesToLastAddedRow = 3
    End Enum

End Namespace

Namespace Telerik.WinControls.UI.Export

    ''' <summary>Which child views an export writes; the stand-in's grids have none.</summary>
    Public Enum ChildViewExportMode
        ExportFirstView = 0
        ExportCurrentlyActiveView = 1
        ExportAllViews = 2
        SelectViewToExport = 3
    End Enum

    ''' <summary>Whether hidden rows or columns are written.</summary>
    Public Enum HiddenOption
        DoNotExport = 0
        ExportAlways = 1
        ExportAsHidden = 2
    End Enum

End Namespace
