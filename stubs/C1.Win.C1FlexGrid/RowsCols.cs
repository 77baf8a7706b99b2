// Stand-in for ComponentOne C1FlexGrid: rows and columns (Row, Column, RowCollection,
// ColumnCollection). Unbound cells keep their data on the row; bound rows read and write the
// DataRowView they show.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing;

namespace C1.Win.C1FlexGrid
{
    /// <summary>What one cell holds besides bound data.</summary>
    internal class CellData
    {
        public object Data; public CellStyle Style; public CheckEnum Check; public Image Image;
    }

    public abstract class RowCol
    {
        internal C1FlexGrid _grid;
        internal int _index;
        private bool _visible = true;
        private CellStyle _style;

        public int Index { get { return _index; } }

        public bool Visible
        {
            get { return _visible; }
            set { if (_visible != value) { _visible = value; if (_grid != null) _grid.LayoutChanged(); } }
        }

        /// <summary>The style of this row or column; created on first use, based on Normal.</summary>
        public CellStyle Style
        {
            get { return _style ?? (_style = new CellStyle(_grid, null, _grid.Styles.Normal)); }
            set { _style = value; if (_grid != null) _grid.Repaint(); }
        }
        internal CellStyle StyleOrNull { get { return _style; } }
    }

    public class Row : RowCol
    {
        internal readonly Dictionary<Column, CellData> _cells = new Dictionary<Column, CellData>();
        internal DataRowView _dataRow;
        internal int _level = -1;           // >= 0 makes the row a tree node
        internal bool _collapsed;
        internal object _key;
        private Node _node;
        private int _height = -1;

        internal Row(C1FlexGrid grid) { _grid = grid; }

        /// <summary>The DataRowView shown by a bound row; Nothing for unbound rows.</summary>
        public object DataSource { get { return _dataRow; } }

        internal int Height { get { return _height; } set { _height = value; _grid.LayoutChanged(); } }

        public bool IsNode { get { return _level >= 0; } }
        public Node Node { get { return IsNode ? (_node ?? (_node = new Node(this))) : null; } }

        public object this[int col] { get { return _grid.GetData(_index, col); } set { _grid.SetData(_index, col, value); } }
        public object this[string colName] { get { return _grid.GetData(_index, colName); } set { _grid.SetData(_index, colName, value); } }

        internal CellData Cell(Column c, bool create)
        {
            CellData d;
            if (!_cells.TryGetValue(c, out d) && create) _cells[c] = d = new CellData();
            return d;
        }
    }

    public class Column : RowCol
    {
        private int _width = -1;
        private string _caption, _name;
        private CellStyle _styleFixed;
        internal int _dataIndex = -1;

        internal Column(C1FlexGrid grid) { _grid = grid; AllowEditing = AllowSorting = AllowResizing = AllowDragging = true; }

        public string Name { get { return _name; } set { _name = value; } }
        public string Caption { get { return _caption ?? _name ?? ""; } set { _caption = value; _grid.Repaint(); } }
        public int Width { get { return _width; } set { _width = value; _grid.LayoutChanged(); } }
        public int WidthDisplay { get { return Visible ? (_width >= 0 ? _width : _grid.Cols.DefaultSize) : 0; } }
        internal bool AllowEditing { get; set; }
        internal bool AllowSorting { get; set; }
        internal bool AllowResizing { get; set; }
        internal bool AllowDragging { get; set; }
        internal Type DataType { get { return Style.DataType; } set { Style.DataType = value; } }
        internal string Format { get { return Style.Format; } set { Style.Format = value; } }

        /// <summary>Index of the bound DataTable column, or -1 for an unbound column.</summary>
        public int DataIndex { get { return _dataIndex; } }

        public TextAlignEnum TextAlign { get { return Style.TextAlign; } set { Style.TextAlign = value; } }
        public TextAlignEnum TextAlignFixed { get { return StyleFixed.TextAlign; } set { StyleFixed.TextAlign = value; } }
        internal TextAlignEnum ImageAlign { get { return Style.ImageAlign; } set { Style.ImageAlign = value; } }

        /// <summary>Style of this column's cells in the fixed rows.</summary>
        internal CellStyle StyleFixed
        {
            get { return _styleFixed ?? (_styleFixed = new CellStyle(_grid, null, _grid.Styles.Fixed)); }
        }
        internal CellStyle StyleFixedOrNull { get { return _styleFixed; } }

