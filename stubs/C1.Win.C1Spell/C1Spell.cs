// Stand-in for ComponentOne C1Spell (C1.Win.C1Spell.C1Spell and the types its callers name), written
// from BriroZo Correction/CorrectionTools.vb and DorraNex.Commercial.Desktop Main.vb. Words are checked by SpellingStandIn
// (WeCantSpell.Hunspell, Debian's en_US); MainDictFile may name a Hunspell .dic or a word list;
// CustomDictFiles are word lists, and words the user adds go to the first of them.
using System;
using System.ComponentModel;
using System.Windows.Forms;
using SpellingStandIn;

namespace C1.Win.C1Spell
{
    public enum BadWordDialogEnum { General, Simple }
    public enum DialogActionEnum { Ignore, IgnoreAll, Change, ChangeAll, Add, Cancel }

    public class DialogActionEventArgs : EventArgs
    {
        public DialogActionEventArgs(DialogActionEnum action) { Action = action; }
        public DialogActionEnum Action { get; private set; }
    }

    public delegate void DialogActionEventHandler(object sender, DialogActionEventArgs e);

    /// <summary>Settings of the spelling dialog.</summary>
    public class DialogProperties
    {
        public string Title { get; set; }
    }

    public class C1Spell : Component
    {
        private readonly DialogProperties _dialogProp = new DialogProperties { Title = "Check Spelling" };
        private string[] _customDictFiles = new string[0];

        public event DialogActionEventHandler DialogAction;

        public string MainDictFile { get; set; }
        public string[] CustomDictFiles { get { return _customDictFiles; } set { _customDictFiles = value ?? new string[0]; } }
        public bool IsOptionSettingFixed { get; set; }
        public bool OptionBtnVisible { get; set; }
        public DialogProperties DialogProp { get { return _dialogProp; } }

        private SpellEngine Engine()
        {
            SpellEngine e = SpellEngine.Get(MainDictFile);
            foreach (string f in _customDictFiles) e.LoadWordList(f);
            return e;
        }

        private string UserFile { get { return _customDictFiles.Length > 0 ? _customDictFiles[0] : null; } }

        private void Notify(SpellAction a)
        {
            if (DialogAction != null) DialogAction(this, new DialogActionEventArgs((DialogActionEnum)(int)a));
        }

        /// <summary>Checks a string through the dialog and returns it with the user's changes.</summary>
        public string CheckString(string text, BadWordDialogEnum dialogType)
        {
            var target = new StringTarget(text);
            SpellCheckRun.Check(target, Engine(), _dialogProp.Title, UserFile, Notify);
            return target.Text;
        }

        /// <summary>Checks a text box in place, selecting each word it asks about.</summary>
        public void CheckControl(Control control)
        {
            var box = control as TextBoxBase;
            if (box == null) { control.Text = CheckString(control.Text, BadWordDialogEnum.General); return; }
            SpellCheckRun.Check(new TextBoxTarget(box), Engine(), _dialogProp.Title, UserFile, Notify);
        }
    }
}
