// Stand-in for ComponentOne C1FlexGrid (C1.Win.C1FlexGrid): the enumerations the suite's designers and code name.
using System;

namespace C1.Win.C1FlexGrid
{
    public enum TextAlignEnum
    {
        LeftTop, LeftCenter, LeftBottom,
        CenterTop, CenterCenter, CenterBottom,
        RightTop, RightCenter, RightBottom,
        GeneralTop, GeneralCenter, GeneralBottom
    }

    public enum KeyActionEnum { None, MoveDown, MoveAcross, CycleAcross, MoveAcrossOut }

    public enum SelectionModeEnum { Default, Cell, CellRange, Row, RowRange, Column, ColumnRange, ListBox, ByRow, ByColumn }

    public enum AllowResizingEnum { None, Columns, Rows, Both, ColumnsUniform, RowsUniform, BothUniform }

    public enum AllowSortingEnum { None, SingleColumn, MultiColumn, MultiColumnRange }

    public enum AllowMergingEnum { None, Free, RestrictRows, RestrictCols, RestrictAll, FixedOnly, Spill, Nodes }

    public enum AllowDraggingEnum { None, Columns, Rows, Both }

    [Flags]
    public enum TreeStyleFlags { None = 0, Lines = 1, Symbols = 2, ButtonBar = 4, Leaf = 8, Simple = Lines | Symbols | Leaf, Complete = Lines | Symbols | ButtonBar | Leaf }

    public enum HighLightEnum { Never, Always, WithFocus }

    public enum DropModeEnum { None, Manual, Automatic }

    public enum CellStyleEnum
    {
        Normal, Alternate, Fixed, Highlight, Focus, Editor, Search, Frozen, NewRow, EmptyArea,
        GrandTotal, Subtotal0, Subtotal1, Subtotal2, Subtotal3, Subtotal4, Subtotal5
    }
}

namespace C1.Win.C1FlexGrid.Util.BaseControls
{
    public enum BorderStyleEnum { None, FixedSingle, Fixed3D, Light3D, XpThemes, Flat, Single }
}
