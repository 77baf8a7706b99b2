// Stand-in for ComponentOne C1Sizer (C1.Win.C1Sizer.C1Sizer), written from the designer code of DorraNex.Commercial.Controls,
// DorraNex.Common.Controls, DorraNex.Commercial.Desktop and DorraNex.Commercial.Printing: a panel whose GridDefinition ("size%:flag:fixed;...<tab>size%:flag:fixed;...",
// rows then columns) splits it into bands. Each child keeps the cells it covered when the form was
// built; on resize fixed bands keep their pixels, the others share the change, and the children
// follow their cells. Splitters between bands can be dragged when SplitterWidth > 0.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1Sizer
{
    public class C1Sizer : Panel, ISupportInitialize
    {
        private class Band { public double Percent; public bool Fixed; public int Start, Size, BaseSize; }
        private struct Span { public int R0, R1, C0, C1; }

        private List<Band> _rows = new List<Band>(), _cols = new List<Band>();
        private readonly Dictionary<Control, Span> _spans = new Dictionary<Control, Span>();
        private string _gridDefinition = "";
        private int _borderWidth = 4, _splitterWidth = 4;
        private bool _initializing, _mapped;
        private Size _baseSize;
        private List<Band> _dragBands; private int _dragIndex = -1, _dragStart;

        public C1Sizer() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }

        public int BorderWidth { get { return _borderWidth; } set { _borderWidth = Math.Max(0, value); Remap(); } }
        public int SplitterWidth { get { return _splitterWidth; } set { _splitterWidth = Math.Max(0, value); Remap(); } }

        public string GridDefinition
        {
            get { return _gridDefinition; }
            set
            {
                _gridDefinition = value ?? "";
                string[] parts = _gridDefinition.Split('\t');
                _rows = ParseBands(parts[0]);
                _cols = ParseBands(parts.Length > 1 ? parts[1] : "");
                Remap();
            }
        }

        private static List<Band> ParseBands(string text)
        {
            var list = new List<Band>();
            foreach (string b in text.Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries))
            {
                string[] f = b.Split(':');
                double pct;
                if (!double.TryParse(f[0], NumberStyles.Float, CultureInfo.InvariantCulture, out pct)) continue;
                list.Add(new Band { Percent = pct, Fixed = f.Length > 2 && string.Equals(f[2], "True", StringComparison.OrdinalIgnoreCase) });
            }
            return list;
        }

        public void BeginInit() { _initializing = true; }

        public void EndInit() { _initializing = false; Remap(); }

        /// <summary>Sizes the bands for the current size and records which cells each child covers.</summary>
        private void Remap()
        {
            if (_initializing || _rows.Count == 0 && _cols.Count == 0) return;
            _baseSize = ClientSize;
            SizeBands(_rows, _baseSize.Height); SizeBands(_cols, _baseSize.Width);
            _spans.Clear();
            foreach (Control c in Controls) _spans[c] = SpanOf(c.Bounds);
            _mapped = true;
            PerformLayout();
        }

        private void SizeBands(List<Band> bands, int total)
        {
            foreach (Band b in bands) b.BaseSize = b.Size = (int)Math.Round(b.Percent * total / 100.0);
            Position(bands);
        }

        private void Position(List<Band> bands)
        {
            int pos = _borderWidth;
            foreach (Band b in bands) { b.Start = pos; pos += b.Size + _splitterWidth; }
        }

        private Span SpanOf(Rectangle r)
        {
            return new Span
            {
                R0 = Nearest(_rows, r.Top, true), R1 = Math.Max(Nearest(_rows, r.Top, true), Nearest(_rows, r.Bottom, false)),
                C0 = Nearest(_cols, r.Left, true), C1 = Math.Max(Nearest(_cols, r.Left, true), Nearest(_cols, r.Right, false))
            };
        }

        private static int Nearest(List<Band> bands, int edge, bool start)
        {
            int best = 0, dist = int.MaxValue;
            for (int i = 0; i < bands.Count; i++)
            {
                int d = Math.Abs((start ? bands[i].Start : bands[i].Start + bands[i].Size) - edge);
                if (d < dist) { dist = d; best = i; }
            }
            return best;
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (_mapped && !_initializing) _spans[e.Control] = SpanOf(e.Control.Bounds);
        }

        protected override void OnControlRemoved(ControlEventArgs e) { base.OnControlRemoved(e); _spans.Remove(e.Control); }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            if (!_mapped || _initializing || _rows.Count == 0 || _cols.Count == 0) return;
            Resize(_rows, ClientSize.Height - _baseSize.Height);
            Resize(_cols, ClientSize.Width - _baseSize.Width);
            foreach (var kv in _spans)
            {
                Span s = kv.Value;
                if (s.R1 >= _rows.Count || s.C1 >= _cols.Count) continue;
                int x = _cols[s.C0].Start, y = _rows[s.R0].Start;
                kv.Key.SetBounds(x, y, _cols[s.C1].Start + _cols[s.C1].Size - x, _rows[s.R1].Start + _rows[s.R1].Size - y);
            }
        }

        /// <summary>Shares a change of size among the bands that are not fixed, by their percentages.</summary>
        private void Resize(List<Band> bands, int delta)
        {
            double flex = 0;
            foreach (Band b in bands) if (!b.Fixed) flex += b.Percent;
            foreach (Band b in bands)
                b.Size = b.Fixed || flex <= 0 ? b.BaseSize : Math.Max(0, b.BaseSize + (int)Math.Round(delta * b.Percent / flex));
            Position(bands);
        }

        private int SplitterAt(List<Band> bands, int pos)
        {
            if (_splitterWidth <= 0) return -1;
            for (int i = 0; i < bands.Count - 1; i++)
            {
                int s = bands[i].Start + bands[i].Size;
                if (pos >= s && pos < s + _splitterWidth && !bands[i].Fixed && !bands[i + 1].Fixed) return i;
            }
            return -1;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (_dragIndex >= 0)
            {
                bool rows = _dragBands == _rows;
                int d = (rows ? e.Y : e.X) - _dragStart;
                Band a = _dragBands[_dragIndex], b = _dragBands[_dragIndex + 1];
                d = Math.Max(-a.BaseSize, Math.Min(b.BaseSize, d));
                if (d != 0)
                {
                    a.BaseSize += d; b.BaseSize -= d; _dragStart += d;
                    double total = a.Percent + b.Percent;
                    a.Percent = total * a.BaseSize / Math.Max(1, a.BaseSize + b.BaseSize); b.Percent = total - a.Percent;
                    PerformLayout(); Invalidate();
                }
                return;
            }
            Cursor = SplitterAt(_rows, e.Y) >= 0 ? Cursors.HSplit : SplitterAt(_cols, e.X) >= 0 ? Cursors.VSplit : Cursors.Default;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left) return;
            int i = SplitterAt(_rows, e.Y);
            if (i >= 0) { _dragBands = _rows; _dragIndex = i; _dragStart = e.Y; return; }
            i = SplitterAt(_cols, e.X);
            if (i >= 0) { _dragBands = _cols; _dragIndex = i; _dragStart = e.X; }
        }

        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); _dragIndex = -1; }
    }
}
