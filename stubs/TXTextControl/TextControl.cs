// Stand-in for TX Text Control (TXTextControl.TextControl, Selection, ParagraphFormat and the enums
// the code names), written from its callers in BriroZo RichText.vb and DorraNex.Commercial.Printing BuildingNarrativesReport.vb.
// It loads RTF into runs of formatted text and paragraphs, changes the font, size, bold, italic,
// underline and alignment of the selection, and writes the result back as RTF. Mono's WinForms
// RichTextBox drops fonts, underline and alignment when it re-writes RTF, so the text is kept here.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Windows.Forms;

namespace TXTextControl
{
    public enum StringStreamType { RichTextFormat, PlainText }
    public enum HorizontalAlignment { Left, Right, Center, Justify }
    public enum FontUnderlineStyle { None, Single, Words, Doubled, Dotted }

    /// <summary>A piece of text with one format. Paragraph breaks are '\n' characters in the text.</summary>
    internal class Run
    {
        public string Text = "";
        public string Font = "Arial";
        public int HalfPoints = 20;
        public bool Bold, Italic;
        public FontUnderlineStyle Underline;

        public Run Copy(string text)
        {
            return new Run { Text = text, Font = Font, HalfPoints = HalfPoints, Bold = Bold, Italic = Italic, Underline = Underline };
        }
    }

    public class TextControl : Control
    {
        internal List<Run> _runs = new List<Run>();
        internal List<HorizontalAlignment> _paraAlign = new List<HorizontalAlignment> { HorizontalAlignment.Left };
        internal int _selStart, _selLength;
        private readonly Selection _selection;
        private readonly ParagraphFormat _paragraphFormat;

        public TextControl()
        {
            _selection = new Selection(this);
            _paragraphFormat = new ParagraphFormat(this);
        }

        public Selection Selection { get { return _selection; } }
        public ParagraphFormat ParagraphFormat { get { return _paragraphFormat; } }

        public override string Text
        {
            get
            {
                var sb = new StringBuilder();
                foreach (Run r in _runs) sb.Append(r.Text);
                return sb.ToString();
            }
            set
            {
                string t = (value ?? "").Replace("\r\n", "\n").Replace('\r', '\n');
                _runs = new List<Run> { new Run { Text = t } };
                _paraAlign = new List<HorizontalAlignment>();
                for (int i = 0; i <= Count(t, '\n'); i++) _paraAlign.Add(HorizontalAlignment.Left);
                _selStart = _selLength = 0;
            }
        }

        private static int Count(string s, char c) { int n = 0; foreach (char x in s) if (x == c) n++; return n; }

        public void SelectAll() { _selStart = 0; _selLength = Text.Length; }

        /// <summary>Loads text; RTF that does not start with "{\rtf" throws a FormatException.</summary>
        public void Load(string data, StringStreamType type)
        {
            if (type == StringStreamType.PlainText) { Text = data; return; }
            new RtfReader(this).Read(data ?? "");
            _selStart = _selLength = 0;
        }

        public void Save(out string data, StringStreamType type)
        {
            data = type == StringStreamType.PlainText ? Text.Replace("\n", "\r\n") : RtfWriter.Write(this);
        }

        /// <summary>Splits runs so that the selection starts and ends on run boundaries; returns the runs inside.</summary>
        internal List<Run> SelectedRuns()
        {
            SplitAt(_selStart); SplitAt(_selStart + _selLength);
            var list = new List<Run>(); int pos = 0;
            foreach (Run r in _runs)
            {
                if (pos >= _selStart && pos + r.Text.Length <= _selStart + _selLength && r.Text.Length > 0) list.Add(r);
                pos += r.Text.Length;
            }
            return list;
        }

        private void SplitAt(int offset)
        {
            int pos = 0;
            for (int i = 0; i < _runs.Count; i++)
            {
                Run r = _runs[i];
                if (offset > pos && offset < pos + r.Text.Length)
                {
                    _runs.Insert(i + 1, r.Copy(r.Text.Substring(offset - pos)));
                    r.Text = r.Text.Substring(0, offset - pos);
                    return;
                }
                pos += r.Text.Length;
            }
        }
    }

