// Stand-in for ComponentOne C1FlexGrid: cell styles (CellStyle, CellBorder, CellStyleCollection) and
// the "Name{Prop:Value;...}" text that the designer code sets through StyleInfo and ColumnInfo.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Text;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    /// <summary>Grid lines of a style. Changes repaint the owning grid.</summary>
    public class CellBorder
    {
        private readonly CellStyle _style;
        internal BorderStyleEnum? _kind; internal int? _width; internal Color? _color; internal BorderDirEnum? _dir;

        internal CellBorder(CellStyle style) { _style = style; }

        private CellBorder Parent { get { return _style.BasedOn != null ? _style.BasedOn.Border : null; } }

        public BorderStyleEnum Style
        {
            get { return _kind ?? (Parent != null ? Parent.Style : BorderStyleEnum.Flat); }
            set { _kind = value; _style.Changed(); }
        }
        public int Width
        {
            get { return _width ?? (Parent != null ? Parent.Width : 1); }
            set { _width = value; _style.Changed(); }
        }
        public Color Color
        {
            get { return _color ?? (Parent != null ? Parent.Color : SystemColors.ControlDark); }
            set { _color = value; _style.Changed(); }
        }
        public BorderDirEnum Direction
        {
            get { return _dir ?? (Parent != null ? Parent.Direction : BorderDirEnum.Both); }
            set { _dir = value; _style.Changed(); }
        }
    }

    /// <summary>
    /// A named set of cell attributes. Attributes not set fall back to the style it is based on
    /// (Normal for styles added by the program).
    /// </summary>
    public class CellStyle
    {
        internal C1FlexGrid _grid;
        private Color? _back, _fore; private Font _font; private TextAlignEnum? _align; private TextAlignEnum? _imageAlign;
        private string _format; private Type _dataType; private bool? _wordWrap; private DisplayEnum? _display; private Padding? _margins;
        private readonly CellBorder _border;

        internal CellStyle(C1FlexGrid grid, string name, CellStyle basedOn)
        {
            _grid = grid; Name = name; BasedOn = basedOn; _border = new CellBorder(this);
        }

        internal string Name { get; private set; }
        internal CellStyle BasedOn { get; set; }

        internal void Changed() { if (_grid != null) _grid.Repaint(); }

        public Color BackColor { get { return _back ?? (BasedOn != null ? BasedOn.BackColor : SystemColors.Window); } set { _back = value; Changed(); } }
        public Color ForeColor { get { return _fore ?? (BasedOn != null ? BasedOn.ForeColor : SystemColors.WindowText); } set { _fore = value; Changed(); } }
        public Font Font
        {
            get { return _font ?? (BasedOn != null ? BasedOn.Font : (_grid != null ? _grid.Font : Control.DefaultFont)); }
            set { _font = value; Changed(); }
        }
        internal TextAlignEnum TextAlign { get { return _align ?? (BasedOn != null ? BasedOn.TextAlign : TextAlignEnum.GeneralCenter); } set { _align = value; Changed(); } }
        internal TextAlignEnum ImageAlign { get { return _imageAlign ?? (BasedOn != null ? BasedOn.ImageAlign : TextAlignEnum.LeftCenter); } set { _imageAlign = value; Changed(); } }
        internal string Format { get { return _format ?? (BasedOn != null ? BasedOn.Format : null); } set { _format = value; Changed(); } }
        internal Type DataType { get { return _dataType ?? (BasedOn != null ? BasedOn.DataType : null); } set { _dataType = value; } }
        internal bool WordWrap { get { return _wordWrap ?? (BasedOn != null && BasedOn.WordWrap); } set { _wordWrap = value; Changed(); } }
        internal DisplayEnum Display { get { return _display ?? (BasedOn != null ? BasedOn.Display : DisplayEnum.Overlay); } set { _display = value; Changed(); } }
        internal Padding Margins { get { return _margins ?? (BasedOn != null ? BasedOn.Margins : new Padding(1)); } set { _margins = value; Changed(); } }
        public CellBorder Border { get { return _border; } }

        /// <summary>Reads "Prop:Value;Prop:Value;" as written by the designer.</summary>
        internal void Parse(string text)
        {
            foreach (var kv in StyleText.Pairs(text))
            {
                string v = kv.Value;
                try
                {
                    switch (kv.Key)
                    {
                        case "BackColor": BackColor = StyleText.ToColor(v); break;
                        case "ForeColor": ForeColor = StyleText.ToColor(v); break;
                        case "Font": Font = StyleText.ToFont(v); break;
                        case "TextAlign": TextAlign = (TextAlignEnum)Enum.Parse(typeof(TextAlignEnum), v); break;
                        case "ImageAlign": ImageAlign = (TextAlignEnum)Enum.Parse(typeof(TextAlignEnum), v); break;
                        case "Format": Format = v; break;
                        case "DataType": DataType = Type.GetType(v, false); break;
                        case "WordWrap": WordWrap = bool.Parse(v); break;
                        case "Display": Display = (DisplayEnum)Enum.Parse(typeof(DisplayEnum), v); break;
                        case "Margins":
                            var m = v.Split(',');
                            if (m.Length == 4) Margins = new Padding(int.Parse(m[0]), int.Parse(m[1]), int.Parse(m[2]), int.Parse(m[3]));
                            break;
                        case "Border":
                            var b = v.Split(',');
                            Border._kind = (BorderStyleEnum)Enum.Parse(typeof(BorderStyleEnum), b[0].Trim());
                            if (b.Length > 1) Border._width = int.Parse(b[1].Trim());
                            if (b.Length > 2) Border._color = StyleText.ToColor(b[2].Trim());
                            if (b.Length > 3) Border._dir = (BorderDirEnum)Enum.Parse(typeof(BorderDirEnum), b[3].Trim());
                            break;
                    }
                }
                catch (Exception) { /* an attribute this grid does not draw */ }
            }
        }
    }

    /// <summary>The grid's named styles: the built-in ones and those the program adds.</summary>
    public class CellStyleCollection
    {
        private readonly C1FlexGrid _grid;
        private readonly Dictionary<string, CellStyle> _styles = new Dictionary<string, CellStyle>(StringComparer.OrdinalIgnoreCase);

        internal CellStyleCollection(C1FlexGrid grid)
        {
            _grid = grid;
            var normal = Make("Normal", null);
            Make("Alternate", normal);
            var fix = Make("Fixed", normal); fix.BackColor = SystemColors.Control; fix.ForeColor = SystemColors.ControlText;
            var hl = Make("Highlight", normal); hl.BackColor = SystemColors.Highlight; hl.ForeColor = SystemColors.HighlightText;
            Make("Focus", normal);
            Make("Editor", normal);
            var search = Make("Search", normal); search.BackColor = SystemColors.Highlight; search.ForeColor = SystemColors.HighlightText;
            Make("Frozen", normal);
            Make("NewRow", normal);
            Make("EmptyArea", normal).BackColor = SystemColors.AppWorkspace;
        }

        private CellStyle Make(string name, CellStyle basedOn)
        {
            var s = new CellStyle(_grid, name, basedOn);
            _styles[name] = s;
            return s;
        }

        public CellStyle Normal { get { return _styles["Normal"]; } }
        internal CellStyle Fixed { get { return _styles["Fixed"]; } }
        internal CellStyle Highlight { get { return _styles["Highlight"]; } }
        public CellStyle EmptyArea { get { return _styles["EmptyArea"]; } }

        internal CellStyle this[string name] { get { CellStyle s; return _styles.TryGetValue(name, out s) ? s : null; } }

        /// <summary>Adds (or returns) a style based on Normal.</summary>
        public CellStyle Add(string name) { return Add(name, Normal); }

        public CellStyle Add(string name, string basedOn) { return Add(name, this[basedOn] ?? Normal); }

        internal CellStyle Add(string name, CellStyle basedOn)
        {
            CellStyle s;
            if (_styles.TryGetValue(name, out s)) return s;
            return Make(name, basedOn);
        }

        /// <summary>Reads StyleInfo: "Name{Prop:Value;...}" entries separated by tabs.</summary>
        internal void Parse(string text)
        {
            foreach (var entry in (text ?? "").Split('\t'))
            {
                int open = entry.IndexOf('{');
                if (open <= 0 || !entry.EndsWith("}")) continue;
                string name = entry.Substring(0, open).Trim();
                Add(name).Parse(entry.Substring(open + 1, entry.Length - open - 2));
            }
        }
    }

    /// <summary>Reading of the designer's "Key:Value;" lists, colours and fonts.</summary>
    internal static class StyleText
    {
        /// <summary>Splits "A:1;B:"quoted ""x"" text";" into pairs; "" inside quotes is a quote.</summary>
        internal static List<KeyValuePair<string, string>> Pairs(string text)
        {
            var list = new List<KeyValuePair<string, string>>();
            int i = 0; text = text ?? "";
            while (i < text.Length)
            {
                int colon = text.IndexOf(':', i);
                if (colon < 0) break;
                string key = text.Substring(i, colon - i).Trim();
                i = colon + 1;
                var val = new StringBuilder();
                if (i < text.Length && text[i] == '"')
                {
                    i++;
                    while (i < text.Length)
                    {
                        if (text[i] == '"')
                        {
                            if (i + 1 < text.Length && text[i + 1] == '"') { val.Append('"'); i += 2; continue; }
                            i++; break;
                        }
                        val.Append(text[i++]);
                    }
                    while (i < text.Length && text[i] != ';') i++;
                }
                else
                {
                    while (i < text.Length && text[i] != ';') val.Append(text[i++]);
                }
                i++; // past ';'
                list.Add(new KeyValuePair<string, string>(key, val.ToString().Trim()));
            }
            return list;
        }

        internal static Color ToColor(string v)
        {
            v = v.Trim();
            if (v.Contains(","))
            {
                var p = v.Split(',');
                if (p.Length == 3) return Color.FromArgb(int.Parse(p[0]), int.Parse(p[1]), int.Parse(p[2]));
                if (p.Length == 4) return Color.FromArgb(int.Parse(p[0]), int.Parse(p[1]), int.Parse(p[2]), int.Parse(p[3]));
            }
            return Color.FromName(v);
        }

        /// <summary>"Microsoft Sans Serif, 8.25pt[, style=Bold]".</summary>
        internal static Font ToFont(string v)
        {
            var p = v.Split(',');
            float size = 8.25f; FontStyle style = FontStyle.Regular;
            if (p.Length > 1) float.TryParse(p[1].Trim().Replace("pt", ""), NumberStyles.Float, CultureInfo.InvariantCulture, out size);
            for (int i = 2; i < p.Length; i++)
            {
                string s = p[i].Trim();
                if (s.StartsWith("style=")) s = s.Substring(6);
                FontStyle fs;
                if (Enum.TryParse(s, true, out fs)) style |= fs;
            }
            return new Font(p[0].Trim(), size, style);
        }
    }
}
