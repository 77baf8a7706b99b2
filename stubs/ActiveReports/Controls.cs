// Stand-in for DataDynamics ActiveReports 3: the report controls (TextBox, Label, Line, Shape,
// Picture, RichTextBox, SubReport), their borders, and the enums the callers use. Positions and
// sizes are in inches. Written from the callers in this code base only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;

namespace DataDynamics.ActiveReports
{
    public enum TextAlignment { Left = 0, Right = 1, Center = 2, Justify = 3 }
    public enum VerticalTextAlignment { Top = 0, Middle = 1, Bottom = 2 }
    public enum BorderLineStyle { None = 0, Solid = 1, Dash = 2, Dot = 3, DashDot = 4, DashDotDot = 5, Double = 6 }
    public enum LineStyle { Transparent = 0, Solid = 1, Dash = 2, Dot = 3, DashDot = 4, DashDotDot = 5 }
    public enum SizeModes { Clip = 0, Stretch = 1, Zoom = 2 }
    public enum SummaryType { None = 0, GrandTotal = 1, SubTotal = 2, PageTotal = 3, PageCount = 4 }
    public enum SummaryRunning { None = 0, Group = 1, All = 2 }
    public enum SummaryFunc { Sum = 0, Count = 1, Avg = 2, Min = 3, Max = 4 }

    public class Border
    {
        public BorderLineStyle TopStyle, BottomStyle, LeftStyle, RightStyle;
        public Color TopColor = Color.Black, BottomColor = Color.Black, LeftColor = Color.Black, RightColor = Color.Black;
    }

    /// <summary>Base of every report control.</summary>
    public abstract class ARControl : Component, ISupportInitialize
    {
        private Border _border = new Border();
        public string Name { get; set; }
        public object Tag { get; set; }
        public virtual float Left { get; set; }
        public virtual float Top { get; set; }
        public virtual float Width { get; set; }
        public virtual float Height { get; set; }
        public bool Visible { get; set; } = true;
        public string DataField { get; set; }
        public Section Parent { get; internal set; }
        public Border Border { get { return _border; } }

        public PointF Location
        {
            get { return new PointF(Left, Top); }
            set { Left = value.X; Top = value.Y; }
        }

        public SizeF Size
        {
            get { return new SizeF(Width, Height); }
            set { Width = value.Width; Height = value.Height; }
        }

        public RectangleF GetBounds() { return new RectangleF(Left, Top, Width, Height); }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Common text members of TextBox and Label; Style takes the CSS-like text the designer writes.</summary>
    public abstract class TextControl : ARControl
    {
        private string _style;
        public string Text { get; set; } = "";
        public Font Font { get; set; } = new Font("Arial", 10f);
        public Color ForeColor { get; set; } = Color.Black;
        public Color BackColor { get; set; } = Color.Transparent;
        public TextAlignment Alignment { get; set; }
        public VerticalTextAlignment VerticalAlignment { get; set; }
        public bool WordWrap { get; set; } = true;
        public bool MultiLine { get; set; } = true;
        public string HyperLink { get; set; }

        /// <summary>font-family, font-size, font-weight, font-style, color and text-align are applied.</summary>
        public string Style
        {
            get { return _style; }
            set { _style = value; ApplyStyle(value); }
        }

        private void ApplyStyle(string style)
        {
            if (string.IsNullOrEmpty(style)) return;
            string family = Font.FontFamily.Name;
            float size = Font.SizeInPoints;
            FontStyle fs = Font.Style;
            foreach (string part in style.Split(';'))
            {
                int colon = part.IndexOf(':');
                if (colon < 0) continue;
                string key = part.Substring(0, colon).Trim().ToLowerInvariant();
                string val = part.Substring(colon + 1).Trim();
                switch (key)
                {
                    case "font-family": family = val.Trim('\'', '"'); break;
                    case "font-size":
                        float s;
                        if (float.TryParse(val.Replace("pt", ""), NumberStyles.Float, CultureInfo.InvariantCulture, out s)) size = s;
                        break;
                    case "font-weight": fs = val == "bold" ? fs | FontStyle.Bold : fs & ~FontStyle.Bold; break;
                    case "font-style": fs = val == "italic" ? fs | FontStyle.Italic : fs & ~FontStyle.Italic; break;
                    case "text-decoration": fs = val == "underline" ? fs | FontStyle.Underline : fs & ~FontStyle.Underline; break;
                    case "color": ForeColor = Color.FromName(val); break;
                    case "background-color": BackColor = Color.FromName(val); break;
                    case "text-align":
                        Alignment = val == "center" ? TextAlignment.Center : val == "right" ? TextAlignment.Right
                            : val == "justify" ? TextAlignment.Justify : TextAlignment.Left;
                        break;
                    case "vertical-align":
                        VerticalAlignment = val == "middle" ? VerticalTextAlignment.Middle
                            : val == "bottom" ? VerticalTextAlignment.Bottom : VerticalTextAlignment.Top;
                        break;
                }
            }
            Font = new Font(family, size, fs, GraphicsUnit.Point);
        }
    }