    /// <summary>Character format of the selected text. FontSize is in twips (20 per point).</summary>
    public class Selection
    {
        private readonly TextControl _tc;
        internal Selection(TextControl tc) { _tc = tc; }

        private Run First { get { var l = _tc.SelectedRuns(); return l.Count > 0 ? l[0] : (_tc._runs.Count > 0 ? _tc._runs[0] : new Run()); } }

        public string FontName { get { return First.Font; } set { foreach (Run r in _tc.SelectedRuns()) r.Font = value; } }
        public int FontSize { get { return First.HalfPoints * 10; } set { foreach (Run r in _tc.SelectedRuns()) r.HalfPoints = Math.Max(1, (int)Math.Round(value / 10.0)); } }
        public bool Bold { get { return First.Bold; } set { foreach (Run r in _tc.SelectedRuns()) r.Bold = value; } }
        public bool Italic { get { return First.Italic; } set { foreach (Run r in _tc.SelectedRuns()) r.Italic = value; } }
        public FontUnderlineStyle Underline { get { return First.Underline; } set { foreach (Run r in _tc.SelectedRuns()) r.Underline = value; } }
    }

    /// <summary>Paragraph format of the paragraphs the selection touches.</summary>
    public class ParagraphFormat
    {
        private readonly TextControl _tc;
        internal ParagraphFormat(TextControl tc) { _tc = tc; }

        public HorizontalAlignment Alignment
        {
            get { int p = ParaOf(_tc._selStart); return p < _tc._paraAlign.Count ? _tc._paraAlign[p] : HorizontalAlignment.Left; }
            set
            {
                int first = ParaOf(_tc._selStart), last = ParaOf(_tc._selStart + _tc._selLength);
                for (int p = first; p <= last && p < _tc._paraAlign.Count; p++) _tc._paraAlign[p] = value;
            }
        }

        private int ParaOf(int offset)
        {
            string t = _tc.Text; int n = 0;
            for (int i = 0; i < offset && i < t.Length; i++) if (t[i] == '\n') n++;
            return n;
        }
    }

    /// <summary>Reads RTF text, formats and paragraph alignments; other destinations are skipped.</summary>
    internal class RtfReader
    {
        private class State { public Run Format = new Run(); public bool Skip; public bool FontTable; public int Uc = 1; }

        private readonly TextControl _tc;
        private readonly List<Run> _runs = new List<Run>();
        private readonly List<HorizontalAlignment> _align = new List<HorizontalAlignment>();
        private readonly Dictionary<int, string> _fonts = new Dictionary<int, string>();
        private HorizontalAlignment _paraAlign = HorizontalAlignment.Left;
        private int _fontNo = -1; private StringBuilder _fontName;

        internal RtfReader(TextControl tc) { _tc = tc; }

