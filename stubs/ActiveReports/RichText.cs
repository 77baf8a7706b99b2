// Stand-in for DataDynamics ActiveReports 3: how a RichTextBox's RTF is drawn. The RTF is read
// into paragraphs (alignment, left indent) of runs (font name, size, bold, italic, underline,
// colour), which are word-wrapped into the control's box as text items.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Text;
using DataDynamics.ActiveReports.Document;

namespace DataDynamics.ActiveReports
{
    internal sealed class RtfRun
    {
        public string Text;
        public Font Font;
        public Color Color;
    }

    internal sealed class RtfParagraph
    {
        public readonly List<RtfRun> Runs = new List<RtfRun>();
        public TextAlignment Align;
        public float Indent;
    }

    internal static class RichText
    {
        private sealed class State
        {
            public bool Bold, Italic, Underline, Skip;
            public int Font = -1, HalfPoints, Color;
            public State Copy() { return (State)MemberwiseClone(); }
        }

        private static readonly Dictionary<string, Font> Fonts = new Dictionary<string, Font>();

        private static Font GetFont(string family, float size, FontStyle style)
        {
            string key = family + "|" + size + "|" + (int)style;
            lock (Fonts)
            {
                Font f;
                if (!Fonts.TryGetValue(key, out f))
                {
                    f = new Font(family, size, style, GraphicsUnit.Point);
                    Fonts[key] = f;
                }
                return f;
            }
        }