        /// <summary>Reads one column entry of ColumnInfo.</summary>
        internal void Parse(string text)
        {
            foreach (var kv in StyleText.Pairs(text))
            {
                try
                {
                    switch (kv.Key)
                    {
                        case "Name": Name = kv.Value; break;
                        case "Caption": _caption = kv.Value; break;
                        case "Width": _width = int.Parse(kv.Value); break;
                        case "Visible": Visible = bool.Parse(kv.Value); break;
                        case "AllowEditing": AllowEditing = bool.Parse(kv.Value); break;
                        case "AllowSorting": AllowSorting = bool.Parse(kv.Value); break;
                        case "AllowResizing": AllowResizing = bool.Parse(kv.Value); break;
                        case "AllowDragging": AllowDragging = bool.Parse(kv.Value); break;
                        case "DataType": DataType = Type.GetType(kv.Value, false); break;
                        case "Format": Format = kv.Value; break;
                        case "TextAlign": TextAlign = (TextAlignEnum)Enum.Parse(typeof(TextAlignEnum), kv.Value); break;
                        case "TextAlignFixed": TextAlignFixed = (TextAlignEnum)Enum.Parse(typeof(TextAlignEnum), kv.Value); break;
                        case "ImageAlign": ImageAlign = (TextAlignEnum)Enum.Parse(typeof(TextAlignEnum), kv.Value); break;
                        case "Style": Style.Parse(kv.Value); break;
                        case "StyleFixed": StyleFixed.Parse(kv.Value); break;
                    }
                }
                catch (Exception) { /* an attribute this grid does not use */ }
            }
        }
    }

    public class RowCollection : IEnumerable
    {
        private readonly C1FlexGrid _grid;
        internal readonly List<Row> _list = new List<Row>();
        private int _fixed = 1;
        private int _defaultSize = 17;

        internal RowCollection(C1FlexGrid grid) { _grid = grid; }

        public Row this[int index] { get { return _list[index]; } }

        public IEnumerator GetEnumerator() { return _list.GetEnumerator(); }

        public int DefaultSize { get { return _defaultSize; } set { _defaultSize = value; _grid.LayoutChanged(); } }

        /// <summary>Number of header rows at the top; they stay in view while scrolling.</summary>
        public int Fixed
        {
            get { return _fixed; }
            set
            {
                if (value < 0) value = 0;
                if (_grid.IsBound) { _fixed = value; _grid.RebuildBoundRows(); return; }
                _fixed = value;
                if (Count < value) Count = value; else _grid.StructureChanged();
            }
        }

        public int Count
        {
            get { return _list.Count; }
            set
            {
                if (value < 0) value = 0;
                if (_grid.IsBound) { _grid.RebuildBoundRows(); return; }
                while (_list.Count > value) _list.RemoveAt(_list.Count - 1);
                while (_list.Count < value) _list.Add(new Row(_grid));
                if (_fixed > value) _fixed = value;
                Renumber();
            }
        }

        public Row Add() { return Insert(_list.Count); }

        public Row Insert(int index)
        {
            var r = new Row(_grid);
            _list.Insert(index, r);
            Renumber();
            return r;
        }

        /// <summary>Inserts a tree node row; a negative level makes a top-level node.</summary>
        public Node InsertNode(int index, int level)
        {
            var r = Insert(index);
            r._level = Math.Max(0, level);
            _grid.LayoutChanged();
            return r.Node;
        }

        internal void Renumber()
        {
            for (int i = 0; i < _list.Count; i++) _list[i]._index = i;
            _grid.StructureChanged();
        }

        internal void Reset(IEnumerable<Row> rows) { _list.Clear(); _list.AddRange(rows); Renumber(); }
    }

    public class ColumnCollection : IEnumerable
    {
        private readonly C1FlexGrid _grid;
        internal readonly List<Column> _list = new List<Column>();
        private int _fixed = 1;
        private int _defaultSize = 75;

        internal ColumnCollection(C1FlexGrid grid) { _grid = grid; }

        public Column this[int index] { get { return _list[index]; } }

        /// <summary>The column of that Name, or Nothing.</summary>
        public Column this[string name]
        {
            get { return _list.Find(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)); }
        }

        public IEnumerator GetEnumerator() { return _list.GetEnumerator(); }

        public int DefaultSize { get { return _defaultSize; } set { _defaultSize = value; _grid.LayoutChanged(); } }

        public int Fixed
        {
            get { return _fixed; }
            set { _fixed = Math.Max(0, value); if (Count < _fixed) Count = _fixed; else _grid.StructureChanged(); }
        }

        public int Count
        {
            get { return _list.Count; }
            set
            {
                if (value < 0) value = 0;
                while (_list.Count > value) _list.RemoveAt(_list.Count - 1);
                while (_list.Count < value) _list.Add(new Column(_grid));
                if (_fixed > value) _fixed = value;
                Renumber();
            }
        }

        public Column Add() { return Insert(_list.Count); }

        internal Column Insert(int index)
        {
            var c = new Column(_grid);
            _list.Insert(index, c);
            Renumber();
            return c;
        }

        internal void Renumber()
        {
            for (int i = 0; i < _list.Count; i++) _list[i]._index = i;
            _grid.StructureChanged();
        }
    }
}
