using System;
using System.IO;
using System.Threading;
using NUnit.Framework;
using BriroZo.Zip;

namespace Stubs.Tests.Zip
{
    /// <summary>Backup and restore of inspections and libraries (R8, C3, C5) go through BriroZo.Zip.</summary>
    [TestFixture]
    public class BackupRestoreTests
    {
        private string _root;

        [SetUp]
        public void MakeFolders()
        {
            _root = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(Path.Combine(_root, "source", "Pictures"));
            File.WriteAllText(Path.Combine(_root, "source", "Inspection.xml"), "<inspection/>");
            File.WriteAllText(Path.Combine(_root, "source", "Notes.rtf"), "notes");
            File.WriteAllText(Path.Combine(_root, "source", "Pictures", "front.jpg"), "jpeg");
        }

        [TearDown]
        public void RemoveFolders()
        {
            if (Directory.Exists(_root)) Directory.Delete(_root, true);
        }

        /// <summary>Runs a start action and waits for Complete; a Cancel fails the test with its reason.</summary>
        private static void Run(Action<EventHandler, CancelEventHandler> hook, Action start)
        {
            var done = new ManualResetEvent(false);
            CancelEventArgs cancelled = null;
            hook((s, e) => done.Set(), (s, e) => { cancelled = e; done.Set(); });
            start();
            Assert.IsTrue(done.WaitOne(30000), "neither Complete nor Cancel was raised");
            if (cancelled != null) Assert.Fail("cancelled: " + cancelled.AbortType + " " + cancelled.Info);
        }

        private void BackupAndRestore(int packetSize)
        {
            string zip = Path.Combine(_root, "backup.zip"), target = Path.Combine(_root, "restored");
            var backup = new Backup(Path.Combine(_root, "source"), zip);
            Run((c, x) => { backup.Complete += (s, e) => c(s, e); backup.Cancel += x; }, () => backup.StartBackup(packetSize));
            Assert.IsTrue(File.Exists(zip));

            var restore = new Restore(target, zip);
            Run((c, x) => { restore.Complete += (s, e) => c(s, e); restore.Cancel += x; }, () => restore.StartRestore(packetSize > 0));

            Assert.AreEqual("<inspection/>", File.ReadAllText(Path.Combine(target, "Inspection.xml")));
            Assert.AreEqual("notes", File.ReadAllText(Path.Combine(target, "Notes.rtf")));
            Assert.AreEqual("jpeg", File.ReadAllText(Path.Combine(target, "Pictures", "front.jpg")));
            Assert.AreEqual(3, Directory.GetFiles(target, "*", SearchOption.AllDirectories).Length, "no part archives are left behind");
        }

        [Test]
        public void FolderTreeComesBackFromOneArchive()
        {
            BackupAndRestore(0);
        }

        [Test]
        public void FolderTreeComesBackFromPartArchives()
        {
            BackupAndRestore(2);
        }

        [Test]
        public void ABrokenArchiveCancelsAndRemovesTheTarget()
        {
            string target = Path.Combine(_root, "restored"), zip = Path.Combine(_root, "broken.zip");
            Directory.CreateDirectory(target);
            File.WriteAllText(zip, "not a zip file");
            var restore = new Restore(target, zip);
            var done = new ManualResetEvent(false);
            CancelEventArgs cancelled = null;
            restore.Cancel += (s, e) => { cancelled = e; done.Set(); };
            restore.Complete += (s, e) => done.Set();
            restore.StartRestore(false);
            Assert.IsTrue(done.WaitOne(30000));
            Assert.IsNotNull(cancelled);
            Assert.AreEqual(CancelEventArgs.AbortTypes.SystemAbort, cancelled.AbortType);
            // The target is removed after the Cancel event, when the restore thread ends.
            for (int i = 0; i < 100 && Directory.Exists(target); i++) Thread.Sleep(50);
            Assert.IsFalse(Directory.Exists(target));
        }
    }
}
