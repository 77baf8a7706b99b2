// Stand-in for DataDynamics ActiveReports 3: the layout run behind ActiveReport3.Run(). It binds
// the fields to the data, fires the report and section events in order, breaks groups on their
// DataField, sums summary text boxes, grows text (CanGrow), and places the sections on pages with
// page headers and footers, splitting tall sections across pages. Sub-reports are laid out as one
// continuous band inside their control.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using DataDynamics.ActiveReports.DataBinding;
using DataDynamics.ActiveReports.Document;
using ARDocument = DataDynamics.ActiveReports.Document.Document;

namespace DataDynamics.ActiveReports
{
    internal sealed class ReportEngine
    {
        private const float Eps = 0.001f;
        private readonly ActiveReport3 _r;
        private bool _continuous;
        private readonly List<PageItem> _band = new List<PageItem>();

        private PageHeader _ph; private PageFooter _pf; private ReportHeader _rh; private ReportFooter _rf;
        private Detail _detail;
        private readonly List<GroupHeader> _gh = new List<GroupHeader>();
        private readonly List<GroupFooter> _gf = new List<GroupFooter>();
        private readonly List<TextBox> _summaries = new List<TextBox>();
        private readonly Dictionary<TextBox, double> _sums = new Dictionary<TextBox, double>();
        private readonly Dictionary<TextBox, GroupFooter> _summaryFooter = new Dictionary<TextBox, GroupFooter>();

        private ARDocument _doc;
        private Page _page;
        private float _y, _top, _bottom, _left, _paperW, _paperH;
        private bool _breakPending;
        private int _col; private float _rowTop, _rowHeight;
        private int _activeGroups;

        public ReportEngine(ActiveReport3 report) { _r = report; }

        /// <summary>The normal run: pages into the report's Document.</summary>
        public void RunPaged()
        {
            _continuous = false;
            _doc = _r.Document;
            Execute();
        }

        /// <summary>A sub-report run: the body as one band of items from y = 0; returns its height.</summary>
        public float RunContinuous(List<PageItem> items)
        {
            _continuous = true;
            _r.SetDocument(new ARDocument { Name = _r.Name });
            _doc = _r.Document;
            _page = new Page();
            _r.CurrentPage = _page;
            _r.PageNumber = 1;
            _top = 0; _y = 0; _left = 0; _bottom = float.MaxValue;
            Execute();
            items.AddRange(_band);
            return _y;
        }

        private void Execute()
        {
            _r.RaiseReportStart();
            Classify();
            DataBinder binder = new DataBinder(_r.DataSource, _r.DataMember);
            foreach (string c in binder.Columns) _r.Fields.Add(c);
            _r.RaiseDataInitialize();

            PageSettings ps = _r.PageSettings;
            bool landscape = ps.Orientation == PageOrientation.Landscape;
            _paperW = landscape ? ps.PaperHeight : ps.PaperWidth;
            _paperH = landscape ? ps.PaperWidth : ps.PaperHeight;
            if (!_continuous) StartPage();

            if (_rh != null) PrintSection(_rh);

            int count = 0;
            object[] prev = null;
            Dictionary<string, object> prevFields = null;
            bool bound = _r.DataSource != null;
            for (int row = 0; ; row++)
            {
                if (bound)
                {
                    if (row >= binder.Count) { _r.RaiseFetchData(true); break; }
                    foreach (string c in binder.Columns) _r.Fields[c].Value = binder.GetValue(row, c);
                    _r.RaiseFetchData(false);
                    if (_detail != null) Bind(_detail);
                }
                else if (_r.HasFetchDataHandler)
                {
                    if (_r.RaiseFetchData(true)) break;
                }
                else if (row > 0) break;

                count++;
                object[] values = GroupValues();
                int level = 0;
                if (prev != null)
                {
                    level = -1;
                    for (int i = 0; i < values.Length; i++)
                        if (!Equals(values[i], prev[i])) { level = i; break; }
                }
                if (prev != null && level >= 0)
                {
                    Dictionary<string, object> current = Snapshot();
                    Restore(prevFields);
                    PrintFooters(level);
                    Restore(current);
                }
                if (level >= 0) PrintHeaders(level);
                Accumulate();
                if (_detail != null) PrintSection(_detail);
                prev = values;
                prevFields = Snapshot();
            }

            if (count == 0)
            {
                _r.RaiseNoData();
                PrintHeaders(0);
                PrintFooters(0);
            }
            else PrintFooters(0);
            FlushColumns();
            if (_rf != null) PrintSection(_rf);
            if (!_continuous) EndPage();
            _r.RaiseReportEnd();
        }

