// Stand-in for Keyoti RapidSpell (Keyoti.RapidSpell: RapidSpellDialog, RapidSpellAsYouType,
// RapidSpellAYTDialogCoupler, AYTTextBox, AYTRichTextBox, IAYTTextBox, UnderlineStyle), written from
// its callers in BriroZo.Spelling BriroZoSpelling, DorraNex.Residential Globals.vb and DorraNex.Common. Words are checked by SpellingStandIn
// (WeCantSpell.Hunspell, Debian's en_US) plus the user dictionary, a word list that "Add" extends.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using SpellingStandIn;

namespace Keyoti.RapidSpell
{
    public enum UnderlineStyle { Wavy, Dotted, Single }

    /// <summary>A text box that the as-you-type checker can underline.</summary>
    public interface IAYTTextBox
    {
        /// <summary>Called by RapidSpellAsYouType when the box is registered (checker) or dropped (Nothing).</summary>
        void AttachChecker(RapidSpellAsYouType checker);
    }

    /// <summary>The words accepted by every checker of this process.</summary>
    internal static class Words
    {
        internal static string UserDictionaryFile;
        internal static event Action Changed;

        internal static SpellEngine Engine
        {
            get { SpellEngine e = SpellEngine.Get(null); e.LoadWordList(UserDictionaryFile); return e; }
        }

        internal static void RaiseChanged() { if (Changed != null) Changed(); }
    }

    /// <summary>Checks text boxes one after the other through the modal spelling dialog.</summary>
    public class RapidSpellDialog : Component
    {
        private TextBoxBase[] _boxes;

        public TextBoxBase TextBoxBaseToCheck { get; set; }

        public TextBoxBase[] TextBoxBasesToCheck { get { return _boxes; } set { _boxes = value; } }

        /// <summary>Word list of the user's own words; "Add" appends to it.</summary>
        public string UserDictionaryFile
        {
            get { return Words.UserDictionaryFile; }
            set { Words.UserDictionaryFile = value; }
        }

        public void Check()
        {
            var boxes = new List<TextBoxBase>();
            if (_boxes != null) boxes.AddRange(_boxes);
            else if (TextBoxBaseToCheck != null) boxes.Add(TextBoxBaseToCheck);
            foreach (TextBoxBase box in boxes)
            {
                if (box == null) continue;
                bool hide = box.HideSelection;
                bool done = SpellCheckRun.Check(new TextBoxTarget(box), Words.Engine, "Spelling", Words.UserDictionaryFile, null);
                box.HideSelection = hide;
                if (!done) break;
            }
            Words.RaiseChanged();
        }
    }

    /// <summary>Underlines misspelt words in its registered text boxes while the user types.</summary>
    public class RapidSpellAsYouType : Component
    {
        private IAYTTextBox[] _components;

        public RapidSpellAsYouType() { UnderlineColor = Color.Red; UnderlineStyle = UnderlineStyle.Wavy; }

        public UnderlineStyle UnderlineStyle { get; set; }
        public Color UnderlineColor { get; set; }

        public IAYTTextBox TextComponent
        {
            get { return _components != null && _components.Length > 0 ? _components[0] : null; }
            set { TextComponents = value == null ? null : new[] { value }; }
        }

        public IAYTTextBox[] TextComponents
        {
            get { return _components; }
            set
            {
                if (_components != null) foreach (var c in _components) if (c != null) c.AttachChecker(null);
                _components = value;
                if (_components != null) foreach (var c in _components) if (c != null) c.AttachChecker(this);
            }
        }
    }

    /// <summary>Joins an as-you-type checker and a dialog so that they share one user dictionary.</summary>
    public class RapidSpellAYTDialogCoupler : Component
    {
        public RapidSpellAsYouType RapidSpellAsYouType { get; set; }
        public RapidSpellDialog RapidSpellDialog { get; set; }
    }

    /// <summary>
    /// Draws the underlines over a text box, and offers suggestions, "Ignore All" and "Add to
    /// Dictionary" on a right click over a misspelt word.
    /// </summary>
    public class TextBoxUnderliner
    {
        private readonly TextBoxBase _box;
        private readonly IAYTBoxSettings _settings;
        private readonly Timer _timer = new Timer { Interval = 250 };
        private List<KeyValuePair<int, int>> _errors = new List<KeyValuePair<int, int>>();
        internal RapidSpellAsYouType Checker;