        /// <summary>Reads RTF (or plain text) into paragraphs; unset properties come from the control.</summary>
        public static List<RtfParagraph> Parse(string rtf, Font baseFont, Color baseColor, TextAlignment baseAlign)
        {
            List<RtfParagraph> paras = new List<RtfParagraph>();
            if (string.IsNullOrEmpty(rtf) || !rtf.TrimStart().StartsWith("{\\rtf"))
            {
                foreach (string line in (rtf ?? "").Replace("\r\n", "\n").Split('\n'))
                {
                    RtfParagraph p = new RtfParagraph { Align = baseAlign };
                    p.Runs.Add(new RtfRun { Text = line, Font = baseFont, Color = baseColor });
                    paras.Add(p);
                }
                return paras;
            }

            Dictionary<int, string> fontNames = new Dictionary<int, string>();
            List<Color> colors = new List<Color>();
            int red = 0, green = 0, blue = 0;
            Stack<State> stack = new Stack<State>();
            State st = new State();
            string dest = null;          // "fonttbl" or "colortbl" while inside those groups
            int destDepth = -1;
            StringBuilder fontName = new StringBuilder();
            int fontIndex = 0;
            RtfParagraph para = new RtfParagraph { Align = baseAlign };
            StringBuilder text = new StringBuilder();
            int ucSkip = 0;

            Action flush = () =>
            {
                if (text.Length == 0) return;
                string family = st.Font >= 0 && fontNames.ContainsKey(st.Font) ? fontNames[st.Font] : baseFont.FontFamily.Name;
                float size = st.HalfPoints > 0 ? st.HalfPoints / 2f : baseFont.SizeInPoints;
                FontStyle style = baseFont.Style & ~(FontStyle.Bold | FontStyle.Italic | FontStyle.Underline);
                if (st.Bold || baseFont.Bold) style |= FontStyle.Bold;
                if (st.Italic || baseFont.Italic) style |= FontStyle.Italic;
                if (st.Underline || baseFont.Underline) style |= FontStyle.Underline;
                Color color = st.Color > 0 && st.Color < colors.Count ? colors[st.Color] : baseColor;
                para.Runs.Add(new RtfRun { Text = text.ToString(), Font = GetFont(family, size, style), Color = color });
                text.Clear();
            };

            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{') { flush(); stack.Push(st.Copy()); continue; }
                if (c == '}')
                {
                    flush();
                    if (dest != null && stack.Count <= destDepth) dest = null;
                    if (stack.Count > 0) st = stack.Pop();
                    continue;
                }
                if (c == '\r' || c == '\n') continue;
                if (c != '\\')
                {
                    if (ucSkip > 0) { ucSkip--; continue; }
                    if (dest == "fonttbl")
                    {
                        if (c == ';') { fontNames[fontIndex] = fontName.ToString().Trim(); fontName.Clear(); }
                        else fontName.Append(c);
                    }
                    else if (dest == "colortbl")
                    {
                        if (c == ';') { colors.Add(Color.FromArgb(red, green, blue)); red = green = blue = 0; }
                    }
                    else if (!st.Skip) text.Append(c);
                    continue;
                }
                if (i + 1 >= rtf.Length) break;
                char n = rtf[i + 1];
                if (n == '\\' || n == '{' || n == '}') { if (!st.Skip && dest == null) text.Append(n); i++; continue; }
                if (n == '\'')
                {
                    if (i + 3 < rtf.Length && !st.Skip && dest == null)
                        text.Append(Encoding.GetEncoding(1252).GetString(new[] { Convert.ToByte(rtf.Substring(i + 2, 2), 16) }));
                    i += 3;
                    continue;
                }
                if (n == '*') { st.Skip = true; i++; continue; }
                if (!char.IsLetter(n)) { i++; if (n == '~' && !st.Skip) text.Append('\u00a0'); continue; }
                int j = i + 1;
                while (j < rtf.Length && char.IsLetter(rtf[j])) j++;
                string word = rtf.Substring(i + 1, j - i - 1);
                int k = j;
                if (k < rtf.Length && (rtf[k] == '-' || char.IsDigit(rtf[k])))
                {
                    k++;
                    while (k < rtf.Length && char.IsDigit(rtf[k])) k++;
                }
                bool hasParam = k > j;
                int param = hasParam ? int.Parse(rtf.Substring(j, k - j)) : 1;
                if (k < rtf.Length && rtf[k] == ' ') k++;
                i = k - 1;

                if (dest == "fonttbl") { if (word == "f") fontIndex = param; continue; }
                if (dest == "colortbl")
                {
                    if (word == "red") red = param; else if (word == "green") green = param; else if (word == "blue") blue = param;
                    continue;
                }
                switch (word)
                {
                    case "fonttbl": case "colortbl":
                        dest = word; destDepth = stack.Count; break;
                    case "stylesheet": case "info": case "pict": case "header": case "footer":
                    case "listtable": case "listoverridetable": case "themedata": case "latentstyles":
                        st.Skip = true; break;
                    case "par": case "line":
                        if (st.Skip) break;
                        flush();
                        paras.Add(para);
                        para = new RtfParagraph { Align = para.Align, Indent = para.Indent };
                        break;
                    case "pard": flush(); para.Align = baseAlign; para.Indent = 0; break;
                    case "plain": flush(); st.Bold = st.Italic = st.Underline = false; st.HalfPoints = 0; st.Color = 0; break;
                    case "ql": para.Align = TextAlignment.Left; break;
                    case "qc": para.Align = TextAlignment.Center; break;
                    case "qr": para.Align = TextAlignment.Right; break;
                    case "qj": para.Align = TextAlignment.Justify; break;
                    case "li": para.Indent = Math.Max(param, 0) / 1440f; break;
                    case "b": flush(); st.Bold = param != 0; break;
                    case "i": flush(); st.Italic = param != 0; break;
                    case "ul": flush(); st.Underline = param != 0; break;
                    case "ulnone": flush(); st.Underline = false; break;
                    case "f": flush(); st.Font = param; break;
                    case "fs": flush(); st.HalfPoints = param; break;
                    case "cf": flush(); st.Color = param; break;
                    case "tab": if (!st.Skip) text.Append("    "); break;
                    case "u":
                        if (!st.Skip && hasParam) { text.Append((char)(param < 0 ? param + 65536 : param)); ucSkip = 1; }
                        break;
                }
            }
            flush();
            if (para.Runs.Count > 0) paras.Add(para);
            return paras;
        }

