// Stand-in for ComponentOne C1Thesaurus (C1.Win.C1Thesaurus.C1Thesaurus), written from its caller in
// BriroZo Correction/CorrectionTools.vb: CheckWord shows the word's meanings and synonyms from Debian's
// mythes-en-us thesaurus and returns the word the user picks, or the word itself.
using System.ComponentModel;
using SpellingStandIn;

namespace C1.Win.C1Thesaurus
{
    public class C1Thesaurus : Component
    {
        public string CheckWord(string word)
        {
            using (var dlg = new ThesaurusDialog(word, MythesThesaurus.Default.Lookup(word)))
            {
                dlg.ShowDialog();
                return dlg.Result;
            }
        }
    }
}