        internal TextBoxUnderliner(TextBoxBase box, IAYTBoxSettings settings)
        {
            _box = box; _settings = settings;
            _timer.Tick += (s, e) => { _timer.Stop(); Recheck(); };
            box.TextChanged += (s, e) => { if (Checker != null) { _timer.Stop(); _timer.Start(); } };
            Words.Changed += Recheck;
            box.Disposed += (s, e) => { Words.Changed -= Recheck; _timer.Dispose(); };
        }

        internal void Recheck()
        {
            var list = new List<KeyValuePair<int, int>>();
            if (Checker != null && !_box.IsDisposed)
            {
                SpellEngine engine = Words.Engine;
                string text = _box.Text;
                foreach (var w in SpellEngine.Words(text))
                    if (!engine.Check(text.Substring(w.Key, w.Value))) list.Add(w);
            }
            _errors = list;
            if (_box.IsHandleCreated) _box.Invalidate();
        }

        /// <summary>Drops the underline of every word within the range.</summary>
        public void RemoveUnderline(int start, int length, UnderlineStyle style, Color color)
        {
            _errors.RemoveAll(w => w.Key < start + Math.Max(length, 1) && w.Key + w.Value > start);
            _box.Invalidate();
        }

        internal void Paint()
        {
            if (Checker == null || _errors.Count == 0 || !_box.IsHandleCreated) return;
            string text = _box.Text;
            using (Graphics g = _box.CreateGraphics())
            using (var pen = new Pen(Checker.UnderlineColor))
            {
                if (Checker.UnderlineStyle == UnderlineStyle.Dotted) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot;
                int lineH = _box.Font.Height;
                foreach (var w in _errors)
                {
                    if (w.Key + w.Value > text.Length) continue;
                    Point a = _box.GetPositionFromCharIndex(w.Key);
                    Point b = _box.GetPositionFromCharIndex(w.Key + w.Value - 1);
                    if (a.Y != b.Y) continue; // a word wrapped over two lines is left plain
                    int right = b.X + TextRenderer.MeasureText(text.Substring(w.Key + w.Value - 1, 1), _box.Font, Size.Empty, TextFormatFlags.NoPadding).Width;
                    int y = a.Y + lineH - 1 + _settings.UnderlineYOffset;
                    if (Checker.UnderlineStyle == UnderlineStyle.Wavy)
                    {
                        var pts = new List<Point>();
                        for (int x = a.X; x <= right; x += 2) pts.Add(new Point(x, y + ((x - a.X) / 2 % 2 == 0 ? 0 : 2)));
                        if (pts.Count > 1) g.DrawLines(pen, pts.ToArray());
                    }
                    else g.DrawLine(pen, a.X, y, right, y);
                }
            }
        }

        /// <summary>Shows the menu for a right click at a point of the box (client coordinates).</summary>
        internal void ShowMenu(Point at)
        {
            if (_settings.GetFocusOnContextMenu) _box.Focus();
            int index = _box.GetCharIndexFromPosition(at);
            foreach (var w in _errors)
            {
                if (index < w.Key || index >= w.Key + w.Value || w.Key + w.Value > _box.Text.Length) continue;
                SpellingMenu(w).Show(_box, at);
                return;
            }
            if (_settings.ContextMenuStripDefault != null) _settings.ContextMenuStripDefault.Show(_box, at);
            else if (_settings.ContextMenuDefault != null) _settings.ContextMenuDefault.Show(_box, at);
            else if (_settings.ShowCutCopyPasteContextMenu) EditMenu().Show(_box, at);
        }

