// Stand-in for ComponentOne C1FlexGrid (C1.Win.C1FlexGrid.C1FlexGrid), written from its callers in
// DorraNex.Commercial.Controls, DorraNex.Common.Controls, DorraNex.Commercial.Desktop, DorraNex.Commercial.Printing and BriroZo.Controls: a grid control of its own that binds to a DataTable/DataView or holds
// unbound cells, shows tree nodes, check boxes and images, draws itself with System.Drawing and
// answers the mouse and keys (selection, scrolling, sorting, column sizing, tree buttons, check
// boxes, auto search and in-place text editing).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using BaseBorder = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum;

namespace C1.Win.C1FlexGrid
{
    public class C1FlexGrid : Control, ISupportInitialize
    {
        private readonly RowCollection _rows;
        private readonly ColumnCollection _cols;
        private readonly CellStyleCollection _styles;
        private readonly GridTree _tree;
        private readonly VScrollBar _vs = new VScrollBar();
        private readonly HScrollBar _hs = new HScrollBar();
        private int _row = -1, _col = -1, _rowSel = -1, _colSel = -1;
        private int _scrollX, _scrollY;
        private bool _redraw = true, _initializing, _inLayout;
        private object _dataSource;
        private DataView _view;
        private string _columnInfo, _styleInfo;
        private BaseBorder _borderStyle = BaseBorder.Fixed3D;
        private ScrollBars _scrollBars = ScrollBars.Both;
        private TextBox _editor; private int _editRow, _editCol;
        private string _search = ""; private DateTime _searchTime;
        private int _resizeCol = -1, _resizeStartX, _resizeStartWidth;
        private bool _mouseSelecting;
        private int _sortCol = -1; private SortFlags _sortOrder;

        public C1FlexGrid()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer |
                     ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            _styles = new CellStyleCollection(this);
            _tree = new GridTree(this);
            _rows = new RowCollection(this);
            _cols = new ColumnCollection(this);
            AllowEditing = true; AutoGenerateColumns = true; AutoResize = true; ShowSort = true; ExtendLastCol = false;
            AllowDragging = AllowDraggingEnum.Columns; AllowResizing = AllowResizingEnum.Columns; AllowSorting = AllowSortingEnum.SingleColumn;
            HighLight = HighLightEnum.Always; FocusRect = FocusRectEnum.Light; KeyActionEnter = KeyActionEnum.MoveDown;
            BackColor = SystemColors.Window; ForeColor = SystemColors.WindowText; // own colours, not the parent's
            _vs.Visible = _hs.Visible = false;
            _vs.TabStop = _hs.TabStop = false;
            _vs.Scroll += (s, e) => { _scrollY = _vs.Value; EndEdit(true); Invalidate(); };
            _hs.Scroll += (s, e) => { _scrollX = _hs.Value; EndEdit(true); Invalidate(); };
            Controls.Add(_vs); Controls.Add(_hs);
            _rows.Count = 50; _cols.Count = 10;
        }

        protected override Size DefaultSize { get { return new Size(150, 150); } }

        #region events
        public event BeforeMouseDownEventHandler BeforeMouseDown;
        public event RangeEventHandler AfterRowColChange;
        public event EventHandler RowColChange;
        public event EventHandler SelChange;
        public event SortColEventHandler AfterSort;
        public event ListChangedEventHandler AfterDataRefresh;
        public event OwnerDrawCellEventHandler OwnerDrawCell;
        public event RowColEventHandler CellChecked;

        protected virtual void OnBeforeMouseDown(BeforeMouseDownEventArgs e) { if (BeforeMouseDown != null) BeforeMouseDown(this, e); }
        protected virtual void OnAfterRowColChange(RangeEventArgs e) { if (AfterRowColChange != null) AfterRowColChange(this, e); }
        protected virtual void OnRowColChange(EventArgs e) { if (RowColChange != null) RowColChange(this, e); }
        protected virtual void OnSelChange(EventArgs e) { if (SelChange != null) SelChange(this, e); }
        protected virtual void OnAfterSort(SortColEventArgs e) { if (AfterSort != null) AfterSort(this, e); }
        protected virtual void OnAfterDataRefresh(ListChangedEventArgs e) { if (AfterDataRefresh != null) AfterDataRefresh(this, e); }
        protected virtual void OnOwnerDrawCell(OwnerDrawCellEventArgs e) { if (OwnerDrawCell != null) OwnerDrawCell(this, e); }
        protected virtual void OnCellChecked(RowColEventArgs e) { if (CellChecked != null) CellChecked(this, e); }
        #endregion

        #region properties
        public RowCollection Rows { get { return _rows; } }
        public ColumnCollection Cols { get { return _cols; } }
        public CellStyleCollection Styles { get { return _styles; } }
        public GridTree Tree { get { return _tree; } }

        public bool AllowEditing { get; set; }
        public AllowDraggingEnum AllowDragging { get; set; }
        public AllowResizingEnum AllowResizing { get; set; }
        public AllowSortingEnum AllowSorting { get; set; }
        public bool AutoGenerateColumns { get; set; }
        public bool AutoResize { get; set; }
        public bool ShowSort { get; set; }
        public EditFlags EditOptions { get; set; }
        public KeyActionEnum KeyActionEnter { get; set; }
        public FocusRectEnum FocusRect { get { return _focusRect; } set { _focusRect = value; Repaint(); } }
        private FocusRectEnum _focusRect;
        public HighLightEnum HighLight { get { return _highLight; } set { _highLight = value; Repaint(); } }
        private HighLightEnum _highLight;
        public SelectionModeEnum SelectionMode { get { return _selMode; } set { _selMode = value; Repaint(); } }
        private SelectionModeEnum _selMode;
        public DrawModeEnum DrawMode { get { return _drawMode; } set { _drawMode = value; Repaint(); } }
        private DrawModeEnum _drawMode;
        public bool ExtendLastCol { get { return _extendLastCol; } set { _extendLastCol = value; LayoutChanged(); } }
        private bool _extendLastCol;

        public BaseBorder BorderStyle { get { return _borderStyle; } set { _borderStyle = value; LayoutChanged(); } }
        public ScrollBars ScrollBars { get { return _scrollBars; } set { _scrollBars = value; LayoutChanged(); } }

        /// <summary>Painting stays off while False; setting True repaints.</summary>
        public bool Redraw
        {
            get { return _redraw; }
            set { _redraw = value; if (value) LayoutChanged(); }
        }

        /// <summary>Column layout as the designer writes it: "count,fixed,0,0,0,width,Columns:0{...}\t1{...}".</summary>
        public string ColumnInfo
        {
            get { return _columnInfo; }
            set
            {
                _columnInfo = value;
                if (string.IsNullOrEmpty(value)) return;
                int colon = value.IndexOf("Columns:", StringComparison.Ordinal);
                string head = colon >= 0 ? value.Substring(0, colon) : value;
                var nums = head.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
                int n;
                if (nums.Length > 0 && int.TryParse(nums[0], out n)) _cols.Count = n;
                if (nums.Length > 1 && int.TryParse(nums[1], out n)) _cols.Fixed = n;
                if (nums.Length > 5 && int.TryParse(nums[5], out n)) _cols.DefaultSize = n;
                if (colon < 0) return;
                foreach (var entry in value.Substring(colon + 8).Split('\t'))
                {
                    int open = entry.IndexOf('{');
                    if (open <= 0 || !entry.EndsWith("}")) continue;
                    int idx;
                    if (int.TryParse(entry.Substring(0, open), out idx) && idx < _cols.Count)
                        _cols[idx].Parse(entry.Substring(open + 1, entry.Length - open - 2));
                }
                LayoutChanged();
            }
        }

