// Stand-in for DataDynamics ActiveReports 3 PDF export (DataDynamics.ActiveReports.Export.Pdf):
// writes a Document's pages to a PDF file, handing the work on to PDFsharp 6.2.4. Text stays
// text; fonts are taken from the machine's TrueType files (DejaVu or Liberation here, the
// Windows font folder on Windows).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using DataDynamics.ActiveReports.Document;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;
using ARDocument = DataDynamics.ActiveReports.Document.Document;

namespace DataDynamics.ActiveReports.Export.Pdf
{
    public class PdfExport
    {
        private static readonly object InitLock = new object();
        private static bool _fontsSet;

        public void Export(ARDocument document, string filePath)
        {
            using (FileStream fs = File.Create(filePath)) Export(document, fs);
        }

        public void Export(ARDocument document, Stream stream)
        {
            EnsureFonts();
            PdfDocument pdf = new PdfDocument();
            if (!string.IsNullOrEmpty(document.Name)) pdf.Info.Title = document.Name;
            Dictionary<Image, XImage> images = new Dictionary<Image, XImage>();
            Dictionary<Font, XFont> fonts = new Dictionary<Font, XFont>();
            foreach (Page page in document.Pages)
            {
                PdfPage pp = pdf.AddPage();
                pp.Width = XUnit.FromInch(page.Width);
                pp.Height = XUnit.FromInch(page.Height);
                using (XGraphics g = XGraphics.FromPdfPage(pp))
                {
                    foreach (PageItem item in page.DrawItems) DrawItem(g, item, images, fonts);
                }
            }
            // A report with no pages is written as one blank page (PDFsharp saves no empty document).
            if (pdf.PageCount == 0) pdf.AddPage();
            pdf.Save(stream, false);
        }

        private static double P(float inches) { return inches * 72.0; }

        private static XColor C(Color c) { return XColor.FromArgb(c.A, c.R, c.G, c.B); }

        private static void DrawItem(XGraphics g, PageItem item, Dictionary<Image, XImage> images, Dictionary<Font, XFont> fonts)
        {
            TextItem t = item as TextItem;
            if (t != null)
            {
                XFont f;
                if (!fonts.TryGetValue(t.Font, out f))
                {
                    XFontStyleEx st = XFontStyleEx.Regular;
                    if (t.Font.Bold) st |= XFontStyleEx.Bold;
                    if (t.Font.Italic) st |= XFontStyleEx.Italic;
                    if (t.Font.Underline) st |= XFontStyleEx.Underline;
                    f = new XFont(t.Font.FontFamily.Name, t.Font.SizeInPoints, st);
                    fonts[t.Font] = f;
                }
                // The line keeps the width it was laid out with (the fonts here may be wider or
                // narrower than the layout's), and is cut off at the sides of its box.
                double w = P(t.Width);
                double pdfW = g.MeasureString(t.Text, f).Width;
                double x = P(t.Bounds.X);
                if (t.Alignment == TextAlignment.Center) x += (P(t.Bounds.Width) - w) / 2;
                else if (t.Alignment == TextAlignment.Right) x += P(t.Bounds.Width) - w;
                XGraphicsState saved = g.Save();
                g.IntersectClip(new XRect(P(t.Bounds.X) - 1, P(t.Bounds.Y) - 1, P(t.Bounds.Width) + 2, P(t.Bounds.Height) + 2));
                if (pdfW > 0 && w > 0) g.ScaleAtTransform(Math.Max(Math.Min(w / pdfW, 1.5), 0.5), 1, new XPoint(x, P(t.Bounds.Y)));
                g.DrawString(t.Text, f, new XSolidBrush(C(t.Color)), x, P(t.Bounds.Y), XStringFormats.TopLeft);
                g.Restore(saved);
                return;
            }
            LineItem l = item as LineItem;
            if (l != null)
            {
                g.DrawLine(new XPen(C(l.Color), Math.Max(l.Weight, 0.5f)), P(l.From.X), P(l.From.Y), P(l.To.X), P(l.To.Y));
                return;
            }
            RectItem r = item as RectItem;
            if (r != null)
            {
                if (r.Fill.A > 0) g.DrawRectangle(new XSolidBrush(C(r.Fill)), P(r.Bounds.X), P(r.Bounds.Y), P(r.Bounds.Width), P(r.Bounds.Height));
                if (r.Line.A > 0) g.DrawRectangle(new XPen(C(r.Line), Math.Max(r.Weight, 0.5f)), P(r.Bounds.X), P(r.Bounds.Y), P(r.Bounds.Width), P(r.Bounds.Height));
                return;
            }
            ImageItem im = item as ImageItem;
            if (im != null && im.Image != null)
            {
                XImage xi;
                if (!images.TryGetValue(im.Image, out xi))
                {
                    MemoryStream ms = new MemoryStream();
                    im.Image.Save(ms, ImageFormat.Png);
                    ms.Position = 0;
                    xi = XImage.FromStream(ms);
                    images[im.Image] = xi;
                }
                g.DrawImage(xi, P(im.Bounds.X), P(im.Bounds.Y), P(im.Bounds.Width), P(im.Bounds.Height));
            }
        }

