// Shared source of the spelling stand-ins (C1Spell and Keyoti RapidSpell), compiled into each of
// them: words are checked and suggested by the NuGet package WeCantSpell.Hunspell with Debian's
// hunspell-en-us dictionary; user and custom dictionaries are plain word lists, one word a line.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using WeCantSpell.Hunspell;

namespace SpellingStandIn
{
    internal sealed class SpellEngine
    {
        internal const string SystemDic = "/usr/share/hunspell/en_US.dic";
        internal const string SystemAff = "/usr/share/hunspell/en_US.aff";
        private static readonly Dictionary<string, SpellEngine> Engines = new Dictionary<string, SpellEngine>(StringComparer.OrdinalIgnoreCase);

        private readonly WordList _words;
        private readonly HashSet<string> _extra = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        private readonly HashSet<string> _ignored = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        private readonly List<string> _loadedFiles = new List<string>();

        /// <summary>
        /// The engine for a main dictionary: a Hunspell .dic (with the .aff of the same name, else
        /// en_US.aff), or a plain word list used on top of en_US; Nothing or a missing file gives en_US.
        /// </summary>
        internal static SpellEngine Get(string mainDictFile)
        {
            string key = mainDictFile != null && File.Exists(mainDictFile) ? Path.GetFullPath(mainDictFile) : SystemDic;
            lock (Engines)
            {
                SpellEngine e;
                if (!Engines.TryGetValue(key, out e)) Engines[key] = e = new SpellEngine(key);
                return e;
            }
        }

        private SpellEngine(string dic)
        {
            if (dic != SystemDic && !IsHunspellDic(dic))
            {
                _words = WordList.CreateFromFiles(SystemDic, SystemAff);
                LoadWordList(dic);
                return;
            }
            string aff = Path.ChangeExtension(dic, ".aff");
            _words = WordList.CreateFromFiles(dic, File.Exists(aff) ? aff : SystemAff);
        }

        private static bool IsHunspellDic(string file)
        {
            using (var r = new StreamReader(file, Encoding.UTF8, true))
            {
                string first = r.ReadLine();
                int n;
                return first != null && int.TryParse(first.Trim(), out n);
            }
        }

        /// <summary>Adds the words of a word list (one a line) to the accepted words, once per file.</summary>
        internal void LoadWordList(string file)
        {
            if (string.IsNullOrEmpty(file) || !File.Exists(file)) return;
            string full = Path.GetFullPath(file);
            lock (_loadedFiles)
            {
                if (_loadedFiles.Contains(full)) return;
                _loadedFiles.Add(full);
            }
            foreach (string line in File.ReadAllLines(full))
                if (line.Trim().Length > 0) _extra.Add(line.Trim());
        }

        internal bool Check(string word)
        {
            if (string.IsNullOrEmpty(word) || _extra.Contains(word) || _ignored.Contains(word)) return true;
            foreach (char c in word) if (char.IsDigit(c)) return true;
            return _words.Check(word);
        }

        internal List<string> Suggest(string word) { return new List<string>(_words.Suggest(word)); }

        internal void IgnoreAll(string word) { _ignored.Add(word); }

        /// <summary>Accepts the word from now on and appends it to the user dictionary file, if any.</summary>
        internal void Add(string word, string userFile)
        {
            _extra.Add(word);
            if (string.IsNullOrEmpty(userFile)) return;
            string dir = Path.GetDirectoryName(Path.GetFullPath(userFile));
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            File.AppendAllText(userFile, word + Environment.NewLine);
        }

        /// <summary>Start and length of each word: letters, with apostrophes inside a word.</summary>
        internal static IEnumerable<KeyValuePair<int, int>> Words(string text)
        {
            int i = 0;
            while (i < text.Length)
            {
                if (!char.IsLetterOrDigit(text[i])) { i++; continue; }
                int start = i;
                while (i < text.Length && (char.IsLetterOrDigit(text[i]) ||
                       ((text[i] == '\'' || text[i] == '\u2019') && i + 1 < text.Length && char.IsLetter(text[i + 1]) && i > start))) i++;
                yield return new KeyValuePair<int, int>(start, i - start);
            }
        }

        /// <summary>The first word at or after from that the engine does not accept; start -1 when none.</summary>
        internal KeyValuePair<int, int> NextError(string text, int from)
        {
            foreach (var w in Words(text))
                if (w.Key >= from && !Check(text.Substring(w.Key, w.Value))) return w;
            return new KeyValuePair<int, int>(-1, 0);
        }
    }
}
