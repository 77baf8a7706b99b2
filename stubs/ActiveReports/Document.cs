// Stand-in for DataDynamics ActiveReports 3, namespace DataDynamics.ActiveReports.Document:
// the rendered document (pages holding drawing items in inches, bookmarks, margins) and its printing
// through System.Drawing.Printing. Written from the callers in this code base only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace DataDynamics.ActiveReports.Document
{
    public enum PageOrientation { Default = 0, Portrait = 1, Landscape = 2 }

    /// <summary>Page margins in inches, given as (left, top, right, bottom).</summary>
    public class Margins
    {
        public float Left, Right, Top, Bottom;
        public Margins() : this(1, 1, 1, 1) { }
        public Margins(float left, float top, float right, float bottom)
        {
            Left = left; Right = right; Top = top; Bottom = bottom;
        }
    }

    public class Bookmark
    {
        public string Label { get; set; }
        /// <summary>Distance in inches from the top of the page.</summary>
        public float Offset { get; set; }
        /// <summary>1-based number of the page in the document it was read from.</summary>
        public int PageNumber { get; internal set; }
        internal Bookmark(string label, float offset) { Label = label; Offset = offset; }
    }

    /// <summary>The bookmarks of a document, in page order, read from its pages.</summary>
    public class BookmarksCollection : IEnumerable<Bookmark>
    {
        private readonly List<Bookmark> _items = new List<Bookmark>();
        internal BookmarksCollection(PagesCollection pages)
        {
            for (int i = 0; i < pages.Count; i++)
                foreach (Bookmark b in pages[i].PageBookmarks)
                {
                    b.PageNumber = i + 1;
                    _items.Add(b);
                }
        }
        public int Count { get { return _items.Count; } }
        public Bookmark this[int index] { get { return _items[index]; } }
        public IEnumerator<Bookmark> GetEnumerator() { return _items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return _items.GetEnumerator(); }
    }

    public class PagesCollection : IEnumerable<Page>
    {
        private readonly List<Page> _pages = new List<Page>();
        public int Count { get { return _pages.Count; } }
        public Page this[int index] { get { return _pages[index]; } }
        public void Add(Page page) { _pages.Add(page); }
        public void AddRange(PagesCollection pages) { _pages.AddRange(pages._pages.ToArray()); }
        public void AddRange(Page[] pages) { _pages.AddRange(pages); }
        public void Insert(int index, Page page) { _pages.Insert(index, page); }
        public void InsertRange(int index, PagesCollection pages) { _pages.InsertRange(index, pages._pages.ToArray()); }
        public void InsertRange(int index, Page[] pages) { _pages.InsertRange(index, pages); }
        public void RemoveAt(int index) { _pages.RemoveAt(index); }
        public void Clear() { _pages.Clear(); }
        public IEnumerator<Page> GetEnumerator() { return _pages.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return _pages.GetEnumerator(); }
    }

    /// <summary>A finished document: its pages and the bookmarks those pages carry.</summary>
    public class Document : Component
    {
        private PagesCollection _pages = new PagesCollection();
        private PrinterSettings _printer;

        public string Name { get; set; }
        public PagesCollection Pages { get { return _pages; } }
        public BookmarksCollection Bookmarks { get { return new BookmarksCollection(_pages); } }

        /// <summary>Settings used by Print; PrintToFile and PrintFileName send the pages to a file.</summary>
        public PrinterSettings Printer
        {
            get { if (_printer == null) _printer = new PrinterSettings(); return _printer; }
        }

        public bool Print(bool showPrintDialog, bool showStatusDialog)
        {
            return Print(showPrintDialog, showStatusDialog, false);
        }

        /// <summary>Prints every page; false when the print dialog was cancelled or there is no page.</summary>
        public bool Print(bool showPrintDialog, bool showStatusDialog, bool usePrintingThread)
        {
            if (_pages.Count == 0) return false;
            using (PrintDocument pd = new PrintDocument())
            {
                pd.DocumentName = string.IsNullOrEmpty(Name) ? "Document" : Name;
                pd.PrinterSettings = Printer;
                pd.PrinterSettings.MinimumPage = 1;
                pd.PrinterSettings.MaximumPage = _pages.Count;
                if (showPrintDialog)
                {
                    using (PrintDialog dlg = new PrintDialog())
                    {
                        dlg.Document = pd;
                        dlg.AllowSomePages = true;
                        if (dlg.ShowDialog() != DialogResult.OK) return false;
                    }
                }
                int from = 0, to = _pages.Count - 1;
                if (pd.PrinterSettings.PrintRange == PrintRange.SomePages)
                {
                    from = Math.Max(pd.PrinterSettings.FromPage - 1, 0);
                    to = Math.Min(pd.PrinterSettings.ToPage - 1, to);
                }
                int current = from;
                Page first = _pages[from];
                pd.DefaultPageSettings.Landscape = first.Width > first.Height;
                pd.DefaultPageSettings.PaperSize = new PaperSize("Report", (int)Math.Round(Math.Min(first.Width, first.Height) * 100), (int)Math.Round(Math.Max(first.Width, first.Height) * 100));
                pd.QueryPageSettings += (s, e) =>
                {
                    Page p = _pages[current];
                    e.PageSettings.Landscape = p.Width > p.Height;
                    e.PageSettings.PaperSize = new PaperSize("Report", (int)Math.Round(Math.Min(p.Width, p.Height) * 100), (int)Math.Round(Math.Max(p.Width, p.Height) * 100));
                };
                pd.PrintPage += (s, e) =>
                {
                    Page p = _pages[current];
                    GraphicsState st = e.Graphics.Save();
                    e.Graphics.PageUnit = GraphicsUnit.Pixel;
                    // Mono's PostScript printing surface places text in points whatever its unit and resolution say,
                    // but lines, boxes and pictures in its device pixels (DpiX to the inch): each kind is drawn at its scale.
                    bool mono = Type.GetType("Mono.Runtime") != null;
                    float k = mono ? 72f : e.Graphics.DpiX, kd = e.Graphics.DpiX;
                    if (mono) p.DrawPixels(e.Graphics, kd, -e.PageSettings.HardMarginX / 100f * kd, -e.PageSettings.HardMarginY / 100f * kd, 72f, false);
                    p.DrawPixels(e.Graphics, k, -e.PageSettings.HardMarginX / 100f * k, -e.PageSettings.HardMarginY / 100f * k, mono ? 72f : e.Graphics.DpiY, mono ? (bool?)true : null);
                    e.Graphics.Restore(st);
                    current++;
                    e.HasMorePages = current <= to;
                };
                pd.Print();
            }
            return true;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) _pages = new PagesCollection();
            base.Dispose(disposing);
        }
    }

    /// <summary>
    /// One page: its size in inches and a list of drawing items placed in inches from the paper's
    /// top-left corner. DrawText and the report engine add items; Draw paints them with System.Drawing.
    /// </summary>
    public class Page
    {
        public float Width { get; set; }
        public float Height { get; set; }
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
        public TextAlignment TextAlignment { get; set; }

        internal readonly List<PageItem> Items = new List<PageItem>();
        internal readonly List<Bookmark> PageBookmarks = new List<Bookmark>();

        public Page() : this(8.5f, 11f) { }
        public Page(float width, float height)
        {
            Width = width; Height = height;
            Font = new Font("Arial", 10f);
            ForeColor = Color.Black;
            TextAlignment = TextAlignment.Left;
        }

        /// <summary>The items drawn on this page, in drawing order (for exporters).</summary>
        public IList<PageItem> DrawItems { get { return Items.AsReadOnly(); } }

        /// <summary>Draws everything on source over this page, at the same places.</summary>
        public void Overlay(Page source) { Items.AddRange(source.Items); }

        public void AddBookmark(string label) { AddBookmark(label, 0f); }
        public void AddBookmark(string label, float offset) { PageBookmarks.Add(new Bookmark(label, offset)); }

        /// <summary>Writes text wrapped inside the given box (inches) with this page's Font, ForeColor and TextAlignment.</summary>
        public void DrawText(string text, float x, float y, float width, float height)
        {
            TextLayout.AddText(Items, text, Font, ForeColor, TextAlignment, VerticalTextAlignment.Top,
                new RectangleF(x, y, width, height), true, false);
        }

        /// <summary>Size in inches of text in this page's Font, on one line.</summary>
        public SizeF MeasureText(string text) { return TextLayout.Measure(text ?? "", Font); }

        /// <summary>Paints the page scaled into bounds, given in pixels of g.</summary>
        public void Draw(Graphics g, RectangleF bounds)
        {
            GraphicsState st = g.Save();
            g.PageUnit = GraphicsUnit.Pixel;
            g.SetClip(bounds);
            g.FillRectangle(Brushes.White, bounds);
            DrawPixels(g, bounds.Width / Width, bounds.X, bounds.Y);
            g.Restore(st);
        }

        /// <summary>Paints the page with k pixels to the inch, its corner at (x, y).</summary>
        internal void DrawPixels(Graphics g, float k, float x, float y) { DrawPixels(g, k, x, y, g.DpiY); }

        internal void DrawPixels(Graphics g, float k, float x, float y, float dpi, bool? text = null)
        {
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            Scaler sc = new Scaler { K = k, X = x, Y = y, Dpi = dpi, Clip = !g.VisibleClipBounds.IsEmpty };
            // text: null draws every item, true or false only the text items or only the others.
            foreach (PageItem item in Items) if (text == null || text == item is TextItem) item.Draw(g, sc);
        }
    }

    /// <summary>Maps page inches to pixels of a Graphics (kept in pixels, which libgdiplus handles best).</summary>
    internal sealed class Scaler
    {
        public float K, X, Y, Dpi;
        public bool Clip;
        private readonly Dictionary<Font, Font> _fonts = new Dictionary<Font, Font>();
        public PointF P(PointF p) { return new PointF(X + p.X * K, Y + p.Y * K); }
        public RectangleF R(RectangleF r) { return new RectangleF(X + r.X * K, Y + r.Y * K, r.Width * K, r.Height * K); }
        public float Pen(float points) { return Math.Max(points / 72f * K, 1f); }
        public Font F(Font f)
        {
            Font s;
            if (!_fonts.TryGetValue(f, out s))
            {
                // In pixels of g: Mono's printing surface turns a size in points into its units at 96 to the inch.
                s = new Font(f.FontFamily, Math.Max(f.SizeInPoints * K / 72f, 0.5f), f.Style, GraphicsUnit.Pixel);
                _fonts[f] = s;
            }
            return s;
        }
    }

    /// <summary>A drawing item on a page; coordinates in inches.</summary>
    public abstract class PageItem
    {
        public RectangleF Bounds;
        internal abstract void Draw(Graphics g, Scaler s);
        internal abstract PageItem Moved(float dx, float dy);
    }

    public sealed class TextItem : PageItem
    {
        public string Text;
        public Font Font;
        public Color Color;
        public TextAlignment Alignment;
        /// <summary>Width of the text as laid out, in inches.</summary>
        public float Width { get { return TextLayout.Measure(Text, Font).Width; } }
        internal override void Draw(Graphics g, Scaler s)
        {
            using (SolidBrush b = new SolidBrush(Color))
            {
                float w = Width;
                float x = Bounds.X;
                if (Alignment == TextAlignment.Center) x += (Bounds.Width - w) / 2;
                else if (Alignment == TextAlignment.Right) x += Bounds.Width - w;
                // Text is cut off at the sides of its box, as a control's text is.
                GraphicsState st = g.Save();
                RectangleF clip = s.R(Bounds);
                clip.Inflate(2, 2);
                if (s.Clip) g.SetClip(clip, CombineMode.Intersect);
                g.DrawString(Text, s.F(Font), b, s.P(new PointF(x, Bounds.Y)), StringFormat.GenericTypographic);
                g.Restore(st);
            }
        }
        internal override PageItem Moved(float dx, float dy)
        {
            TextItem t = (TextItem)MemberwiseClone(); t.Bounds.Offset(dx, dy); return t;
        }
    }

    public sealed class LineItem : PageItem
    {
        public PointF From, To;
        public Color Color;
        /// <summary>Pen width in points.</summary>
        public float Weight;
        internal override void Draw(Graphics g, Scaler s)
        {
            using (Pen p = new Pen(Color, s.Pen(Weight)))
                g.DrawLine(p, s.P(From), s.P(To));
        }
        internal override PageItem Moved(float dx, float dy)
        {
            LineItem l = (LineItem)MemberwiseClone();
            l.From = new PointF(From.X + dx, From.Y + dy); l.To = new PointF(To.X + dx, To.Y + dy);
            l.Bounds.Offset(dx, dy); return l;
        }
    }

    public sealed class RectItem : PageItem
    {
        public Color Fill = Color.Transparent;
        public Color Line = Color.Transparent;
        public float Weight = 1f;
        internal override void Draw(Graphics g, Scaler s)
        {
            RectangleF r = s.R(Bounds);
            if (Fill.A > 0) using (SolidBrush b = new SolidBrush(Fill)) g.FillRectangle(b, r);
            if (Line.A > 0) using (Pen p = new Pen(Line, s.Pen(Weight)))
                    g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height);
        }
        internal override PageItem Moved(float dx, float dy)
        {
            RectItem r = (RectItem)MemberwiseClone(); r.Bounds.Offset(dx, dy); return r;
        }
    }

    public sealed class ImageItem : PageItem
    {
        public Image Image;
        internal override void Draw(Graphics g, Scaler s) { g.DrawImage(Image, s.R(Bounds)); }
        internal override PageItem Moved(float dx, float dy)
        {
            ImageItem i = (ImageItem)MemberwiseClone(); i.Bounds.Offset(dx, dy); return i;
        }
    }
}