        private static void EnsureFonts()
        {
            lock (InitLock)
            {
                if (_fontsSet) return;
                if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new FileFontResolver();
                _fontsSet = true;
            }
        }

        /// <summary>Maps any family to a sans, serif or monospace TrueType file found on this machine.</summary>
        private sealed class FileFontResolver : IFontResolver
        {
            private static readonly string[] Dirs =
            {
                "/usr/share/fonts", "/usr/local/share/fonts",
                Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts"),
                Environment.GetFolderPath(Environment.SpecialFolder.Fonts)
            };

            private static readonly Dictionary<string, string[]> Files = new Dictionary<string, string[]>
            {
                { "sans", new[] { "LiberationSans-Regular.ttf", "DejaVuSans.ttf", "arial.ttf" } },
                { "sans-b", new[] { "LiberationSans-Bold.ttf", "DejaVuSans-Bold.ttf", "arialbd.ttf" } },
                { "sans-i", new[] { "LiberationSans-Italic.ttf", "DejaVuSans-Oblique.ttf", "ariali.ttf" } },
                { "sans-bi", new[] { "LiberationSans-BoldItalic.ttf", "DejaVuSans-BoldOblique.ttf", "arialbi.ttf" } },
                { "serif", new[] { "LiberationSerif-Regular.ttf", "DejaVuSerif.ttf", "times.ttf" } },
                { "serif-b", new[] { "LiberationSerif-Bold.ttf", "DejaVuSerif-Bold.ttf", "timesbd.ttf" } },
                { "serif-i", new[] { "LiberationSerif-Italic.ttf", "DejaVuSerif-Italic.ttf", "timesi.ttf" } },
                { "serif-bi", new[] { "LiberationSerif-BoldItalic.ttf", "DejaVuSerif-BoldItalic.ttf", "timesbi.ttf" } },
                { "mono", new[] { "LiberationMono-Regular.ttf", "DejaVuSansMono.ttf", "cour.ttf" } },
                { "mono-b", new[] { "LiberationMono-Bold.ttf", "DejaVuSansMono-Bold.ttf", "courbd.ttf" } },
                { "mono-i", new[] { "LiberationMono-Italic.ttf", "DejaVuSansMono-Oblique.ttf", "couri.ttf" } },
                { "mono-bi", new[] { "LiberationMono-BoldItalic.ttf", "DejaVuSansMono-BoldOblique.ttf", "courbi.ttf" } },
            };

            private readonly Dictionary<string, byte[]> _cache = new Dictionary<string, byte[]>();

            public FontResolverInfo ResolveTypeface(string familyName, bool isBold, bool isItalic)
            {
                string f = (familyName ?? "").ToLowerInvariant();
                string kind = f.Contains("courier") || f.Contains("mono") || f.Contains("consol") ? "mono"
                    : f.Contains("times") || f.Contains("serif") && !f.Contains("sans") || f.Contains("georgia") || f.Contains("garamond") ? "serif"
                    : "sans";
                string face = kind + (isBold && isItalic ? "-bi" : isBold ? "-b" : isItalic ? "-i" : "");
                return new FontResolverInfo(face);
            }

            public byte[] GetFont(string faceName)
            {
                byte[] data;
                if (_cache.TryGetValue(faceName, out data)) return data;
                string path = Find(Files[faceName]) ?? Find(Files[faceName.Split('-')[0]]) ?? Find(Files["sans"]);
                if (path == null) throw new FileNotFoundException("No TrueType font file found for " + faceName);
                data = File.ReadAllBytes(path);
                _cache[faceName] = data;
                return data;
            }

            private static string Find(string[] names)
            {
                foreach (string name in names)
                    foreach (string dir in Dirs)
                    {
                        if (string.IsNullOrEmpty(dir) || !Directory.Exists(dir)) continue;
                        try
                        {
                            string[] hits = Directory.GetFiles(dir, name, SearchOption.AllDirectories);
                            if (hits.Length > 0) return hits[0];
                        }
                        catch (UnauthorizedAccessException) { }
                    }
                return null;
            }
        }
    }
}