        internal void Read(string rtf)
        {
            if (!rtf.TrimStart().StartsWith("{\\rtf", StringComparison.Ordinal)) throw new FormatException("The text is not in rich text format.");
            var stack = new Stack<State>();
            var st = new State();
            int i = 0, skipChars = 0;
            while (i < rtf.Length)
            {
                char ch = rtf[i];
                if (ch == '{')
                {
                    stack.Push(st);
                    st = new State { Format = st.Format.Copy(""), Skip = st.Skip, FontTable = st.FontTable, Uc = st.Uc };
                    i++;
                    if (i + 1 < rtf.Length && rtf[i] == '\\' && rtf[i + 1] == '*') { st.Skip = true; i += 2; }
                    continue;
                }
                if (ch == '}')
                {
                    if (st.FontTable) EndFont();
                    st = stack.Count > 0 ? stack.Pop() : st; i++;
                    continue;
                }
                if (ch == '\\' && i + 1 < rtf.Length)
                {
                    char n = rtf[i + 1];
                    if (!char.IsLetter(n))
                    {
                        i += 2;
                        if (n == '\'' && i + 2 <= rtf.Length)
                        {
                            int code;
                            if (int.TryParse(rtf.Substring(i, 2), NumberStyles.HexNumber, CultureInfo.InvariantCulture, out code))
                                Emit(st, Encoding.GetEncoding(1252).GetString(new[] { (byte)code }));
                            i += 2;
                        }
                        else if (n == '~') Emit(st, "\u00a0");
                        else if (n == '\\' || n == '{' || n == '}') Emit(st, n.ToString());
                        else if (n == '\r' || n == '\n') Paragraph(st);
                        continue;
                    }
                    int j = i + 1;
                    while (j < rtf.Length && char.IsLetter(rtf[j])) j++;
                    string word = rtf.Substring(i + 1, j - i - 1);
                    int k = j;
                    if (k < rtf.Length && (rtf[k] == '-' || char.IsDigit(rtf[k]))) { k++; while (k < rtf.Length && char.IsDigit(rtf[k])) k++; }
                    int? param = k > j ? int.Parse(rtf.Substring(j, k - j), CultureInfo.InvariantCulture) : (int?)null;
                    if (k < rtf.Length && rtf[k] == ' ') k++;
                    i = k;
                    if (word == "u" && param.HasValue) { Emit(st, ((char)(param.Value < 0 ? param.Value + 65536 : param.Value)).ToString()); skipChars = st.Uc; continue; }
                    Control(st, word, param);
                    continue;
                }
                i++;
                if (ch == '\r' || ch == '\n') continue;
                if (skipChars > 0) { skipChars--; continue; }
                Emit(st, ch.ToString());
            }
            if (_runs.Count == 0) _runs.Add(new Run());
            _align.Add(_paraAlign);
            // a trailing paragraph mark ends the text; it opens no new paragraph
            Run last = _runs[_runs.Count - 1];
            if (last.Text.EndsWith("\n")) { last.Text = last.Text.Substring(0, last.Text.Length - 1); _align.RemoveAt(_align.Count - 1); }
            _tc._runs = _runs; _tc._paraAlign = _align;
        }

        private void Control(State st, string word, int? p)
        {
            switch (word)
            {
                case "fonttbl": st.FontTable = true; st.Skip = true; return;
                case "colortbl": case "stylesheet": case "info": case "pict": case "header": case "footer": case "headerl": case "headerr":
                case "footerl": case "footerr": case "object": case "listtable": case "listoverridetable": case "rsidtbl": case "generator":
                    st.Skip = true; return;
                case "uc": st.Uc = p ?? 1; return;
                case "f":
                    if (st.FontTable) { EndFont(); _fontNo = p ?? 0; _fontName = new StringBuilder(); }
                    else { string name; if (_fonts.TryGetValue(p ?? 0, out name)) st.Format.Font = name; }
                    return;
                case "fs": st.Format.HalfPoints = p ?? 24; return;
                case "b": st.Format.Bold = p != 0; return;
                case "i": st.Format.Italic = p != 0; return;
                case "ul": st.Format.Underline = p == 0 ? FontUnderlineStyle.None : FontUnderlineStyle.Single; return;
                case "ulw": st.Format.Underline = FontUnderlineStyle.Words; return;
                case "uldb": st.Format.Underline = FontUnderlineStyle.Doubled; return;
                case "uld": st.Format.Underline = FontUnderlineStyle.Dotted; return;
                case "ulnone": st.Format.Underline = FontUnderlineStyle.None; return;
                case "plain": st.Format = new Run { Font = st.Format.Font }; return;
                case "pard": _paraAlign = HorizontalAlignment.Left; return;
                case "ql": _paraAlign = HorizontalAlignment.Left; return;
                case "qc": _paraAlign = HorizontalAlignment.Center; return;
                case "qr": _paraAlign = HorizontalAlignment.Right; return;
                case "qj": _paraAlign = HorizontalAlignment.Justify; return;
                case "par": case "line": Paragraph(st); return;
                case "tab": Emit(st, "\t"); return;
                case "emdash": Emit(st, "\u2014"); return;
                case "endash": Emit(st, "\u2013"); return;
                case "bullet": Emit(st, "\u2022"); return;
                case "lquote": Emit(st, "\u2018"); return;
                case "rquote": Emit(st, "\u2019"); return;
                case "ldblquote": Emit(st, "\u201c"); return;
                case "rdblquote": Emit(st, "\u201d"); return;
            }
        }

