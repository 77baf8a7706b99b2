// Shared source of the spelling stand-ins (C1Spell and Keyoti RapidSpell): the modal spelling
// dialog and the loop that walks a text, asks about each word the engine rejects and applies the
// answer (ignore, ignore all, change, change all, add, cancel).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Text;
using System.Windows.Forms;

namespace SpellingStandIn
{
    internal enum SpellAction { Ignore, IgnoreAll, Change, ChangeAll, Add, Cancel }

    /// <summary>A text being checked: a string or the text of a text box.</summary>
    internal interface ISpellTarget
    {
        string Text { get; }
        void Replace(int start, int length, string text);
        void Show(int start, int length);
    }

    internal sealed class StringTarget : ISpellTarget
    {
        private readonly StringBuilder _sb;
        public StringTarget(string text) { _sb = new StringBuilder(text ?? ""); }
        public string Text { get { return _sb.ToString(); } }
        public void Replace(int start, int length, string text) { _sb.Remove(start, length).Insert(start, text); }
        public void Show(int start, int length) { }
    }

    /// <summary>Replacing through the selection keeps a rich text box's formatting.</summary>
    internal sealed class TextBoxTarget : ISpellTarget
    {
        private readonly TextBoxBase _box;
        public TextBoxTarget(TextBoxBase box) { _box = box; }
        public string Text { get { return _box.Text; } }
        public void Replace(int start, int length, string text) { _box.Select(start, length); _box.SelectedText = text; }
        public void Show(int start, int length) { _box.HideSelection = false; _box.Select(start, length); _box.ScrollToCaret(); }
    }

    internal static class SpellCheckRun
    {
        /// <summary>Checks the whole target; returns False when the user cancelled.</summary>
        internal static bool Check(ISpellTarget target, SpellEngine engine, string title, string userFile, Action<SpellAction> notify)
        {
            var changeAll = new Dictionary<string, string>(StringComparer.Ordinal);
            int pos = 0;
            while (true)
            {
                string text = target.Text;
                var err = engine.NextError(text, pos);
                if (err.Key < 0) return true;
                string word = text.Substring(err.Key, err.Value);
                string rep;
                if (changeAll.TryGetValue(word, out rep))
                {
                    target.Replace(err.Key, err.Value, rep); pos = err.Key + rep.Length; continue;
                }
                target.Show(err.Key, err.Value);
                SpellAction action;
                using (var dlg = new SpellDialog(title, text, err.Key, err.Value, engine.Suggest(word)))
                {
                    dlg.ShowDialog();
                    action = dlg.Action; rep = dlg.Replacement;
                }
                if (notify != null) notify(action);
                switch (action)
                {
                    case SpellAction.Cancel: return false;
                    case SpellAction.Ignore: pos = err.Key + err.Value; break;
                    case SpellAction.IgnoreAll: engine.IgnoreAll(word); break;
                    case SpellAction.Add: engine.Add(word, userFile); break;
                    case SpellAction.ChangeAll:
                        changeAll[word] = rep; target.Replace(err.Key, err.Value, rep); pos = err.Key + rep.Length; break;
                    case SpellAction.Change:
                        target.Replace(err.Key, err.Value, rep); pos = err.Key + rep.Length; break;
                }
            }
        }
    }

    internal sealed class SpellDialog : Form
    {
        private readonly TextBox _changeTo = new TextBox();
        private readonly ListBox _suggestions = new ListBox();

        internal SpellAction Action { get; private set; }
        internal string Replacement { get { return _changeTo.Text; } }

        internal SpellDialog(string title, string text, int start, int length, List<string> suggestions)
        {
            Text = string.IsNullOrEmpty(title) ? "Check Spelling" : title;
            FormBorderStyle = FormBorderStyle.FixedDialog; MaximizeBox = MinimizeBox = false; ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterScreen; ClientSize = new Size(430, 260);
            Action = SpellAction.Cancel;

            var context = new RichTextBox { ReadOnly = true, Bounds = new Rectangle(10, 28, 300, 60), Text = Context(text, start, length) };
            int ws = context.Text.IndexOf(text.Substring(start, length), StringComparison.Ordinal);
            if (ws >= 0) { context.Select(ws, length); context.SelectionColor = Color.Red; }
            Controls.Add(new Label { Text = "Not in dictionary:", Bounds = new Rectangle(10, 8, 300, 18) });
            Controls.Add(context);
            Controls.Add(new Label { Text = "Change to:", Bounds = new Rectangle(10, 96, 300, 18) });
            _changeTo.Bounds = new Rectangle(10, 116, 300, 22);
            Controls.Add(_changeTo);
            Controls.Add(new Label { Text = "Suggestions:", Bounds = new Rectangle(10, 144, 300, 18) });
            _suggestions.Bounds = new Rectangle(10, 164, 300, 86);
            _suggestions.Items.AddRange(suggestions.ToArray());
            _suggestions.SelectedIndexChanged += (s, e) => { if (_suggestions.SelectedItem != null) _changeTo.Text = _suggestions.SelectedItem.ToString(); };
            _suggestions.DoubleClick += (s, e) => Finish(SpellAction.Change);
            Controls.Add(_suggestions);
            _changeTo.Text = suggestions.Count > 0 ? suggestions[0] : text.Substring(start, length);

            int y = 28;
            foreach (var b in new[] { Tuple.Create("&Ignore", SpellAction.Ignore), Tuple.Create("I&gnore All", SpellAction.IgnoreAll),
                                      Tuple.Create("&Change", SpellAction.Change), Tuple.Create("Change A&ll", SpellAction.ChangeAll),
                                      Tuple.Create("&Add", SpellAction.Add), Tuple.Create("Cancel", SpellAction.Cancel) })
            {
                var act = b.Item2;
                var btn = new Button { Text = b.Item1, Bounds = new Rectangle(320, y, 100, 26) };
                btn.Click += (s, e) => Finish(act);
                Controls.Add(btn);
                if (act == SpellAction.Change) AcceptButton = btn;
                if (act == SpellAction.Cancel) CancelButton = btn;
                y += 34;
            }
        }

        private void Finish(SpellAction action) { Action = action; Close(); }

        /// <summary>The words around the error, on one line.</summary>
        private static string Context(string text, int start, int length)
        {
            int a = Math.Max(0, start - 60), b = Math.Min(text.Length, start + length + 60);
            return text.Substring(a, b - a).Replace('\n', ' ').Replace('\r', ' ');
        }
    }
}
