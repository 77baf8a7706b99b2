// Shared source of the thesaurus stand-ins (C1Thesaurus and Keyoti Thesaurus), compiled into each
// of them: meanings and synonyms read from Debian's mythes-en-us thesaurus
// (/usr/share/mythes/th_en_US_v2.idx and .dat), and the modal dialog that offers them.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace SpellingStandIn
{
    internal sealed class Meaning
    {
        public string PartOfSpeech;
        public List<string> Terms = new List<string>();
        public override string ToString() { return (Terms.Count > 0 ? Terms[0] : "") + " " + PartOfSpeech; }
    }

    internal sealed class MythesThesaurus
    {
        internal const string SystemIdx = "/usr/share/mythes/th_en_US_v2.idx";
        internal const string SystemDat = "/usr/share/mythes/th_en_US_v2.dat";
        private static MythesThesaurus _default;
        private readonly Dictionary<string, long> _index = new Dictionary<string, long>(StringComparer.OrdinalIgnoreCase);
        private readonly string _dat;

        internal static MythesThesaurus Default
        {
            get { lock (typeof(MythesThesaurus)) return _default ?? (_default = new MythesThesaurus(SystemIdx, SystemDat)); }
        }

        /// <summary>Reads the index: an encoding line, a count line, then "word|offset" lines.</summary>
        internal MythesThesaurus(string idx, string dat)
        {
            _dat = dat;
            if (!File.Exists(idx)) return;
            foreach (string line in File.ReadLines(idx, Encoding.UTF8))
            {
                int bar = line.LastIndexOf('|');
                long off;
                if (bar > 0 && long.TryParse(line.Substring(bar + 1), out off)) _index[line.Substring(0, bar)] = off;
            }
        }

        /// <summary>The meanings of a word: "(pos)|term|term..." lines after "word|count" in the data file.</summary>
        internal List<Meaning> Lookup(string word)
        {
            var result = new List<Meaning>();
            long off;
            if (string.IsNullOrEmpty(word) || !_index.TryGetValue(word.Trim(), out off)) return result;
            using (var fs = new FileStream(_dat, FileMode.Open, FileAccess.Read, FileShare.Read))
            {
                fs.Seek(off, SeekOrigin.Begin);
                using (var r = new StreamReader(fs, Encoding.UTF8))
                {
                    string head = r.ReadLine();
                    int count;
                    if (head == null || !int.TryParse(head.Substring(head.LastIndexOf('|') + 1), out count)) return result;
                    for (int i = 0; i < count; i++)
                    {
                        string line = r.ReadLine();
                        if (line == null) break;
                        string[] parts = line.Split('|');
                        var m = new Meaning { PartOfSpeech = parts[0] };
                        for (int p = 1; p < parts.Length; p++)
                        {
                            string t = parts[p];
                            if (t.EndsWith("(antonym)")) continue;
                            int paren = t.IndexOf(" (", StringComparison.Ordinal);
                            if (paren > 0) t = t.Substring(0, paren);
                            if (t.Length > 0 && !m.Terms.Contains(t)) m.Terms.Add(t);
                        }
                        result.Add(m);
                    }
                }
            }
            return result;
        }

        /// <summary>Every synonym of every meaning, once, without the word itself.</summary>
        internal List<string> AllSynonyms(string word)
        {
            var list = new List<string>();
            foreach (Meaning m in Lookup(word))
                foreach (string t in m.Terms)
                    if (!string.Equals(t, word.Trim(), StringComparison.OrdinalIgnoreCase) && !list.Contains(t)) list.Add(t);
            return list;
        }
    }

    /// <summary>Shows a word's meanings and synonyms; Replace returns the chosen word.</summary>
    internal sealed class ThesaurusDialog : Form
    {
        private readonly TextBox _replace = new TextBox();
        internal string Result { get; private set; }

        internal ThesaurusDialog(string word, List<Meaning> meanings)
        {
            Result = word;
            Text = "Thesaurus"; FormBorderStyle = FormBorderStyle.FixedDialog; MaximizeBox = MinimizeBox = false;
            ShowInTaskbar = false; StartPosition = FormStartPosition.CenterScreen; ClientSize = new Size(440, 280);
            var lstMeanings = new ListBox { Bounds = new Rectangle(10, 56, 200, 180) };
            var lstSynonyms = new ListBox { Bounds = new Rectangle(220, 56, 210, 180) };
            Controls.Add(new Label { Text = "Looked up: " + word, Bounds = new Rectangle(10, 8, 420, 18) });
            Controls.Add(new Label { Text = meanings.Count > 0 ? "Meanings:" : "No synonyms found.", Bounds = new Rectangle(10, 34, 200, 18) });
            Controls.Add(new Label { Text = "Replace with:", Bounds = new Rectangle(220, 8, 100, 18) });
            _replace.Bounds = new Rectangle(320, 6, 110, 22); _replace.Text = word;
            Controls.Add(_replace);
            Controls.Add(new Label { Text = "Synonyms:", Bounds = new Rectangle(220, 34, 200, 18) });
            foreach (Meaning m in meanings) lstMeanings.Items.Add(m);
            lstMeanings.SelectedIndexChanged += (s, e) =>
            {
                lstSynonyms.Items.Clear();
                var m = lstMeanings.SelectedItem as Meaning;
                if (m != null) foreach (string t in m.Terms) lstSynonyms.Items.Add(t);
            };
            lstSynonyms.SelectedIndexChanged += (s, e) => { if (lstSynonyms.SelectedItem != null) _replace.Text = lstSynonyms.SelectedItem.ToString(); };
            lstSynonyms.DoubleClick += (s, e) => { Result = _replace.Text; Close(); };
            Controls.Add(lstMeanings); Controls.Add(lstSynonyms);
            if (meanings.Count > 0) lstMeanings.SelectedIndex = 0;
            var ok = new Button { Text = "&Replace", Bounds = new Rectangle(250, 246, 85, 26) };
            ok.Click += (s, e) => { Result = _replace.Text; Close(); };
            var cancel = new Button { Text = "Cancel", Bounds = new Rectangle(345, 246, 85, 26) };
            cancel.Click += (s, e) => Close();
            Controls.Add(ok); Controls.Add(cancel);
            AcceptButton = ok; CancelButton = cancel;
        }
    }
}
