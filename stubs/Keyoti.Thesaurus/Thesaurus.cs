// Stand-in for Keyoti Thesaurus (Keyoti.Thesaurus.Windows.Thesaurus and its ThesaurusEngine), written
// from its caller BriroZo.Spelling Thesaurus.vb: GetAllSynonyms lists every synonym of a word from Debian's
// mythes-en-us thesaurus.
using System.Collections;
using System.ComponentModel;
using SpellingStandIn;

namespace Keyoti.Thesaurus.Windows
{
    public class Thesaurus : Component
    {
        private readonly ThesaurusEngine _engine = new ThesaurusEngine();

        public ThesaurusEngine ThesaurusEngine { get { return _engine; } }
    }

    public class ThesaurusEngine
    {
        /// <summary>The synonyms of all meanings of the word, each once; empty when it is unknown.</summary>
        public ArrayList GetAllSynonyms(string word)
        {
            return new ArrayList(MythesThesaurus.Default.AllSynonyms(word ?? ""));
        }
    }
}