        /// <summary>Styles as the designer writes them: "Normal{Font:...;}\tFixed{...}".</summary>
        public string StyleInfo
        {
            get { return _styleInfo; }
            set { _styleInfo = value; _styles.Parse(value); LayoutChanged(); }
        }

        public override Font Font
        {
            get { return base.Font; }
            set { base.Font = value; Repaint(); }
        }

        public int Row
        {
            get { return _row; }
            set { Select(value, _col < 0 && value >= 0 ? FirstScrollableCol() : _col, false); }
        }

        public int Col
        {
            get { return _col; }
            set { Select(_row, value, false); }
        }

        public int RowSel
        {
            get { return _rowSel; }
            set { SetSelection(_row, _col, value, _colSel); }
        }

        /// <summary>First scrollable row in view (Rows.Fixed when the grid is not scrolled).</summary>
        public int TopRow
        {
            get
            {
                var L = ComputeLayout();
                for (int r = _rows.Fixed; r < _rows.Count; r++)
                    if (L.RowH[r] > 0 && L.RowTop[r] + L.RowH[r] > _scrollY + L.FixedH) return r;
                return -1;
            }
        }

        /// <summary>Last row at least partly in view.</summary>
        public int BottomRow
        {
            get
            {
                var L = ComputeLayout();
                int last = -1;
                for (int r = _rows.Fixed; r < _rows.Count; r++)
                    if (L.RowH[r] > 0 && L.RowTop[r] - _scrollY < L.View.Height) last = r;
                return last;
            }
        }

        public int LeftCol
        {
            get
            {
                var L = ComputeLayout();
                for (int c = _cols.Fixed; c < _cols.Count; c++)
                    if (L.ColW[c] > 0 && L.ColLeft[c] + L.ColW[c] > _scrollX + L.FixedW) return c;
                return -1;
            }
        }

        #endregion

        #region data binding
        internal bool IsBound { get { return _view != null; } }

        /// <summary>A DataTable or DataView to show, one grid row per view row; Nothing unbinds.</summary>
        public object DataSource
        {
            get { return _dataSource; }
            set
            {
                EndEdit(false);
                if (_view != null) _view.ListChanged -= View_ListChanged;
                _dataSource = value;
                _view = value as DataView ?? (value is DataTable ? ((DataTable)value).DefaultView : null);
                if (_view == null)
                {
                    foreach (Column c in _cols) c._dataIndex = -1;
                    _rows.Count = _rows.Fixed;
                    SetSelection(-1, _col, -1, _colSel);
                    return;
                }
                BindColumns();
                _view.ListChanged += View_ListChanged;
                RebuildBoundRows();
                int first = _rows.Count > _rows.Fixed ? _rows.Fixed : -1;
                _row = _rowSel = -2; // forces the change events
                Select(first, FirstScrollableCol(), false);
                _scrollY = 0;
                OnAfterDataRefresh(new ListChangedEventArgs(ListChangedType.Reset, -1));
            }
        }

        private void BindColumns()
        {
            DataTable table = _view.Table;
            if (AutoGenerateColumns)
            {
                var list = new List<Column>();
                for (int i = 0; i < _cols.Fixed && i < _cols.Count; i++) list.Add(_cols[i]);
                foreach (DataColumn dc in table.Columns)
                {
                    Column c = null;
                    for (int i = _cols.Fixed; i < _cols.Count; i++)
                        if (string.Equals(_cols[i].Name, dc.ColumnName, StringComparison.OrdinalIgnoreCase)) { c = _cols[i]; break; }
                    if (c == null) { c = new Column(this); c.Name = dc.ColumnName; c.Caption = dc.Caption; }
                    if (c.DataType == null) c.DataType = dc.DataType;
                    list.Add(c);
                }
                _cols._list.Clear(); _cols._list.AddRange(list);
            }
            _cols.Renumber();
            foreach (Column c in _cols._list)
                c._dataIndex = c.Index >= _cols.Fixed || !AutoGenerateColumns ? (c.Name != null && table.Columns.Contains(c.Name) ? table.Columns.IndexOf(c.Name) : -1) : -1;
        }