        private ContextMenuStrip SpellingMenu(KeyValuePair<int, int> w)
        {
            string word = _box.Text.Substring(w.Key, w.Value);
            var menu = new ContextMenuStrip();
            List<string> suggestions = Words.Engine.Suggest(word);
            if (suggestions.Count == 0) menu.Items.Add("(no suggestions)").Enabled = false;
            foreach (string s in suggestions.GetRange(0, Math.Min(8, suggestions.Count)))
            {
                string rep = s;
                menu.Items.Add(rep, null, (o, e) => { _box.Select(w.Key, w.Value); _box.SelectedText = rep; });
            }
            menu.Items.Add(new ToolStripSeparator());
            menu.Items.Add("Ignore All", null, (o, e) => { Words.Engine.IgnoreAll(word); Words.RaiseChanged(); });
            menu.Items.Add("Add to Dictionary", null, (o, e) => { Words.Engine.Add(word, Words.UserDictionaryFile); Words.RaiseChanged(); });
            return menu;
        }

        private ContextMenuStrip EditMenu()
        {
            var menu = new ContextMenuStrip();
            menu.Items.Add("Cut", null, (o, e) => _box.Cut()).Enabled = _box.SelectionLength > 0;
            menu.Items.Add("Copy", null, (o, e) => _box.Copy()).Enabled = _box.SelectionLength > 0;
            menu.Items.Add("Paste", null, (o, e) => _box.Paste());
            return menu;
        }
    }

    /// <summary>What the underliner reads from its box.</summary>
    internal interface IAYTBoxSettings
    {
        ContextMenuStrip ContextMenuStripDefault { get; }
        ContextMenu ContextMenuDefault { get; }
        bool ShowCutCopyPasteContextMenu { get; }
        bool GetFocusOnContextMenu { get; }
        int UnderlineYOffset { get; }
    }

    /// <summary>A TextBox that RapidSpellAsYouType can underline.</summary>
    public class AYTTextBox : TextBox, IAYTTextBox, IAYTBoxSettings
    {
        private readonly TextBoxUnderliner _tbu;
        private const int WM_PAINT = 0x000F, WM_CONTEXTMENU = 0x007B;

        public AYTTextBox() { _tbu = new TextBoxUnderliner(this, this); ShowCutCopyPasteContextMenu = true; }

        public virtual ContextMenu ContextMenuDefault { get; set; }
        public ContextMenuStrip ContextMenuStripDefault { get; set; }
        public virtual bool ShowCutCopyPasteContextMenu { get; set; }
        public virtual bool GetFocusOnContextMenu { get; set; }
        public int UnderlineYOffset { get; set; }

        public TextBoxUnderliner GetTBU() { return _tbu; }

        void IAYTTextBox.AttachChecker(RapidSpellAsYouType checker) { _tbu.Checker = checker; _tbu.Recheck(); }

        protected override void WndProc(ref Message m)
        {
            if (m.Msg == WM_CONTEXTMENU) { _tbu.ShowMenu(PointToClient(MousePosition)); return; }
            base.WndProc(ref m);
            if (m.Msg == WM_PAINT) _tbu.Paint();
        }
    }

    /// <summary>A RichTextBox that RapidSpellAsYouType can underline.</summary>
    public class AYTRichTextBox : RichTextBox, IAYTTextBox, IAYTBoxSettings
    {
        private readonly TextBoxUnderliner _tbu;
        private const int WM_PAINT = 0x000F, WM_CONTEXTMENU = 0x007B;

        public AYTRichTextBox() { _tbu = new TextBoxUnderliner(this, this); ShowCutCopyPasteContextMenu = true; }

        public virtual ContextMenu ContextMenuDefault { get; set; }
        public ContextMenuStrip ContextMenuStripDefault { get; set; }
        public bool ShowCutCopyPasteContextMenu { get; set; }
        public bool GetFocusOnContextMenu { get; set; }
        public int UnderlineYOffset { get; set; }

        public TextBoxUnderliner GetTBU() { return _tbu; }

        void IAYTTextBox.AttachChecker(RapidSpellAsYouType checker) { _tbu.Checker = checker; _tbu.Recheck(); }

        protected override void WndProc(ref Message m)
        {
            if (m.Msg == WM_CONTEXTMENU) { _tbu.ShowMenu(PointToClient(MousePosition)); return; }
            base.WndProc(ref m);
            if (m.Msg == WM_PAINT) _tbu.Paint();
        }
    }
}
