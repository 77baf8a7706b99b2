using System;
using System.IO;
using System.Threading;
using NUnit.Framework;
using BriroZo.Zip;

namespace CSharp.Tests.Zip
{
    /// <summary>Backup and restore of inspections and libraries go through BriroZo.Zip.</summary>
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
        public void ABrokenArchiveCancelsAndKeepsWhatTheTargetHeld()
        {
            string target = Path.Combine(_root, "restored"), zip = Path.Combine(_root, "broken.zip");
            Directory.CreateDirectory(target);
            File.WriteAllText(Path.Combine(target, "Earlier.xml"), "<earlier/>");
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
            // The restore thread's clean-up follows the Cancel event.
            Thread.Sleep(1000);
            Assert.AreEqual("<earlier/>", File.ReadAllText(Path.Combine(target, "Earlier.xml")));
        }

        /// <summary>The backup and restore dialogs' Cancel button stops the running thread and returns once its clean-up is over.</summary>
        [Test]
        public void CancellingARunningBackupOrRestoreReturnsAfterItsCleanUp()
        {
            for (int i = 0; i < 200; i++)
                File.WriteAllText(Path.Combine(_root, "source", "Pictures", "picture" + i + ".jpg"), new string('x', 50000));
            string zip = Path.Combine(_root, "backup.zip"), target = Path.Combine(_root, "restored");
            var started = new ManualResetEvent(false);
            CancelEventArgs cancelled = null;
            var backup = new Backup(Path.Combine(_root, "source"), zip);
            backup.Update += (s, e) => started.Set();
            backup.Cancel += (s, e) => cancelled = e;
            backup.StartBackup(0);
            Assert.IsTrue(started.WaitOne(30000));
            backup.CancelBackup();
            Assert.AreEqual(CancelEventArgs.AbortTypes.UserAbort, cancelled.AbortType);
            Assert.IsFalse(File.Exists(zip));

            Run((c, x) => { backup.Complete += (s, e) => c(s, e); backup.Cancel += x; }, () => backup.StartBackup(0));
            Directory.CreateDirectory(target);
            File.WriteAllText(Path.Combine(target, "Earlier.xml"), "<earlier/>");
            started.Reset(); cancelled = null;
            var restore = new Restore(target, zip);
            restore.Update += (s, e) => started.Set();
            restore.Cancel += (s, e) => cancelled = e;
            restore.StartRestore(false);
            Assert.IsTrue(started.WaitOne(30000));
            restore.CancelRestore();
            Assert.AreEqual(CancelEventArgs.AbortTypes.UserAbort, cancelled.AbortType);
            Assert.AreEqual(new[] { Path.Combine(target, "Earlier.xml") }, Directory.GetFiles(target, "*", SearchOption.AllDirectories),
                "the files the restore wrote are gone and the earlier one is kept");
        }
    }
}