        private void View_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted ||
                e.ListChangedType == ListChangedType.PropertyDescriptorChanged)
                BindColumns();
            RebuildBoundRows();
            OnAfterDataRefresh(e);
        }

        /// <summary>Makes one row per view row after the fixed rows, keeping each DataRow's grid row.</summary>
        internal void RebuildBoundRows()
        {
            EndEdit(false);
            Row cursor = _row >= 0 && _row < _rows.Count ? _rows[_row] : null;
            var old = new Dictionary<DataRow, Row>();
            foreach (Row r in _rows._list) if (r._dataRow != null && !old.ContainsKey(r._dataRow.Row)) old[r._dataRow.Row] = r;
            var list = new List<Row>();
            for (int i = 0; i < _rows.Fixed; i++) list.Add(i < _rows._list.Count && _rows._list[i]._dataRow == null ? _rows._list[i] : new Row(this));
            foreach (DataRowView drv in _view)
            {
                Row r;
                if (!old.TryGetValue(drv.Row, out r)) r = new Row(this);
                r._dataRow = drv;
                list.Add(r);
            }
            // the cursor stays on the data row it was on when the rows move or the header rows change
            int keep = cursor != null && cursor._dataRow != null ? list.IndexOf(cursor) : -1;
            _rows.Reset(list);
            if (keep >= 0 && keep != _row) SetSelection(keep, _col, keep, _colSel);
        }
        #endregion

        #region cells
        internal int TreeColumnIndex { get { return _tree.Column >= 0 ? _tree.Column : _cols.Fixed; } }

        public object this[int row, int col] { get { return GetData(row, col); } set { SetData(row, col, value); } }
        public object this[int row, string colName] { get { return GetData(row, colName); } set { SetData(row, colName, value); } }

        private int ColIndex(string name)
        {
            Column c = _cols[name];
            if (c == null) throw new ArgumentException("Column not found: " + name);
            return c.Index;
        }

        public object GetData(int row, string colName) { return GetData(row, ColIndex(colName)); }

        public object GetData(int row, int col)
        {
            Row r = _rows[row]; Column c = _cols[col];
            if (r._dataRow != null && c._dataIndex >= 0)
            {
                try { return r._dataRow.Row[c._dataIndex]; } catch (Exception) { return null; }
            }
            CellData d = r.Cell(c, false);
            if (d != null && d.Data != null) return d.Data;
            if (row == 0 && _rows.Fixed > 0) return c.Caption;
            return null;
        }

        internal bool SetData(int row, string colName, object value) { return SetData(row, ColIndex(colName), value); }

        internal bool SetData(int row, int col, object value)
        {
            Row r = _rows[row]; Column c = _cols[col];
            if (r._dataRow != null && c._dataIndex >= 0)
            {
                DataRow dr = r._dataRow.Row;
                object v = value ?? DBNull.Value;
                Type t = dr.Table.Columns[c._dataIndex].DataType;
                if (v != DBNull.Value && !t.IsInstanceOfType(v))
                {
                    if (v is string && ((string)v).Length == 0) v = DBNull.Value;
                    else v = Convert.ChangeType(v, t, CultureInfo.CurrentCulture);
                }
                dr[c._dataIndex] = v;
            }
            else if (row == 0 && _rows.Fixed > 0 && r.Cell(c, false) == null)
                c.Caption = value == null ? null : value.ToString();
            else
                r.Cell(c, true).Data = value;
            Repaint();
            return true;
        }

        /// <summary>The text a cell shows: its data formatted by the cell's style.</summary>
        internal string GetDataDisplay(int row, int col)
        {
            object v = GetData(row, col);
            if (v == null || v == DBNull.Value || v is bool) return "";
            string fmt = GetCellStyleResolved(row, col).Format;
            var f = v as IFormattable;
            if (f != null && !string.IsNullOrEmpty(fmt)) return f.ToString(fmt, CultureInfo.CurrentCulture);
            return v.ToString();
        }

        public CheckEnum GetCellCheck(int row, int col)
        {
            CellData d = _rows[row].Cell(_cols[col], false);
            if (d != null && d.Check != CheckEnum.None) return d.Check;
            if (row < _rows.Fixed) return CheckEnum.None;
            object v = GetData(row, col);
            if (v is bool) return (bool)v ? CheckEnum.Checked : CheckEnum.Unchecked;
            if ((v == null || v == DBNull.Value) && IsBoolColumn(col)) return CheckEnum.Unchecked;
            return CheckEnum.None;
        }

        public void SetCellCheck(int row, int col, CheckEnum check)
        {
            object v = GetData(row, col);
            if (v is bool || IsBoolColumn(col))
            {
                if (check == CheckEnum.Checked || check == CheckEnum.TSChecked) { SetData(row, col, true); return; }
                if (check == CheckEnum.Unchecked || check == CheckEnum.TSUnchecked) { SetData(row, col, false); return; }
            }
            _rows[row].Cell(_cols[col], true).Check = check;
            Repaint();
        }

        private bool IsBoolColumn(int col)
        {
            Column c = _cols[col];
            if (c._dataIndex >= 0 && _view != null) return _view.Table.Columns[c._dataIndex].DataType == typeof(bool);
            return c.StyleOrNull != null && c.StyleOrNull.DataType == typeof(bool);
        }

        public Image GetCellImage(int row, int col)
        {
            CellData d = _rows[row].Cell(_cols[col], false);
            return d != null ? d.Image : null;
        }

        public void SetCellImage(int row, int col, Image image)
        {
            _rows[row].Cell(_cols[col], true).Image = image;
            Repaint();
        }

        internal CellStyle GetCellStyle(int row, int col)
        {
            CellData d = _rows[row].Cell(_cols[col], false);
            return d != null ? d.Style : null;
        }

        public void SetCellStyle(int row, int col, CellStyle style)
        {
            _rows[row].Cell(_cols[col], true).Style = style;
            Repaint();
        }

        public void SetCellStyle(int row, int col, string styleName) { SetCellStyle(row, col, _styles[styleName]); }

        /// <summary>The style a cell is drawn with: its own, else its row's, else its column's, else Normal/Fixed.</summary>
        internal CellStyle GetCellStyleResolved(int row, int col)
        {
            bool isFixed = row < _rows.Fixed || col < _cols.Fixed;
            CellStyle s = GetCellStyle(row, col);
            if (s != null) return s;
            if (_rows[row].StyleOrNull != null) return _rows[row].StyleOrNull;
            Column c = _cols[col];
            if (row < _rows.Fixed) return c.StyleFixedOrNull ?? _styles.Fixed;
            if (isFixed) return _styles.Fixed;
            return c.StyleOrNull ?? _styles.Normal;
        }

        /// <summary>Adds a row whose cells take the tab-separated parts of text, from column 0.</summary>
        public Row AddItem(string item, int index)
        {
            Row r = _rows.Insert(index);
            string[] parts = (item ?? "").Split('\t');
            for (int i = 0; i < parts.Length && i < _cols.Count; i++) SetData(index, i, parts[i]);
            return r;
        }
        #endregion

        #region selection
        private int FirstScrollableCol()
        {
            for (int c = _cols.Fixed; c < _cols.Count; c++) if (_cols[c].Visible) return c;
            return _cols.Count > _cols.Fixed ? _cols.Fixed : -1;
        }

        public void Select(int row, int col) { Select(row, col, true); }

        public void Select(int row, int col, bool show) { Select(row, col, row, col, show); }

        private void Select(int row, int col, int rowSel, int colSel, bool show)
        {
            SetSelection(row, col, rowSel, colSel);
            if (show && _row >= 0) ShowCell(_row, Math.Max(_col, 0));
        }

        private void SetSelection(int row, int col, int rowSel, int colSel)
        {
            row = ClampRow(row); rowSel = row < 0 ? -1 : ClampRow(rowSel < 0 ? row : rowSel);
            col = ClampCol(col); colSel = col < 0 ? -1 : ClampCol(colSel < 0 ? col : colSel);
            if (row == _row && col == _col && rowSel == _rowSel && colSel == _colSel) return;
            EndEdit(true);
            var oldRange = new CellRange(_row, _col, _rowSel, _colSel);
            bool cursorMoved = row != _row || col != _col;
            _row = row; _col = col; _rowSel = rowSel; _colSel = colSel;
            Repaint();
            if (cursorMoved)
            {
                OnRowColChange(EventArgs.Empty);
                OnAfterRowColChange(new RangeEventArgs(oldRange, new CellRange(_row, _col, _rowSel, _colSel)));
            }
            OnSelChange(EventArgs.Empty);
        }

        private int ClampRow(int r) { return r < _rows.Fixed || r >= _rows.Count ? -1 : r; }
        private int ClampCol(int c) { return c < 0 || c >= _cols.Count ? (c < 0 ? -1 : _cols.Count - 1) : c; }

        private bool IsSelected(int row, int col)
        {
            if (_row < 0 || row < _rows.Fixed || col < _cols.Fixed) return false;
            if (_highLight == HighLightEnum.Never || (_highLight == HighLightEnum.WithFocus && !ContainsFocus)) return false;
            bool inRows = row >= Math.Min(_row, _rowSel) && row <= Math.Max(_row, _rowSel);
            bool inCols = col >= Math.Min(_col, _colSel) && col <= Math.Max(_col, _colSel);
            switch (_selMode)
            {
                case SelectionModeEnum.Row: case SelectionModeEnum.RowRange: case SelectionModeEnum.ListBox: return inRows;
                case SelectionModeEnum.Column: case SelectionModeEnum.ColumnRange: return inCols;
                default: return inRows && inCols;
            }
        }

        /// <summary>Scrolls so that the cell is in view.</summary>
        public void ShowCell(int row, int col)
        {
            var L = ComputeLayout();
            if (row >= _rows.Fixed && row < _rows.Count && L.RowH[row] > 0)
            {
                int top = L.RowTop[row] - L.FixedH, bottom = top + L.RowH[row], viewH = L.View.Height - L.FixedH;
                if (top < _scrollY) _scrollY = top;
                else if (bottom > _scrollY + viewH) _scrollY = Math.Min(top, bottom - viewH);
            }
            if (col >= _cols.Fixed && col < _cols.Count && L.ColW[col] > 0)
            {
                int left = L.ColLeft[col] - L.FixedW, right = left + L.ColW[col], viewW = L.View.Width - L.FixedW;
                if (left < _scrollX) _scrollX = left;
                else if (right > _scrollX + viewW) _scrollX = Math.Min(left, right - viewW);
            }
            UpdateScrollBars();
            Repaint();
        }
        #endregion

        #region layout
        internal void Repaint() { if (_redraw && !_initializing) Invalidate(); }

        internal void LayoutChanged() { if (_redraw && !_initializing) { UpdateScrollBars(); Invalidate(); } }

        internal void StructureChanged()
        {
            if (_row >= _rows.Count || (_row >= 0 && _row < _rows.Fixed) || _col >= _cols.Count)
            {
                int r = _row >= _rows.Count ? _rows.Count - 1 : _row;
                SetSelection(r < _rows.Fixed ? -1 : r, Math.Min(_col, _cols.Count - 1), r < _rows.Fixed ? -1 : r, Math.Min(_colSel, _cols.Count - 1));
            }
            else if (_rowSel >= _rows.Count) _rowSel = _row;
            LayoutChanged();
        }

        /// <summary>False for rows hidden by their own Visible or by a collapsed parent node.</summary>
        internal bool IsRowShown(Row row)
        {
            if (!row.Visible) return false;
            if (row.Index < _rows.Fixed) return true;
            int lvl = row.IsNode ? row._level : int.MaxValue;
            for (int i = row.Index - 1; i >= _rows.Fixed && lvl > 0; i--)
            {
                Row p = _rows._list[i];
                if (!p.IsNode || p._level >= lvl) continue;
                if (p._collapsed) return false;
                lvl = p._level;
            }
            return true;
        }

        internal class Layout
        {
            public int[] RowTop, RowH, ColLeft, ColW;
            public int FixedH, FixedW, TotalH, TotalW;
            public Rectangle View;
        }

        private int BorderWidth { get { return _borderStyle == BaseBorder.None ? 0 : _borderStyle == BaseBorder.FixedSingle ? 1 : 2; } }

        internal Layout ComputeLayout()
        {
            var L = new Layout();
            int nr = _rows.Count, nc = _cols.Count;
            L.RowTop = new int[nr]; L.RowH = new int[nr]; L.ColLeft = new int[nc]; L.ColW = new int[nc];
            // row heights, honouring collapsed nodes in one pass
            int y = 0, hiddenBelow = int.MaxValue;
            for (int r = 0; r < nr; r++)
            {
                Row row = _rows._list[r];
                int h = row.Visible ? (row.Height >= 0 ? row.Height : _rows.DefaultSize) : 0;
                if (r >= _rows.Fixed)
                {
                    int lvl = row.IsNode ? row._level : int.MaxValue;
                    if (lvl <= hiddenBelow) hiddenBelow = int.MaxValue;
                    if (lvl > hiddenBelow) h = 0;
                    else if (row.IsNode && row._collapsed) hiddenBelow = lvl;
                }
                L.RowTop[r] = y; L.RowH[r] = h; y += h;
                if (r == _rows.Fixed - 1) L.FixedH = y;
            }
            L.TotalH = y;
            int x = 0, lastVisible = -1;
            for (int c = 0; c < nc; c++)
            {
                L.ColLeft[c] = x; L.ColW[c] = _cols[c].WidthDisplay; x += L.ColW[c];
                if (L.ColW[c] > 0) lastVisible = c;
                if (c == _cols.Fixed - 1) L.FixedW = x;
            }
            L.TotalW = x;
            int b = BorderWidth;
            var client = new Rectangle(b, b, Math.Max(0, ClientSize.Width - 2 * b), Math.Max(0, ClientSize.Height - 2 * b));
            bool needV = (_scrollBars & ScrollBars.Vertical) != 0 && L.TotalH > client.Height;
            bool needH = (_scrollBars & ScrollBars.Horizontal) != 0 && L.TotalW > client.Width - (needV ? _vs.Width : 0);
            if (!needV && needH) needV = (_scrollBars & ScrollBars.Vertical) != 0 && L.TotalH > client.Height - _hs.Height;
            L.View = new Rectangle(client.X, client.Y, Math.Max(0, client.Width - (needV ? _vs.Width : 0)), Math.Max(0, client.Height - (needH ? _hs.Height : 0)));
            if (_extendLastCol && lastVisible >= 0 && L.TotalW < L.View.Width)
            {
                L.ColW[lastVisible] += L.View.Width - L.TotalW; L.TotalW = L.View.Width;
                for (int c = lastVisible + 1; c < nc; c++) L.ColLeft[c] = L.TotalW;
            }
            return L;
        }

        private void UpdateScrollBars()
        {
            if (_inLayout || !_redraw || _initializing) return;
            _inLayout = true;
            try
            {
                var L = ComputeLayout();
                int maxY = Math.Max(0, L.TotalH - L.View.Height), maxX = Math.Max(0, L.TotalW - L.View.Width);
                _scrollY = Math.Max(0, Math.Min(_scrollY, maxY)); _scrollX = Math.Max(0, Math.Min(_scrollX, maxX));
                SetBar(_vs, maxY > 0, L.View.Height - L.FixedH, L.TotalH - L.FixedH, _scrollY,
                    new Rectangle(L.View.Right, L.View.Top, _vs.Width, L.View.Height));
                SetBar(_hs, maxX > 0, L.View.Width - L.FixedW, L.TotalW - L.FixedW, _scrollX,
                    new Rectangle(L.View.Left, L.View.Bottom, L.View.Width, _hs.Height));
            }
            finally { _inLayout = false; }
        }

        private static void SetBar(ScrollBar bar, bool show, int page, int total, int value, Rectangle bounds)
        {
            bar.Visible = show;
            if (!show) return;
            bar.Bounds = bounds;
            bar.Minimum = 0; bar.LargeChange = Math.Max(1, page); bar.SmallChange = 17;
            bar.Maximum = Math.Max(0, total - 1);
            bar.Value = Math.Max(0, Math.Min(value, Math.Max(0, total - page)));
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); UpdateScrollBars(); }

        internal Rectangle GetCellRect(int row, int col) { return CellRect(ComputeLayout(), row, col); }

        private Rectangle CellRect(Layout L, int row, int col)
        {
            int x = L.View.X + (col < _cols.Fixed ? L.ColLeft[col] : L.ColLeft[col] - _scrollX);
            int y = L.View.Y + (row < _rows.Fixed ? L.RowTop[row] : L.RowTop[row] - _scrollY);
            return new Rectangle(x, y, L.ColW[col], L.RowH[row]);
        }

        public HitTestInfo HitTest() { Point p = PointToClient(MousePosition); return HitTest(p.X, p.Y); }

        public HitTestInfo HitTest(int x, int y)
        {
            var L = ComputeLayout();
            int row = -1, col = -1;
            if (L.View.Contains(x, y))
            {
                int ly = y - L.View.Y, lx = x - L.View.X;
                for (int r = 0; r < _rows.Count; r++)
                {
                    if (L.RowH[r] == 0) continue;
                    int top = r < _rows.Fixed ? L.RowTop[r] : L.RowTop[r] - _scrollY;
                    if (r >= _rows.Fixed && top + L.RowH[r] <= L.FixedH) continue;
                    if (ly >= top && ly < top + L.RowH[r]) { row = r; break; }
                }
                for (int c = 0; c < _cols.Count; c++)
                {
                    if (L.ColW[c] == 0) continue;
                    int left = c < _cols.Fixed ? L.ColLeft[c] : L.ColLeft[c] - _scrollX;
                    if (c >= _cols.Fixed && left + L.ColW[c] <= L.FixedW) continue;
                    if (lx >= left && lx < left + L.ColW[c]) { col = c; break; }
                }
            }
            var type = HitTestTypeEnum.None;
            if (row >= 0 && col >= 0)
            {
                Rectangle rc = CellRect(L, row, col);
                type = row < _rows.Fixed ? HitTestTypeEnum.ColumnHeader : col < _cols.Fixed ? HitTestTypeEnum.RowHeader : HitTestTypeEnum.Cell;
                if (row < _rows.Fixed && x >= rc.Right - 3 && AllowResizing != AllowResizingEnum.None && _cols[col].AllowResizing)
                    type = HitTestTypeEnum.ColumnResize;
                else if (row >= _rows.Fixed)
                {
                    int cx = rc.X + _styles.Normal.Margins.Left;
                    Row rw = _rows[row];
                    if (rw.IsNode && col == _tree.Column)
                    {
                        int symLeft = rc.X + rw._level * _tree.Indent;
                        if (x >= symLeft && x < symLeft + _tree.Indent && new Node(rw).Children > 0) type = HitTestTypeEnum.TreeButton;
                        cx = symLeft + _tree.Indent;
                    }
                    if (type == HitTestTypeEnum.Cell && GetCellCheck(row, col) != CheckEnum.None && x >= cx && x < cx + 15)
                        type = HitTestTypeEnum.Checkbox;
                }
            }
            return new HitTestInfo(row, col, type);
        }
        #endregion

        #region painting
        protected override void OnPaint(PaintEventArgs e)
        {
            if (!_redraw) return;
            Graphics g = e.Graphics;
            var L = ComputeLayout();
            using (var b = new SolidBrush(_styles.EmptyArea.BackColor)) g.FillRectangle(b, ClientRectangle);
            // scrollable cells first, then the fixed ones over them
            DrawRegion(g, L, _rows.Fixed, _rows.Count, _cols.Fixed, _cols.Count,
                Rectangle.FromLTRB(L.View.X + L.FixedW, L.View.Y + L.FixedH, L.View.Right, L.View.Bottom));
            DrawRegion(g, L, 0, _rows.Fixed, _cols.Fixed, _cols.Count, Rectangle.FromLTRB(L.View.X + L.FixedW, L.View.Y, L.View.Right, L.View.Y + L.FixedH));
            DrawRegion(g, L, _rows.Fixed, _rows.Count, 0, _cols.Fixed, Rectangle.FromLTRB(L.View.X, L.View.Y + L.FixedH, L.View.X + L.FixedW, L.View.Bottom));
            DrawRegion(g, L, 0, _rows.Fixed, 0, _cols.Fixed, Rectangle.FromLTRB(L.View.X, L.View.Y, L.View.X + L.FixedW, L.View.Y + L.FixedH));
            if (_focusRect != FocusRectEnum.None && Focused && _row >= 0 && _col >= 0 && L.RowH[_row] > 0)
            {
                Rectangle rc = CellRect(L, _row, _col);
                if (_selMode == SelectionModeEnum.Row || _selMode == SelectionModeEnum.RowRange || _selMode == SelectionModeEnum.ListBox)
                    rc = Rectangle.FromLTRB(L.View.X + L.FixedW, rc.Top, Math.Min(L.View.Right, L.View.X + L.TotalW - _scrollX), rc.Bottom);
                rc.Intersect(L.View);
                if (rc.Width > 2 && rc.Height > 2) ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(rc, -1, -1));
            }
            switch (_borderStyle)
            {
                case BaseBorder.FixedSingle: ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.WindowFrame, ButtonBorderStyle.Solid); break;
                case BaseBorder.None: break;
                default: ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken); break;
            }
            base.OnPaint(e);
        }

        private void DrawRegion(Graphics g, Layout L, int r0, int r1, int c0, int c1, Rectangle clip)
        {
            if (clip.Width <= 0 || clip.Height <= 0) return;
            var state = g.Save();
            g.SetClip(clip);
            for (int r = r0; r < r1; r++)
            {
                if (L.RowH[r] == 0) continue;
                for (int c = c0; c < c1; c++)
                {
                    if (L.ColW[c] == 0) continue;
                    Rectangle rc = CellRect(L, r, c);
                    if (!rc.IntersectsWith(clip)) continue;
                    DrawCellAt(g, r, c, rc);
                }
            }
            g.Restore(state);
        }

        private void DrawCellAt(Graphics g, int r, int c, Rectangle rc)
        {
            CellStyle style = GetCellStyleResolved(r, c);
            if (IsSelected(r, c))
            {
                var hl = new CellStyle(null, null, style); // not owned: setting it repaints nothing
                hl.BackColor = _styles.Highlight.BackColor; hl.ForeColor = _styles.Highlight.ForeColor;
                style = hl;
            }
            string text = GetDataDisplay(r, c);
            Image img = GetCellImage(r, c);
            if (_drawMode == DrawModeEnum.OwnerDraw)
            {
                var e = new OwnerDrawCellEventArgs(this, g, r, c, style, rc, text, img);
                OnOwnerDrawCell(e);
                if (e.Handled) return;
                style = e.Style; text = e.Text; img = e.Image;
            }
            RenderCell(g, r, c, rc, style, text, img, DrawCellFlags.All);
        }

        /// <summary>Draws a cell: background, tree glyphs, check box, image, text and grid lines.</summary>
        internal void RenderCell(Graphics g, int r, int c, Rectangle rc, CellStyle style, string text, Image img, DrawCellFlags flags)
        {
            style = style ?? _styles.Normal;
            if ((flags & DrawCellFlags.Background) != 0)
                using (var b = new SolidBrush(style.BackColor)) g.FillRectangle(b, rc);
            if ((flags & DrawCellFlags.Content) != 0)
            {
                Padding m = style.Margins;
                var content = Rectangle.FromLTRB(rc.Left + m.Left, rc.Top + m.Top, rc.Right - m.Right, rc.Bottom - m.Bottom);
                Row row = _rows[r];
                if (row.IsNode && c == _tree.Column && r >= _rows.Fixed)
                {
                    int symLeft = rc.Left + row._level * _tree.Indent;
                    DrawTreeGlyph(g, row, new Rectangle(symLeft, rc.Top, _tree.Indent, rc.Height));
                    content = Rectangle.FromLTRB(symLeft + _tree.Indent, content.Top, content.Right, content.Bottom);
                }
                CheckEnum chk = GetCellCheck(r, c);
                if (chk != CheckEnum.None)
                {
                    var box = new Rectangle(content.Left, rc.Top + (rc.Height - 13) / 2, 13, 13);
                    if (chk == CheckEnum.Grayed || chk == CheckEnum.TSGrayed) ControlPaint.DrawMixedCheckBox(g, box, ButtonState.Checked);
                    else ControlPaint.DrawCheckBox(g, box, chk == CheckEnum.Checked || chk == CheckEnum.TSChecked ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
                    content = Rectangle.FromLTRB(content.Left + 16, content.Top, content.Right, content.Bottom);
                }
                if (img != null)
                {
                    if (style.Display == DisplayEnum.Stack)
                    {
                        Rectangle ir = Align(content, img.Size, style.ImageAlign, false);
                        g.DrawImage(img, ir);
                    }
                    else
                    {
                        Rectangle ir = Align(content, img.Size, TextAlignEnum.LeftCenter, false);
                        g.DrawImage(img, ir);
                        content = Rectangle.FromLTRB(ir.Right + 2, content.Top, content.Right, content.Bottom);
                    }
                }
                if (!string.IsNullOrEmpty(text) && content.Width > 0)
                {
                    object v = r >= _rows.Fixed ? GetData(r, c) : null;
                    using (var sf = MakeFormat(style.TextAlign, style.WordWrap, IsNumber(v)))
                    using (var b = new SolidBrush(style.ForeColor))
                        g.DrawString(text, style.Font, b, content, sf);
                }
                if (r < _rows.Fixed && c == _sortCol && ShowSort && r == _rows.Fixed - 1)
                {
                    int cx = rc.Right - 10, cy = rc.Top + rc.Height / 2;
                    Point[] tri = _sortOrder == SortFlags.Descending
                        ? new[] { new Point(cx - 4, cy - 2), new Point(cx + 4, cy - 2), new Point(cx, cy + 2) }
                        : new[] { new Point(cx - 4, cy + 2), new Point(cx + 4, cy + 2), new Point(cx, cy - 2) };
                    using (var b = new SolidBrush(SystemColors.ControlDark)) g.FillPolygon(b, tri);
                }
            }
            if ((flags & DrawCellFlags.Border) != 0)
            {
                CellBorder bd = style.Border;
                if (bd.Style != BorderStyleEnum.None && bd.Width > 0)
                    using (var p = new Pen(bd.Color, bd.Width))
                    {
                        if (bd.Direction != BorderDirEnum.Horizontal) g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1);
                        if (bd.Direction != BorderDirEnum.Vertical) g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1);
                    }
            }
        }

        private void DrawTreeGlyph(Graphics g, Row row, Rectangle sym)
        {
            var node = row.Node;
            int indent = _tree.Indent, left = sym.Left - row._level * indent, cy = sym.Top + sym.Height / 2;
            Func<int, int> lineX = lvl => left + Math.Max(0, lvl - 1) * indent + indent / 2;
            int cx = sym.Left + indent / 2;
            if ((_tree.Style & TreeStyleFlags.Lines) != 0)
                using (var p = new Pen(_tree.LineColor) { DashStyle = System.Drawing.Drawing2D.DashStyle.Dot })
                {
                    int lx = lineX(row._level);
                    g.DrawLine(p, lx, cy, sym.Right, cy);
                    if (node.GetNode(NodeTypeEnum.PreviousSibling) != null || node.Parent != null) g.DrawLine(p, lx, sym.Top, lx, cy);
                    if (node.GetNode(NodeTypeEnum.NextSibling) != null) g.DrawLine(p, lx, cy, lx, sym.Bottom);
                    for (Node a = node.Parent; a != null; a = a.Parent)
                        if (a.GetNode(NodeTypeEnum.NextSibling) != null) g.DrawLine(p, lineX(a.Level), sym.Top, lineX(a.Level), sym.Bottom);
                }
            if ((_tree.Style & TreeStyleFlags.Symbols) != 0 && node.Children > 0)
            {
                var box = new Rectangle(cx - 4, cy - 4, 8, 8);
                g.FillRectangle(SystemBrushes.Window, box);
                g.DrawRectangle(SystemPens.ControlDark, box);
                g.DrawLine(SystemPens.ControlText, cx - 2, cy, cx + 2, cy);
                if (node.Collapsed) g.DrawLine(SystemPens.ControlText, cx, cy - 2, cx, cy + 2);
            }
        }

        private static bool IsNumber(object v)
        {
            return v is int || v is long || v is short || v is decimal || v is double || v is float || v is byte;
        }

        private static StringFormat MakeFormat(TextAlignEnum align, bool wrap, bool number)
        {
            var sf = new StringFormat();
            if (!wrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
            sf.Trimming = StringTrimming.EllipsisCharacter;
            string n = align.ToString();
            sf.Alignment = n.StartsWith("Left") ? StringAlignment.Near : n.StartsWith("Right") ? StringAlignment.Far
                : n.StartsWith("Center") ? StringAlignment.Center : (number ? StringAlignment.Far : StringAlignment.Near);
            sf.LineAlignment = n.EndsWith("Top") ? StringAlignment.Near : n.EndsWith("Bottom") ? StringAlignment.Far : StringAlignment.Center;
            return sf;
        }

        private static Rectangle Align(Rectangle area, Size size, TextAlignEnum align, bool number)
        {
            string n = align.ToString();
            int x = n.StartsWith("Right") ? area.Right - size.Width : n.StartsWith("Center") ? area.Left + (area.Width - size.Width) / 2 : area.Left;
            int y = n.EndsWith("Top") ? area.Top : n.EndsWith("Bottom") ? area.Bottom - size.Height : area.Top + (area.Height - size.Height) / 2;
            return new Rectangle(x, y, size.Width, size.Height);
        }
        #endregion

        #region sizing
        /// <summary>Sets each row's height to fit its content (text, images, wrapped text).</summary>
        public void AutoSizeRows()
        {
            for (int r = 0; r < _rows.Count; r++) AutoSizeRow(r);
        }

        private void AutoSizeRow(int row)
        {
            var L = ComputeLayout();
            int h = 0;
            using (var bmp = new Bitmap(1, 1))
            using (Graphics g = Graphics.FromImage(bmp)) // measuring draws nothing on screen
                for (int c = 0; c < _cols.Count; c++)
                {
                    if (L.ColW[c] == 0) continue;
                    h = Math.Max(h, MeasureCell(g, row, c, L.ColW[c]).Height);
                }
            _rows[row].Height = Math.Max(h, _rows.DefaultSize);
        }

        public void AutoSizeCol(int col) { AutoSizeCol(col, 0); }

        private void AutoSizeCol(int col, int extra)
        {
            int w = 0;
            using (var bmp = new Bitmap(1, 1))
            using (Graphics g = Graphics.FromImage(bmp)) // measuring draws nothing on screen
                for (int r = 0; r < _rows.Count; r++)
                    if (_rows[r].Visible) w = Math.Max(w, MeasureCell(g, r, col, 0).Width);
            _cols[col].Width = w + extra;
        }

        /// <summary>Sizes every visible column to its content plus extraSpace pixels.</summary>
        public void AutoSizeCols(int extraSpace)
        {
            for (int c = 0; c < _cols.Count; c++) if (_cols[c].Visible) AutoSizeCol(c, extraSpace);
        }

        /// <summary>Size a cell needs; width 0 measures unwrapped text.</summary>
        private Size MeasureCell(Graphics g, int r, int c, int width)
        {
            CellStyle style = GetCellStyleResolved(r, c);
            string text = GetDataDisplay(r, c);
            Image img = GetCellImage(r, c);
            if (_drawMode == DrawModeEnum.OwnerDraw && r >= _rows.Fixed)
            {
                var e = new OwnerDrawCellEventArgs(this, g, r, c, style, new Rectangle(0, 0, width, _rows.DefaultSize), text, img) { Measuring = true };
                OnOwnerDrawCell(e);
                text = e.Text; img = e.Image; style = e.Style ?? style;
            }
            Padding m = style.Margins;
            int extraW = m.Horizontal + 2;
            Row row = _rows[r];
            if (row.IsNode && c == _tree.Column) extraW += (row._level + 1) * _tree.Indent;
            if (GetCellCheck(r, c) != CheckEnum.None) extraW += 16;
            bool stack = style.Display == DisplayEnum.Stack;
            if (img != null && !stack) extraW += img.Width + 2;
            SizeF ts = SizeF.Empty;
            if (!string.IsNullOrEmpty(text))
                ts = style.WordWrap && width > extraW ? g.MeasureString(text, style.Font, width - extraW) : g.MeasureString(text, style.Font);
            int textH = (int)Math.Ceiling(ts.Height), textW = (int)Math.Ceiling(ts.Width);
            int imgH = img != null ? img.Height : 0, imgW = img != null ? img.Width : 0;
            int h = (stack ? textH + imgH : Math.Max(textH, imgH)) + m.Vertical + 2;
            int w = (stack ? Math.Max(textW, imgW) : textW) + extraW;
            return new Size(w, h);
        }
        #endregion

        #region sorting
        /// <summary>Sorts the data rows by a column: a bound grid sorts its DataView.</summary>
        private void Sort(SortFlags order, int col)
        {
            if (col < 0 || col >= _cols.Count) return;
            _sortCol = col; _sortOrder = order;
            Column c = _cols[col];
            if (_view != null && c._dataIndex >= 0)
            {
                _view.Sort = "[" + _view.Table.Columns[c._dataIndex].ColumnName + "]" + (order == SortFlags.Descending ? " DESC" : " ASC");
            }
            else
            {
                var data = _rows._list.GetRange(_rows.Fixed, _rows.Count - _rows.Fixed);
                var keyed = new List<KeyValuePair<object, Row>>();
                foreach (Row r in data) keyed.Add(new KeyValuePair<object, Row>(GetData(r.Index, col), r));
                var sorted = new List<KeyValuePair<object, Row>>(keyed);
                MergeSort(sorted, (a, b) => CompareValues(a.Key, b.Key) * (order == SortFlags.Descending ? -1 : 1));
                _rows._list.RemoveRange(_rows.Fixed, data.Count);
                foreach (var kv in sorted) _rows._list.Add(kv.Value);
                _rows.Renumber();
            }
            Repaint();
            OnAfterSort(new SortColEventArgs(col, order));
        }

        private static void MergeSort<T>(List<T> list, Comparison<T> cmp)
        {
            // stable insertion sort: the lists are small
            for (int i = 1; i < list.Count; i++)
            {
                T item = list[i]; int j = i - 1;
                while (j >= 0 && cmp(list[j], item) > 0) { list[j + 1] = list[j]; j--; }
                list[j + 1] = item;
            }
        }

        private static int CompareValues(object a, object b)
        {
            bool na = a == null || a == DBNull.Value, nb = b == null || b == DBNull.Value;
            if (na || nb) return na == nb ? 0 : na ? -1 : 1;
            if (a.GetType() == b.GetType() && a is IComparable) return ((IComparable)a).CompareTo(b);
            return string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCultureIgnoreCase);
        }
        #endregion

        #region mouse and keys
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (!Focused && CanFocus) Focus();
            EndEdit(true);
            var b = new BeforeMouseDownEventArgs(e.Button, e.Clicks, e.X, e.Y, e.Delta);
            OnBeforeMouseDown(b);
            base.OnMouseDown(e);
            if (b.Cancel || e.Button != MouseButtons.Left) return;
            HitTestInfo hit = HitTest(e.X, e.Y);
            switch (hit.Type)
            {
                case HitTestTypeEnum.ColumnResize:
                    _resizeCol = hit.Column; _resizeStartX = e.X; _resizeStartWidth = ComputeLayout().ColW[hit.Column];
                    return;
                case HitTestTypeEnum.TreeButton:
                    {
                        Node n = _rows[hit.Row].Node;
                        n.Collapsed = !n.Collapsed;
                        if (_row > hit.Row && !IsRowShown(_rows[Math.Max(_row, 0)])) Select(hit.Row, _col < 0 ? hit.Column : _col, true);
                        return;
                    }
                case HitTestTypeEnum.ColumnHeader:
                    if (AllowSorting != AllowSortingEnum.None && _cols[hit.Column].AllowSorting)
                        Sort(_sortCol == hit.Column && _sortOrder == SortFlags.Ascending ? SortFlags.Descending : SortFlags.Ascending, hit.Column);
                    return;
                case HitTestTypeEnum.Checkbox:
                    Select(hit.Row, hit.Column, true);
                    ToggleCheck(hit.Row, hit.Column);
                    return;
                case HitTestTypeEnum.Cell:
                case HitTestTypeEnum.RowHeader:
                    {
                        int col = hit.Column < _cols.Fixed ? Math.Max(FirstScrollableCol(), 0) : hit.Column;
                        if ((ModifierKeys & Keys.Shift) != 0 && _row >= 0 && RangeMode) SetSelection(_row, _col, hit.Row, col);
                        else Select(hit.Row, col, true);
                        _mouseSelecting = RangeMode;
                        return;
                    }
            }
        }

        private bool RangeMode
        {
            get { return _selMode != SelectionModeEnum.Cell && _selMode != SelectionModeEnum.Row && _selMode != SelectionModeEnum.Column; }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (_resizeCol >= 0)
            {
                _cols[_resizeCol].Width = Math.Max(4, _resizeStartWidth + e.X - _resizeStartX);
                return;
            }
            if (_mouseSelecting && e.Button == MouseButtons.Left)
            {
                HitTestInfo hit = HitTest(e.X, e.Y);
                if (hit.Row >= _rows.Fixed && hit.Column >= 0) SetSelection(_row, _col, hit.Row, hit.Column);
                return;
            }
            Cursor = e.Button == MouseButtons.None && HitTest(e.X, e.Y).Type == HitTestTypeEnum.ColumnResize ? Cursors.VSplit : Cursors.Default;
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            _resizeCol = -1; _mouseSelecting = false;
            base.OnMouseUp(e);
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            Point p = PointToClient(MousePosition);
            HitTestInfo hit = HitTest(p.X, p.Y);
            if (hit.Type == HitTestTypeEnum.Cell && hit.Row == _row && hit.Column == _col) StartEdit(null);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            _scrollY -= Math.Sign(e.Delta) * 3 * _rows.DefaultSize;
            UpdateScrollBars(); Invalidate();
        }

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        protected override bool IsInputKey(Keys keyData)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right: case Keys.PageUp: case Keys.PageDown:
                case Keys.Home: case Keys.End: case Keys.Enter: case Keys.Space: case Keys.F2:
                    return true;
            }
            return base.IsInputKey(keyData);
        }

        private int NextShownRow(int from, int step, int count)
        {
            var L = ComputeLayout();
            int r = from < 0 ? (step > 0 ? _rows.Fixed - 1 : _rows.Count) : from, found = from;
            while (count > 0)
            {
                r += step;
                if (r < _rows.Fixed || r >= _rows.Count) break;
                if (L.RowH[r] > 0) { found = r; count--; }
            }
            return found;
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            int pageRows = Math.Max(1, BottomRow - TopRow);
            bool shift = e.Shift && RangeMode;
            int target = -2;
            switch (e.KeyCode)
            {
                case Keys.Up: target = NextShownRow(shift ? _rowSel : _row, -1, 1); break;
                case Keys.Down: target = NextShownRow(shift ? _rowSel : _row, 1, 1); break;
                case Keys.PageUp: target = NextShownRow(_row, -1, pageRows); break;
                case Keys.PageDown: target = NextShownRow(_row, 1, pageRows); break;
                case Keys.Home: if (e.Control) target = NextShownRow(-1, 1, 1); else Select(_row, FirstScrollableCol(), true); break;
                case Keys.End: if (e.Control) target = NextShownRow(-1, -1, 1); else Select(_row, _cols.Count - 1, true); break;
                case Keys.Left:
                case Keys.Right:
                    {
                        bool right = e.KeyCode == Keys.Right;
                        Row cur = _row >= 0 ? _rows[_row] : null;
                        if (cur != null && cur.IsNode && _tree.Column >= 0 && (_col == _tree.Column || _selMode == SelectionModeEnum.Row))
                        {
                            Node n = cur.Node;
                            if (right && n.Collapsed && n.Children > 0) { n.Collapsed = false; break; }
                            if (!right && !n.Collapsed && n.Children > 0) { n.Collapsed = true; break; }
                            if (!right && n.Parent != null) { Select(n.Parent.Row.Index, _col, true); break; }
                        }
                        int c = _col;
                        do { c += right ? 1 : -1; } while (c >= _cols.Fixed && c < _cols.Count && !_cols[c].Visible);
                        if (c >= _cols.Fixed && c < _cols.Count) Select(_row, c, true);
                        break;
                    }
                case Keys.Space:
                    if (_row >= 0 && _col >= 0 && GetCellCheck(_row, _col) != CheckEnum.None) { ToggleCheck(_row, _col); e.Handled = true; }
                    break;
                case Keys.F2: StartEdit(null); break;
                case Keys.Enter:
                    if (KeyActionEnter == KeyActionEnum.MoveDown) target = NextShownRow(_row, 1, 1);
                    break;
            }
            if (target >= _rows.Fixed)
            {
                if (shift) { SetSelection(_row, _col, target, _colSel); ShowCell(target, Math.Max(_col, 0)); }
                else Select(target, _col < 0 ? FirstScrollableCol() : _col, true);
                e.Handled = true;
            }
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || char.IsControl(e.KeyChar) || _row < 0 || _col < 0) return;
            if (e.KeyChar == ' ' && GetCellCheck(_row, _col) != CheckEnum.None) return;
            if (CanEdit(_row, _col)) { StartEdit(e.KeyChar.ToString()); e.Handled = true; return; }
            if ((EditOptions & EditFlags.AutoSearch) != 0)
            {
                _search = (DateTime.Now - _searchTime).TotalSeconds > 1 ? e.KeyChar.ToString() : _search + e.KeyChar;
                _searchTime = DateTime.Now;
                for (int r = _rows.Fixed; r < _rows.Count; r++)
                    if (GetDataDisplay(r, _col).StartsWith(_search, StringComparison.CurrentCultureIgnoreCase) && IsRowShown(_rows[r]))
                    { Select(r, _col, true); break; }
                e.Handled = true;
            }
        }

        private void ToggleCheck(int row, int col)
        {
            if (!AllowEditing || !_cols[col].AllowEditing) return;
            CheckEnum cur = GetCellCheck(row, col);
            SetCellCheck(row, col, cur == CheckEnum.Checked || cur == CheckEnum.TSChecked ? CheckEnum.Unchecked : CheckEnum.Checked);
            OnCellChecked(new RowColEventArgs(row, col));
        }
        #endregion

        #region editing
        private bool CanEdit(int row, int col)
        {
            return AllowEditing && row >= _rows.Fixed && col >= _cols.Fixed && _cols[col].AllowEditing && GetCellCheck(row, col) == CheckEnum.None;
        }

        /// <summary>Opens a text box over the cursor cell; Enter or leaving it keeps the text, Escape drops it.</summary>
        private bool StartEdit(string initial)
        {
            if (_row < 0 || _col < 0 || !CanEdit(_row, _col)) return false;
            ShowCell(_row, _col);
            if (_editor == null)
            {
                _editor = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, Visible = false };
                _editor.KeyDown += (s, e) =>
                {
                    if (e.KeyCode == Keys.Enter) { EndEdit(true); Focus(); e.Handled = true; }
                    else if (e.KeyCode == Keys.Escape) { EndEdit(false); Focus(); e.Handled = true; }
                };
                _editor.LostFocus += (s, e) => EndEdit(true);
                Controls.Add(_editor);
            }
            _editRow = _row; _editCol = _col;
            Rectangle rc = GetCellRect(_row, _col);
            _editor.Bounds = rc;
            _editor.Font = GetCellStyleResolved(_row, _col).Font;
            _editor.Text = initial ?? GetDataDisplay(_row, _col);
            _editor.Visible = true;
            _editor.Focus();
            _editor.SelectionStart = _editor.TextLength;
            return true;
        }

        private void EndEdit(bool keep)
        {
            if (_editor == null || !_editor.Visible) return;
            _editor.Visible = false;
            if (!keep || _editRow >= _rows.Count || _editCol >= _cols.Count) return;
            try { SetData(_editRow, _editCol, _editor.Text); }
            catch (Exception) { /* text that does not fit the column's type keeps the old value */ }
        }
        #endregion

        #region ISupportInitialize
        public void BeginInit() { _initializing = true; }

        public void EndInit() { _initializing = false; LayoutChanged(); }
        #endregion
    }
}