        /// <summary>
        /// Word-wraps the paragraphs into box, adding text items (one per run piece on a line).
        /// Returns the height used.
        /// </summary>
        public static float Layout(List<PageItem> items, List<RtfParagraph> paras, RectangleF box)
        {
            float y = box.Y;
            foreach (RtfParagraph p in paras)
            {
                float width = Math.Max(box.Width - p.Indent, 0.1f);
                // Words of all runs, each keeping its run's font and colour.
                List<RtfRun> words = new List<RtfRun>();
                float emptyHeight = 0;
                foreach (RtfRun r in p.Runs)
                {
                    emptyHeight = Math.Max(emptyHeight, TextLayout.LineHeight(r.Font));
                    int start = 0;
                    for (int i = 0; i <= r.Text.Length; i++)
                    {
                        if (i == r.Text.Length || r.Text[i] == ' ')
                        {
                            int end = Math.Min(i + 1, r.Text.Length);
                            if (end > start) words.Add(new RtfRun { Text = r.Text.Substring(start, end - start), Font = r.Font, Color = r.Color });
                            start = end;
                        }
                    }
                }
                if (words.Count == 0)
                {
                    y += emptyHeight > 0 ? emptyHeight : TextLayout.LineHeight(SystemFonts.DefaultFont);
                    continue;
                }
                int w = 0;
                while (w < words.Count)
                {
                    List<RtfRun> line = new List<RtfRun>();
                    List<float> widths = new List<float>();
                    float lineWidth = 0, lineHeight = 0, lineSize = 0;
                    while (w < words.Count)
                    {
                        float ww = TextLayout.Measure(words[w].Text, words[w].Font).Width;
                        if (line.Count > 0 && lineWidth + TextLayout.Measure(words[w].Text.TrimEnd(' '), words[w].Font).Width > width) break;
                        line.Add(words[w]); widths.Add(ww);
                        lineWidth += ww;
                        lineHeight = Math.Max(lineHeight, TextLayout.LineHeight(words[w].Font));
                        lineSize = Math.Max(lineSize, words[w].Font.SizeInPoints);
                        w++;
                    }
                    float trailing = widths[widths.Count - 1] - TextLayout.Measure(line[line.Count - 1].Text.TrimEnd(' '), line[line.Count - 1].Font).Width;
                    float used = lineWidth - trailing;
                    float x = box.X + p.Indent;
                    if (p.Align == TextAlignment.Center) x += (width - used) / 2;
                    else if (p.Align == TextAlignment.Right) x += width - used;
                    // Neighbouring words in the same font and colour are drawn as one item.
                    int a = 0;
                    while (a < line.Count)
                    {
                        int b = a;
                        StringBuilder sb = new StringBuilder(line[a].Text);
                        float segment = widths[a];
                        while (b + 1 < line.Count && line[b + 1].Font == line[a].Font && line[b + 1].Color == line[a].Color)
                        {
                            b++;
                            sb.Append(line[b].Text);
                            segment += widths[b];
                        }
                        string t = sb.ToString().TrimEnd(' ');
                        if (t.Length > 0)
                        {
                            // Smaller text is lowered by about its ascent difference, to share the line's baseline.
                            float fh = TextLayout.LineHeight(line[a].Font);
                            float drop = (lineSize - line[a].Font.SizeInPoints) / 72f * 0.9f;
                            items.Add(new TextItem
                            {
                                Text = t, Font = line[a].Font, Color = line[a].Color, Alignment = TextAlignment.Left,
                                Bounds = new RectangleF(x, y + drop, Math.Max(segment, TextLayout.Measure(t, line[a].Font).Width), fh)
                            });
                        }
                        x += segment;
                        a = b + 1;
                    }
                    y += lineHeight;
                }
            }
            return y - box.Y;
        }
    }
}
