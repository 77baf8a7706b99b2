using System.Drawing;
using System.IO;
using System.Windows.Forms;
using NUnit.Framework;
using WindowStateManager = BriroZo.Utils.UI.Forms.WindowStateManager;

namespace CSharp.Tests.BriroZo
{
    /// <summary>
    /// The Commercial desktop's dialogs (DorraNex.Commercial.Desktop, DorraNex.Common.Controls LookupListEditorDialog) keep their place and size
    /// between runs through WindowStateManager.Save and Load.
    /// </summary>
    [TestFixture]
    public class WindowStateManagerTests
    {
        private string _file;

        [SetUp]
        public void UseTempFile()
        {
            _file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".WindowStates");
            WindowStateManager.DataFile = new FileInfo(_file);
        }

        [TearDown]
        public void RemoveFile()
        {
            File.Delete(_file);
        }

        private static Form NewDialog()
        {
            return new Form { Name = "CreateLibraryDialog", StartPosition = FormStartPosition.Manual, Location = new Point(10, 20), Size = new Size(300, 200) };
        }

        [Test]
        public void ASavedDialogComesBackWhereItWas()
        {
            using (Form saved = NewDialog())
            {
                saved.CreateControl();
                saved.Location = new Point(120, 80);
                saved.Size = new Size(420, 310);
                WindowStateManager.Save(saved);
            }

            Assert.IsTrue(File.Exists(_file));
            using (Form loaded = NewDialog())
            {
                Assert.IsTrue(WindowStateManager.Load(loaded, WindowStateManager.WindowStateSaveType.SizeAndPosition, true));
                Assert.AreEqual(new Point(120, 80), loaded.Location);
                Assert.AreEqual(new Size(420, 310), loaded.Size);
            }
        }

        [Test]
        public void LocationOnlyLeavesTheSize()
        {
            using (Form saved = NewDialog())
            {
                saved.CreateControl();
                saved.Location = new Point(50, 60);
                saved.Size = new Size(500, 400);
                WindowStateManager.Save(saved);
            }

            using (Form loaded = NewDialog())
            {
                WindowStateManager.Load(loaded, WindowStateManager.WindowStateSaveType.Location, true);
                Assert.AreEqual(new Point(50, 60), loaded.Location);
                Assert.AreEqual(new Size(300, 200), loaded.Size);
            }
        }

        [Test]
        public void ADialogNeverSavedIsLeftAlone()
        {
            using (Form loaded = NewDialog())
            {
                loaded.Name = "NeverSaved";
                Assert.IsFalse(WindowStateManager.Load(loaded));
                Assert.AreEqual(new Point(10, 20), loaded.Location);
            }
        }
    }
}