        private void EndFont()
        {
            if (_fontNo < 0 || _fontName == null) return;
            _fonts[_fontNo] = _fontName.ToString().Trim().TrimEnd(';').Trim();
            _fontNo = -1; _fontName = null;
        }

        private void Paragraph(State st)
        {
            if (st.Skip) return;
            Emit(st, "\n");
            _align.Add(_paraAlign);
        }

        private void Emit(State st, string text)
        {
            if (st.FontTable) { if (_fontName != null) _fontName.Append(text); return; }
            if (st.Skip) return;
            Run last = _runs.Count > 0 ? _runs[_runs.Count - 1] : null;
            Run f = st.Format;
            if (last != null && last.Font == f.Font && last.HalfPoints == f.HalfPoints && last.Bold == f.Bold && last.Italic == f.Italic && last.Underline == f.Underline)
                last.Text += text;
            else
                _runs.Add(f.Copy(text));
        }
    }

    internal static class RtfWriter
    {
        internal static string Write(TextControl tc)
        {
            var fonts = new List<string>();
            foreach (Run r in tc._runs) if (!fonts.Contains(r.Font)) fonts.Add(r.Font);
            if (fonts.Count == 0) fonts.Add("Arial");
            var sb = new StringBuilder("{\\rtf1\\ansi\\ansicpg1252\\deff0{\\fonttbl");
            for (int i = 0; i < fonts.Count; i++) sb.Append("{\\f").Append(i).Append("\\fnil ").Append(fonts[i]).Append(";}");
            sb.Append("}\r\n");
            int para = 0;
            StartParagraph(sb, tc, para);
            var runs = new List<Run>();
            foreach (Run r in tc._runs)
            {
                Run last = runs.Count > 0 ? runs[runs.Count - 1] : null;
                if (last != null && last.Font == r.Font && last.HalfPoints == r.HalfPoints && last.Bold == r.Bold && last.Italic == r.Italic && last.Underline == r.Underline)
                    runs[runs.Count - 1] = last.Copy(last.Text + r.Text);
                else runs.Add(r);
            }
            foreach (Run r in runs)
            {
                sb.Append("\\f").Append(fonts.IndexOf(r.Font)).Append("\\fs").Append(r.HalfPoints)
                  .Append(r.Bold ? "\\b" : "\\b0").Append(r.Italic ? "\\i" : "\\i0")
                  .Append(r.Underline == FontUnderlineStyle.None ? "\\ulnone" : r.Underline == FontUnderlineStyle.Words ? "\\ulw"
                          : r.Underline == FontUnderlineStyle.Doubled ? "\\uldb" : r.Underline == FontUnderlineStyle.Dotted ? "\\uld" : "\\ul")
                  .Append(' ');
                foreach (char c in r.Text)
                {
                    if (c == '\n') { sb.Append("\\par\r\n"); StartParagraph(sb, tc, ++para); }
                    else if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                    else if (c == '\t') sb.Append("\\tab ");
                    else if (c > 127) sb.Append("\\u").Append((short)c).Append('?');
                    else sb.Append(c);
                }
            }
            sb.Append("\\par\r\n}");
            return sb.ToString();
        }

        private static void StartParagraph(StringBuilder sb, TextControl tc, int para)
        {
            HorizontalAlignment a = para < tc._paraAlign.Count ? tc._paraAlign[para] : HorizontalAlignment.Left;
            sb.Append("\\pard").Append(a == HorizontalAlignment.Center ? "\\qc" : a == HorizontalAlignment.Right ? "\\qr" : a == HorizontalAlignment.Justify ? "\\qj" : "\\ql").Append(' ');
        }
    }
}
