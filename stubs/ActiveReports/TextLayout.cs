// Stand-in for DataDynamics ActiveReports 3: text measuring and line wrapping (System.Drawing),
// shared by the page layout and Page.DrawText. Also a small RTF-to-text reader for RichTextBox.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Text;
using DataDynamics.ActiveReports.Document;

namespace DataDynamics.ActiveReports
{
    internal static class TextLayout
    {
        private static readonly object Lock = new object();
        private static Graphics _g;

        private static Graphics G
        {
            get
            {
                if (_g == null)
                {
                    // Measured in pixels and divided by the resolution: libgdiplus ignores PageUnit here.
                    _g = Graphics.FromImage(new Bitmap(1, 1));
                    _g.PageUnit = GraphicsUnit.Pixel;
                }
                return _g;
            }
        }

        /// <summary>Size of one line of text, in inches.</summary>
        public static SizeF Measure(string text, Font font)
        {
            lock (Lock)
            {
                float h = LineHeight(font);
                if (string.IsNullOrEmpty(text)) return new SizeF(0, h);
                SizeF s = G.MeasureString(text, font, PointF.Empty, MeasureFormat);
                return new SizeF(s.Width / G.DpiX, h);
            }
        }

        public static float LineHeight(Font font) { return font.GetHeight(96f) / 96f; }

        private static readonly StringFormat MeasureFormat = new StringFormat(StringFormat.GenericTypographic)
        {
            FormatFlags = StringFormatFlags.MeasureTrailingSpaces | StringFormatFlags.NoClip
        };

        /// <summary>Splits text into lines that fit the width (inches); newlines always break.</summary>
        public static List<string> Wrap(string text, Font font, float width, bool wordWrap)
        {
            List<string> lines = new List<string>();
            string[] paras = (text ?? "").Replace("\r\n", "\n").Replace('\r', '\n').Split('\n');
            foreach (string para in paras)
            {
                if (!wordWrap || width <= 0) { lines.Add(para); continue; }
                string[] words = para.Split(' ');
                StringBuilder line = new StringBuilder();
                foreach (string word in words)
                {
                    string candidate = line.Length == 0 ? word : line + " " + word;
                    if (line.Length > 0 && Measure(candidate, font).Width > width)
                    {
                        lines.Add(line.ToString());
                        line.Clear();
                        line.Append(word);
                    }
                    else
                    {
                        line.Clear();
                        line.Append(candidate);
                    }
                    // A single word wider than the box is broken by characters.
                    while (line.Length > 1 && Measure(line.ToString(), font).Width > width)
                    {
                        int n = line.Length - 1;
                        while (n > 1 && Measure(line.ToString(0, n), font).Width > width) n--;
                        lines.Add(line.ToString(0, n));
                        line.Remove(0, n);
                    }
                }
                lines.Add(line.ToString());
            }
            return lines;
        }

        /// <summary>
        /// Adds one TextItem per line inside box. Returns the height the lines take; when clip is set,
        /// lines below the box are left out.
        /// </summary>
        public static float AddText(List<PageItem> items, string text, Font font, Color color, TextAlignment align,
            VerticalTextAlignment valign, RectangleF box, bool wordWrap, bool clip)
        {
            List<string> lines = Wrap(text, font, box.Width, wordWrap);
            float lh = LineHeight(font);
            float total = lines.Count * lh;
            float y = box.Y;
            if (total < box.Height)
            {
                if (valign == VerticalTextAlignment.Middle) y += (box.Height - total) / 2;
                else if (valign == VerticalTextAlignment.Bottom) y += box.Height - total;
            }
            foreach (string line in lines)
            {
                if (clip && y + lh > box.Bottom + 0.01f) break;
                // A line that does not wrap is cut at its box's sides, as a control cuts it; right-aligned text keeps its end.
                string shown = line;
                while (!wordWrap && shown.Length > 1 && Measure(shown, font).Width > box.Width + 0.01f)
                    shown = align == TextAlignment.Right ? shown.Substring(1) : shown.Remove(shown.Length - 1);
                if (shown.Length > 0)
                    items.Add(new TextItem
                    {
                        Text = shown, Font = font, Color = color,
                        Alignment = align == TextAlignment.Justify ? TextAlignment.Left : align,
                        Bounds = new RectangleF(box.X, y, box.Width, lh)
                    });
                y += lh;
            }
            return total;
        }