    public class TextBox : TextControl
    {
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public string OutputFormat { get; set; }
        public string DistinctField { get; set; }
        public string SummaryGroup { get; set; }
        public SummaryType SummaryType { get; set; }
        public SummaryRunning SummaryRunning { get; set; }
        public SummaryFunc SummaryFunc { get; set; }
        /// <summary>The bound (or summed) value behind Text while the report runs.</summary>
        public object Value { get; set; }
    }

    public class Label : TextControl
    {
        /// <summary>The bound value behind Text while the report runs.</summary>
        public object Value { get; set; }
    }

    public class Line : ARControl
    {
        public float X1 { get; set; }
        public float Y1 { get; set; }
        public float X2 { get; set; }
        public float Y2 { get; set; }
        public float LineWeight { get; set; } = 1f;
        public Color LineColor { get; set; } = Color.Black;
        public LineStyle LineStyle { get; set; } = LineStyle.Solid;

        public override float Left { get { return Math.Min(X1, X2); } set { float d = value - Left; X1 += d; X2 += d; } }
        public override float Top { get { return Math.Min(Y1, Y2); } set { float d = value - Top; Y1 += d; Y2 += d; } }
        public override float Width
        {
            get { return Math.Abs(X2 - X1); }
            set { if (X2 >= X1) X2 = X1 + value; else X1 = X2 + value; }
        }
        public override float Height
        {
            get { return Math.Abs(Y2 - Y1); }
            set { if (Y2 >= Y1) Y2 = Y1 + value; else Y1 = Y2 + value; }
        }
    }

    public class Shape : ARControl
    {
        public Color BackColor { get; set; } = Color.Transparent;
        public Color LineColor { get; set; } = Color.Black;
        public float LineWeight { get; set; } = 1f;
    }

    public class Picture : ARControl
    {
        private Stream _imageData;
        public Image Image { get; set; }
        public Color BackColor { get; set; } = Color.Transparent;
        public Color LineColor { get; set; } = Color.Black;
        public LineStyle LineStyle { get; set; } = LineStyle.Transparent;
        public float LineWeight { get; set; } = 1f;
        public SizeModes SizeMode { get; set; }

        /// <summary>Setting a stream loads Image from it.</summary>
        public Stream ImageData
        {
            get { return _imageData; }
            set { _imageData = value; if (value != null) Image = Image.FromStream(value); }
        }
    }

    /// <summary>Rich text: RTF is kept as given and drawn as its plain text in Font and ForeColor.</summary>
    public class RichTextBox : ARControl
    {
        private string _rtf = "";
        public Font Font { get; set; } = new Font("Arial", 10f);
        public Color ForeColor { get; set; } = Color.Black;
        public Color BackColor { get; set; } = Color.Transparent;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public bool AutoReplaceFields { get; set; }
        public int MaxLength { get; set; }

        public string RTF
        {
            get { return _rtf; }
            set { _rtf = value ?? ""; }
        }

        public string Text
        {
            get { return TextLayout.RtfToText(_rtf); }
            set { _rtf = TextLayout.TextToRtf(value, Font); }
        }

        // Selection members: the alignment set over the whole text is the one drawn.
        public int SelectionStart { get; set; }
        public int SelectionLength { get; set; }
        public TextAlignment SelectionAlignment { get; set; }
        public Color SelectionColor { get; set; }
        public Color SelectionBackColor { get; set; }
        public Font SelectionFont { get; set; }
        public bool SelectionBullet { get; set; }
        public float SelectionCharOffset { get; set; }
        public float SelectionHangingIndent { get; set; }
        public float SelectionIndent { get; set; }
        public float SelectionRightIndent { get; set; }
        public string SelectedText { get; set; }
    }

    /// <summary>Hosts another report; its body is laid out inside this control's box.</summary>
    public class SubReport : ARControl
    {
        public ActiveReport3 Report { get; set; }
        public string ReportName { get; set; }
        public bool CloseBorder { get; set; }
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; } = true;
    }

    public class ControlCollection : IEnumerable<ARControl>
    {
        private readonly List<ARControl> _list = new List<ARControl>();
        private readonly Section _owner;
        internal ControlCollection(Section owner) { _owner = owner; }
        public int Count { get { return _list.Count; } }
        public ARControl this[int index] { get { return _list[index]; } }
        public ARControl this[string name] { get { return _list.Find(c => c.Name == name); } }
        public void Add(ARControl control) { control.Parent = _owner; _list.Add(control); }
        public void AddRange(ARControl[] controls) { foreach (ARControl c in controls) Add(c); }
        public void Remove(ARControl control) { _list.Remove(control); }
        public IEnumerator<ARControl> GetEnumerator() { return _list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return _list.GetEnumerator(); }
    }
}
