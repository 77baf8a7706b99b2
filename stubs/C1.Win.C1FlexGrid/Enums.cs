// Stand-in for ComponentOne C1FlexGrid: the enumerations its callers name (members taken from the
// callers and the designer strings they hold).
using System;

namespace C1.Win.C1FlexGrid
{
    public enum AllowDraggingEnum { None, Columns, Rows, Both }
    public enum AllowResizingEnum { None, Columns, Rows, Both }
    public enum AllowSortingEnum { None, SingleColumn, MultiColumn, Free }
    public enum BorderDirEnum { Both, Horizontal, Vertical }
    public enum BorderStyleEnum { None, Flat, Double, Raised, Inset, Groove, Fillet, Dotted }
    public enum CheckEnum { None, Checked, Unchecked, Grayed, TSChecked, TSUnchecked, TSGrayed }
    public enum DrawModeEnum { Normal, OwnerDraw }
    [Flags] public enum DrawCellFlags { Background = 1, Border = 2, Content = 4, All = 7 }
    [Flags] public enum EditFlags { None = 0, AutoSearch = 1 }
    public enum FocusRectEnum { None, Light, Heavy, Solid, Inset, Raised }
    public enum HighLightEnum { Never, Always, WithFocus }
    public enum KeyActionEnum { None, MoveDown, MoveAcross }
    public enum NodeMoveEnum { MoveUp, MoveDown, MoveIn, MoveOut, MoveFirst, MoveLast }
    public enum NodeTypeEnum { Root, Parent, FirstChild, LastChild, FirstSibling, LastSibling, NextSibling, PreviousSibling }
    public enum SelectionModeEnum { Default, Cell, CellRange, Row, RowRange, Column, ColumnRange, ListBox }
    public enum SortFlags { None = 0, Ascending = 1, Descending = 2 }
    public enum HitTestTypeEnum { None, Cell, ColumnHeader, RowHeader, TreeButton, Checkbox, ColumnResize }
    public enum TextAlignEnum
    {
        LeftTop, LeftCenter, LeftBottom, CenterTop, CenterCenter, CenterBottom,
        RightTop, RightCenter, RightBottom, GeneralTop, GeneralCenter, GeneralBottom
    }
    public enum DisplayEnum { TextOnly, ImageOnly, Overlay, Stack, None }
    [Flags] public enum TreeStyleFlags { None = 0, Lines = 1, Symbols = 2, ButtonBar = 4, Leaf = 8, Simple = 3, Complete = 15 }
}

namespace C1.Win.C1FlexGrid.Util.BaseControls
{
    /// <summary>Border drawn around the whole grid control.</summary>
    public enum BorderStyleEnum { None, FixedSingle, Fixed3D, Light3D, XpThemes }
}