        private void Classify()
        {
            _gh.Clear(); _gf.Clear(); _summaries.Clear(); _summaryFooter.Clear();
            _ph = null; _pf = null; _rh = null; _rf = null; _detail = null;
            foreach (Section s in _r.Sections)
            {
                if (s is PageHeader) _ph = (PageHeader)s;
                else if (s is PageFooter) _pf = (PageFooter)s;
                else if (s is ReportHeader) _rh = (ReportHeader)s;
                else if (s is ReportFooter) _rf = (ReportFooter)s;
                else if (s is GroupHeader) _gh.Add((GroupHeader)s);
                else if (s is GroupFooter) _gf.Insert(0, (GroupFooter)s);
                else if (s is Detail && _detail == null) _detail = (Detail)s;
                foreach (ARControl c in s.Controls)
                {
                    TextBox tb = c as TextBox;
                    if (tb != null && tb.SummaryType != SummaryType.None)
                    {
                        _summaries.Add(tb);
                        _sums[tb] = 0;
                        if (s is GroupFooter) _summaryFooter[tb] = (GroupFooter)s;
                    }
                }
            }
        }

        private GroupFooter FooterOf(int level) { return level < _gf.Count ? _gf[level] : null; }

        private object[] GroupValues()
        {
            object[] v = new object[_gh.Count];
            for (int i = 0; i < _gh.Count; i++)
                v[i] = string.IsNullOrEmpty(_gh[i].DataField) ? null : _r.Fields[_gh[i].DataField].Value;
            return v;
        }

        private Dictionary<string, object> Snapshot()
        {
            Dictionary<string, object> d = new Dictionary<string, object>();
            foreach (Field f in _r.Fields) d[f.Name] = f.Value;
            return d;
        }

        private void Restore(Dictionary<string, object> d)
        {
            foreach (KeyValuePair<string, object> kv in d) _r.Fields[kv.Key].Value = kv.Value;
        }

        private void PrintHeaders(int from)
        {
            for (int i = from; i < _gh.Count; i++)
            {
                foreach (TextBox tb in _summaries)
                {
                    if (tb.SummaryRunning == SummaryRunning.All || tb.SummaryType == SummaryType.GrandTotal) continue;
                    GroupFooter f;
                    bool mine = tb.SummaryGroup == _gh[i].Name
                        || (string.IsNullOrEmpty(tb.SummaryGroup) && _summaryFooter.TryGetValue(tb, out f) && f == FooterOf(i));
                    if (mine) _sums[tb] = 0;
                }
                PrintSection(_gh[i]);
                _activeGroups = i + 1;
            }
        }

        private void PrintFooters(int downTo)
        {
            for (int i = _gh.Count - 1; i >= downTo; i--)
            {
                GroupFooter f = FooterOf(i);
                if (f != null) PrintSection(f);
                _activeGroups = i;
            }
        }