        /// <summary>Plain text of an RTF string: groups such as font and colour tables are skipped.</summary>
        public static string RtfToText(string rtf)
        {
            if (string.IsNullOrEmpty(rtf) || !rtf.TrimStart().StartsWith("{\\rtf")) return rtf ?? "";
            StringBuilder sb = new StringBuilder();
            Stack<bool> skip = new Stack<bool>();
            bool skipping = false;
            int ucSkip = 0;
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{') { skip.Push(skipping); continue; }
                if (c == '}') { skipping = skip.Count > 0 ? skip.Pop() : false; continue; }
                if (c == '\r' || c == '\n') continue;
                if (c != '\\')
                {
                    if (ucSkip > 0) { ucSkip--; continue; }
                    if (!skipping) sb.Append(c);
                    continue;
                }
                if (i + 1 >= rtf.Length) break;
                char n = rtf[i + 1];
                if (n == '\\' || n == '{' || n == '}') { if (!skipping) sb.Append(n); i++; continue; }
                if (n == '\'')
                {
                    if (i + 3 < rtf.Length && !skipping)
                        sb.Append(Encoding.GetEncoding(1252).GetString(new[] { Convert.ToByte(rtf.Substring(i + 2, 2), 16) }));
                    i += 3; continue;
                }
                if (n == '*') { skipping = true; i++; continue; }
                if (!char.IsLetter(n)) { i++; if (n == '~' && !skipping) sb.Append('\u00a0'); continue; }
                int j = i + 1;
                while (j < rtf.Length && char.IsLetter(rtf[j])) j++;
                string word = rtf.Substring(i + 1, j - i - 1);
                int k = j;
                if (k < rtf.Length && (rtf[k] == '-' || char.IsDigit(rtf[k])))
                {
                    k++;
                    while (k < rtf.Length && char.IsDigit(rtf[k])) k++;
                }
                string param = rtf.Substring(j, k - j);
                if (k < rtf.Length && rtf[k] == ' ') k++;
                i = k - 1;
                switch (word)
                {
                    case "fonttbl": case "colortbl": case "stylesheet": case "info": case "pict":
                    case "header": case "footer": case "listtable": case "listoverridetable":
                        skipping = true; break;
                    case "par": case "line": if (!skipping) sb.Append('\n'); break;
                    case "tab": if (!skipping) sb.Append('\t'); break;
                    case "u":
                        if (!skipping && param.Length > 0)
                        {
                            int code = int.Parse(param);
                            sb.Append((char)(code < 0 ? code + 65536 : code));
                            ucSkip = 1;
                        }
                        break;
                }
            }
            string s = sb.ToString();
            return s.EndsWith("\n") ? s.Substring(0, s.Length - 1) : s;
        }

        /// <summary>An RTF string holding plain text in one font, with a line end after its font table as a RichTextBox writes it.</summary>
        public static string TextToRtf(string text, Font font)
        {
            StringBuilder sb = new StringBuilder();
            sb.Append("{\\rtf1{\\fonttbl{\\f0\\fnil\\fcharset0 ").Append(font != null ? font.Name : "Arial").Append(";}}\r\n\\pard\\plain\\f0\\fs");
            sb.Append(font != null ? (int)Math.Round(font.SizeInPoints * 2) : 20).Append(' ');
            foreach (char c in text ?? "")
            {
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c == '\n') sb.Append("\\par ");
                else if (c == '\r') { }
                else if (c > 127) sb.Append("\\u").Append((int)c).Append('?');
                else sb.Append(c);
            }
            sb.Append('}');
            return sb.ToString();
        }
    }
}