        private void Accumulate()
        {
            foreach (TextBox tb in _summaries)
            {
                if (string.IsNullOrEmpty(tb.DataField)) continue;
                object v = _r.Fields[tb.DataField].Value;
                double d;
                if (v != null && double.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture), NumberStyles.Any, CultureInfo.InvariantCulture, out d))
                    _sums[tb] += d;
            }
        }

        // ---- pages ----

        private void StartPage()
        {
            if (_continuous) return;
            FlushColumns();
            if (_page != null) EndPage();
            _page = new Page(_paperW, _paperH);
            _doc.Pages.Add(_page);
            _r.CurrentPage = _page;
            _r.PageNumber = _doc.Pages.Count;
            _r.RaisePageStart();
            Margins m = _r.PageSettings.Margins;
            _top = m.Top; _y = _top; _left = m.Left;
            float footer = _pf != null && _pf.Visible ? _pf.Height : 0;
            _bottom = _paperH - m.Bottom - footer;
            _breakPending = false;
            if (_ph != null) PlaceFixed(_ph, _top, true);
            for (int i = 0; i < _activeGroups && i < _gh.Count; i++)
                if (_gh[i].RepeatStyle != RepeatStyle.None && _doc.Pages.Count > 1) PlaceFixed(_gh[i], _y, true);
            _top = _y;
        }

        private void EndPage()
        {
            if (_page == null) return;
            if (_pf != null)
            {
                Margins m = _r.PageSettings.Margins;
                PlaceFixed(_pf, _paperH - m.Bottom - _pf.Height, false);
            }
            _r.RaisePageEnd();
        }

        /// <summary>Prints a page-level band at a fixed place, without page breaks.</summary>
        private void PlaceFixed(Section s, float y, bool advance)
        {
            Bind(s);
            s.RaiseFormat();
            if (!s.Visible) { s.PendingBookmarks.Clear(); return; }
            List<PageItem> items = new List<PageItem>();
            float h = Render(s, items);
            s.RaiseBeforePrint();
            foreach (PageItem it in items) _page.Items.Add(it.Moved(_left, y));
            AddBookmarks(s, y);
            if (advance) _y = y + h;
            s.RaiseAfterPrint();
        }

        private void AddBookmarks(Section s, float y)
        {
            foreach (string b in s.PendingBookmarks) _page.AddBookmark(b, y);
            s.PendingBookmarks.Clear();
        }

        private void FlushColumns()
        {
            if (_col > 0) { _y = _rowTop + _rowHeight; _col = 0; }
        }

        private void PrintSection(Section s)
        {
            Bind(s);
            s.RaiseFormat();
            if (!s.Visible) { s.PendingBookmarks.Clear(); return; }
            NewPage np = s is GroupHeader ? ((GroupHeader)s).NewPage : s is GroupFooter ? ((GroupFooter)s).NewPage
                : s is Detail ? ((Detail)s).NewPage : NewPage.None;
            if ((np == NewPage.Before || np == NewPage.BeforeAfter) && !_continuous && _y > _top + Eps)
                _breakPending = true;

            Detail d = s as Detail;
            int cols = d != null ? Math.Max(d.ColumnCount, 1) : 1;
            List<PageItem> items = new List<PageItem>();
            float h = Render(s, items);
            s.RaiseBeforePrint();
            GroupHeader gh = s as GroupHeader;
            if (cols > 1) PlaceInColumn(s, items, h, d, cols);
            else
            {
                FlushColumns();
                // A group kept together starts on a new page when its header and first detail
                // (at its designed height) would not fit on this one.
                if (gh != null && gh.GroupKeepTogether != GroupKeepTogether.None && _detail != null && _detail.Visible && !_continuous
                    && _y > _top + Eps && h + _detail.Height > _bottom - _y + Eps && h + _detail.Height <= _bottom - _top)
                    _breakPending = true;
                GroupFooter gf = s as GroupFooter;
                if (gf != null && gf.PrintAtBottom && !_continuous && !_breakPending && _y + h <= _bottom + Eps) _y = _bottom - h;
                Place(s, items, h);
            }
            s.RaiseAfterPrint();
            if (np == NewPage.After || np == NewPage.BeforeAfter) _breakPending = !_continuous;
        }

        private void PlaceInColumn(Section s, List<PageItem> items, float h, Detail d, int cols)
        {
            if (_breakPending) { StartPage(); }
            if (_col == 0)
            {
                if (!_continuous && h > _bottom - _y && _y > _top + Eps) StartPage();
                _rowTop = _y; _rowHeight = 0;
            }
            float colWidth = (_r.PrintWidth - (cols - 1) * d.ColumnSpacing) / cols;
            float x = _col * (colWidth + d.ColumnSpacing);
            Emit(items, x, _rowTop);
            if (!_continuous) AddBookmarks(s, _rowTop); else s.PendingBookmarks.Clear();
            _rowHeight = Math.Max(_rowHeight, h);
            _col++;
            if (_col >= cols) FlushColumns();
        }

        private void Emit(IEnumerable<PageItem> items, float dx, float dy)
        {
            foreach (PageItem it in items)
            {
                PageItem m = it.Moved(_left + dx, dy);
                if (_continuous) _band.Add(m); else _page.Items.Add(m);
            }
        }

        /// <summary>Places a section at the current position, moving to a new page or splitting it as needed.</summary>
        private void Place(Section s, List<PageItem> items, float h)
        {
            if (_continuous)
            {
                Emit(items, 0, _y);
                s.PendingBookmarks.Clear();
                _y += h;
                return;
            }
            if (_breakPending) StartPage();
            float body = _bottom - _top;
            if (h > _bottom - _y + Eps && _y > _top + Eps && (h <= body || s.KeepTogether)) StartPage();
            AddBookmarks(s, _y);

            List<PageItem> remaining = items;
            float origin = 0;
            while (true)
            {
                float avail = _bottom - _y;
                if (h - origin <= avail + Eps)
                {
                    Emit(remaining, 0, _y - origin);
                    _y += h - origin;
                    return;
                }
                float cut = origin + avail;
                List<PageItem> stay = remaining.FindAll(i => i.Bounds.Bottom <= cut + Eps);
                List<PageItem> move = remaining.FindAll(i => i.Bounds.Bottom > cut + Eps);
                if (stay.Count == 0 && _y <= _top + Eps)
                {
                    // Nothing fits even on an empty page: print it here, cut off at the page bottom.
                    Emit(remaining, 0, _y - origin);
                    _y = _bottom;
                    return;
                }
                Emit(stay, 0, _y - origin);
                StartPage();
                if (move.Count == 0) return;
                float next = float.MaxValue;
                foreach (PageItem i in move) next = Math.Min(next, i.Bounds.Top);
                origin = Math.Max(Math.Min(next, h), origin);
                remaining = move;
            }
        }

        // ---- binding and rendering ----

        private void Bind(Section s)
        {
            foreach (ARControl c in s.Controls)
            {
                TextBox tb = c as TextBox;
                if (tb != null && tb.SummaryType != SummaryType.None)
                {
                    double sum;
                    _sums.TryGetValue(tb, out sum);
                    tb.Value = sum;
                    tb.Text = Format(sum, tb.OutputFormat);
                    continue;
                }
                if (string.IsNullOrEmpty(c.DataField)) continue;
                object v = _r.Fields.Find(c.DataField) != null ? _r.Fields[c.DataField].Value : null;
                if (tb != null) { tb.Value = v; tb.Text = Format(v, tb.OutputFormat); }
                else if (c is Label) { ((Label)c).Value = v; ((Label)c).Text = Format(v, null); }
                else if (c is Picture) ((Picture)c).Image = ToImage(v);
                else if (c is RichTextBox)
                {
                    string text = v == null ? "" : v.ToString();
                    RichTextBox rtb = (RichTextBox)c;
                    if (text.TrimStart().StartsWith("{\\rtf")) rtb.RTF = text; else rtb.Text = text;
                }
            }
        }

        private static Image ToImage(object v)
        {
            if (v is Image) return (Image)v;
            byte[] bytes = v as byte[];
            if (bytes != null && bytes.Length > 0)
            {
                try { return Image.FromStream(new MemoryStream(bytes)); }
                catch (ArgumentException) { return null; }
            }
            return null;
        }

        private static string Format(object v, string format)
        {
            if (v == null) return "";
            IFormattable f = v as IFormattable;
            if (!string.IsNullOrEmpty(format) && f != null) return f.ToString(format, CultureInfo.CurrentCulture);
            return v.ToString();
        }

        /// <summary>Draws a section's visible controls into items (section coordinates); returns its height.</summary>
        private float Render(Section s, List<PageItem> items)
        {
            List<ARControl> controls = new List<ARControl>();
            foreach (ARControl c in s.Controls) if (c.Visible) controls.Add(c);
            controls.Sort((a, b) => a.Top.CompareTo(b.Top));
            List<KeyValuePair<float, float>> growth = new List<KeyValuePair<float, float>>();
            float contentBottom = 0;
            foreach (ARControl c in controls)
            {
                float shift = 0;
                foreach (KeyValuePair<float, float> g in growth) if (g.Key <= c.Top + Eps) shift += g.Value;
                float y = c.Top + shift;
                float h = RenderControl(c, y, items);
                if (Math.Abs(h - c.Height) > Eps && !(c is Line)) growth.Add(new KeyValuePair<float, float>(c.Top + c.Height, h - c.Height));
                contentBottom = Math.Max(contentBottom, y + h);
            }
            float height = s.Height;
            if (s.CanGrow && contentBottom > height) height = contentBottom;
            if (s.CanShrink && contentBottom < height) height = contentBottom;
            return height;
        }

        private float RenderControl(ARControl c, float y, List<PageItem> items)
        {
            RectangleF box = new RectangleF(c.Left, y, c.Width, c.Height);
            float h = c.Height;
            TextControl t = c as TextControl;
            if (t != null)
            {
                TextBox tb = t as TextBox;
                bool grow = tb != null && tb.CanGrow, shrink = tb != null && tb.CanShrink;
                string text = t.Text ?? "";
                float need = string.IsNullOrEmpty(text) ? 0 : TextLayout.Wrap(text, t.Font, c.Width, t.WordWrap && t.MultiLine).Count * TextLayout.LineHeight(t.Font);
                if (grow && need > h) h = need;
                if (shrink && need < h) h = need;
                box.Height = h;
                Background(items, box, t.BackColor);
                TextLayout.AddText(items, text, t.Font, t.ForeColor, t.Alignment, t.VerticalAlignment, box, t.WordWrap && t.MultiLine, !grow);
                Borders(items, box, c.Border);
                return h;
            }
            RichTextBox rtb = c as RichTextBox;
            if (rtb != null)
            {
                List<PageItem> lines = new List<PageItem>();
                float need = string.IsNullOrEmpty(rtb.Text) ? 0
                    : RichText.Layout(lines, RichText.Parse(rtb.RTF, rtb.Font, rtb.ForeColor, rtb.SelectionAlignment), box);
                if (rtb.CanGrow && need > h) h = need;
                if (rtb.CanShrink && need < h) h = need;
                box.Height = h;
                Background(items, box, rtb.BackColor);
                items.AddRange(lines.FindAll(i => i.Bounds.Bottom <= box.Bottom + 0.01f));
                Borders(items, box, c.Border);
                return h;
            }
            Line l = c as Line;
            if (l != null)
            {
                if (l.LineStyle != LineStyle.Transparent)
                    items.Add(new LineItem
                    {
                        From = new PointF(l.X1, l.Y1 - l.Top + y), To = new PointF(l.X2, l.Y2 - l.Top + y),
                        Color = l.LineColor, Weight = l.LineWeight,
                        Bounds = new RectangleF(l.Left, y, Math.Max(l.Width, Eps), Math.Max(l.Height, Eps))
                    });
                return l.Height;
            }
            Shape sh = c as Shape;
            if (sh != null)
            {
                items.Add(new RectItem { Bounds = box, Fill = sh.BackColor, Line = sh.LineColor, Weight = sh.LineWeight });
                return h;
            }
            Picture p = c as Picture;
            if (p != null)
            {
                Background(items, box, p.BackColor);
                if (p.Image != null) items.Add(new ImageItem { Image = p.Image, Bounds = Fit(p.Image, box, p.SizeMode) });
                if (p.LineStyle != LineStyle.Transparent)
                    items.Add(new RectItem { Bounds = box, Line = p.LineColor, Weight = p.LineWeight });
                Borders(items, box, c.Border);
                return h;
            }
            SubReport sr = c as SubReport;
            if (sr != null && sr.Report != null)
            {
                List<PageItem> sub = new List<PageItem>();
                float subHeight = new ReportEngine(sr.Report).RunContinuous(sub);
                foreach (PageItem it in sub) items.Add(it.Moved(c.Left, y));
                if (sr.CanGrow && subHeight > h) h = subHeight;
                if (sr.CanShrink && subHeight < h) h = subHeight;
                box.Height = h;
                Borders(items, box, c.Border);
                return h;
            }
            return h;
        }

        private static RectangleF Fit(Image img, RectangleF box, SizeModes mode)
        {
            if (mode == SizeModes.Stretch) return box;
            float iw = img.Width / Math.Max(img.HorizontalResolution, 1f), ih = img.Height / Math.Max(img.VerticalResolution, 1f);
            if (mode == SizeModes.Clip) return new RectangleF(box.X, box.Y, Math.Min(iw, box.Width), Math.Min(ih, box.Height));
            float scale = Math.Min(box.Width / iw, box.Height / ih);
            float w = iw * scale, h = ih * scale;
            return new RectangleF(box.X + (box.Width - w) / 2, box.Y + (box.Height - h) / 2, w, h);
        }

        private static void Background(List<PageItem> items, RectangleF box, Color back)
        {
            if (back.A > 0) items.Add(new RectItem { Bounds = box, Fill = back });
        }

        private static void Borders(List<PageItem> items, RectangleF b, Border border)
        {
            if (border.TopStyle != BorderLineStyle.None) items.Add(Edge(b.Left, b.Top, b.Right, b.Top, border.TopColor));
            if (border.BottomStyle != BorderLineStyle.None) items.Add(Edge(b.Left, b.Bottom, b.Right, b.Bottom, border.BottomColor));
            if (border.LeftStyle != BorderLineStyle.None) items.Add(Edge(b.Left, b.Top, b.Left, b.Bottom, border.LeftColor));
            if (border.RightStyle != BorderLineStyle.None) items.Add(Edge(b.Right, b.Top, b.Right, b.Bottom, border.RightColor));
        }

        private static LineItem Edge(float x1, float y1, float x2, float y2, Color c)
        {
            return new LineItem
            {
                From = new PointF(x1, y1), To = new PointF(x2, y2), Color = c, Weight = 1f,
                Bounds = RectangleF.FromLTRB(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2) + Eps, Math.Max(y1, y2) + Eps)
            };
        }
    }
}
