// Stand-in for ComponentOne C1Zip (C1.C1Zip.C1ZipFile, C1ZipEntry, C1ZipEntryCollection), written
// from its callers in BriroZo.Zip Backup.cs/Restore.cs. Archives are real zip files read and written with
// System.IO.Compression.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;

namespace C1.C1Zip
{
    /// <summary>A zip file on disk: Create or Open it, add or extract entries, Close it.</summary>
    public class C1ZipFile
    {
        private readonly C1ZipEntryCollection _entries;
        private string _fileName;
        private ZipArchive _batch;
        private bool _fresh;

        public C1ZipFile() { _entries = new C1ZipEntryCollection(this); }

        public string FileName { get { return _fileName; } }

        /// <summary>Kept for the callers; entries are always streamed to disk.</summary>
        public int MemoryThreshold { get; set; }

        public C1ZipEntryCollection Entries { get { return _entries; } }

        /// <summary>Creates a new empty archive, replacing any file of that name.</summary>
        public void Create(string fileName)
        {
            Close();
            string full = Path.GetFullPath(fileName);
            string dir = Path.GetDirectoryName(full);
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            using (var fs = new FileStream(full, FileMode.Create, FileAccess.ReadWrite))
            using (new ZipArchive(fs, ZipArchiveMode.Create)) { }
            _fileName = full; _fresh = true;
        }

        /// <summary>Opens an existing archive; a missing file is created empty.</summary>
        public void Open(string fileName)
        {
            Close();
            string full = Path.GetFullPath(fileName);
            if (!File.Exists(full)) { Create(full); return; }
            using (OpenArchive(ZipArchiveMode.Read, full)) { }
            _fileName = full;
        }

        public void Close() { CloseBatch(); _fileName = null; _fresh = false; }

        /// <summary>
        /// Keeps the archive open for many Adds until CloseBatch writes it; a newly created archive
        /// is streamed to disk as entries are added.
        /// </summary>
        public void OpenBatch()
        {
            if (_batch == null) _batch = OpenArchive(_fresh ? ZipArchiveMode.Create : ZipArchiveMode.Update);
        }

        public void CloseBatch()
        {
            if (_batch == null) return;
            _batch.Dispose(); _batch = null; _fresh = false;
        }

        internal ZipArchive BeginUpdate() { return _batch ?? OpenArchive(ZipArchiveMode.Update); }
        internal void EndUpdate(ZipArchive zip) { if (zip != _batch) zip.Dispose(); }

        internal ZipArchive OpenArchive(ZipArchiveMode mode) { return OpenArchive(mode, _fileName); }

        private static ZipArchive OpenArchive(ZipArchiveMode mode, string file)
        {
            if (file == null) throw new InvalidOperationException("No zip file is open.");
            var fs = new FileStream(file, mode == ZipArchiveMode.Read ? FileMode.Open : FileMode.OpenOrCreate,
                mode == ZipArchiveMode.Read ? FileAccess.Read : FileAccess.ReadWrite, FileShare.Read);
            return new ZipArchive(fs, mode, false);
        }
    }

    /// <summary>One entry of an archive, named with '/' between folders.</summary>
    public class C1ZipEntry
    {
        internal C1ZipEntry(string fileName) { FileName = fileName; }

        public string FileName { get; private set; }

        /// <summary>Entries whose name ends with '/' are folders.</summary>
        public FileAttributes Attributes
        {
            get { return FileName.EndsWith("/") ? FileAttributes.Directory : FileAttributes.Archive; }
        }
    }

    /// <summary>The entries of an open archive; read from the file each time it is listed.</summary>
    public class C1ZipEntryCollection : IEnumerable
    {
        private readonly C1ZipFile _owner;

        internal C1ZipEntryCollection(C1ZipFile owner) { _owner = owner; }

        private List<C1ZipEntry> Read()
        {
            var list = new List<C1ZipEntry>();
            using (var zip = _owner.OpenArchive(ZipArchiveMode.Read))
                foreach (var e in zip.Entries)
                    list.Add(new C1ZipEntry(e.FullName));
            return list;
        }

        public int Count { get { return Read().Count; } }

        public IEnumerator GetEnumerator() { return Read().GetEnumerator(); }

        /// <summary>Adds a file under its own name.</summary>
        public void Add(string fileName) { Add(fileName, 0); }

        /// <summary>
        /// Adds a file, naming the entry with the file name and pathLevels folders above it
        /// (0 gives "a.txt", 1 gives "sub/a.txt"). An entry of the same name is replaced.
        /// </summary>
        public void Add(string fileName, int pathLevels)
        {
            string full = Path.GetFullPath(fileName);
            string name = Path.GetFileName(full);
            string dir = Path.GetDirectoryName(full);
            for (int i = 0; i < pathLevels && !string.IsNullOrEmpty(dir); i++)
            {
                string part = Path.GetFileName(dir);
                if (string.IsNullOrEmpty(part)) break;
                name = part + "/" + name;
                dir = Path.GetDirectoryName(dir);
            }
            Add(fileName, name);
        }

        /// <summary>Adds a file under the given entry name.</summary>
        private void Add(string fileName, string entryName)
        {
            var zip = _owner.BeginUpdate();
            try
            {
                if (zip.Mode == ZipArchiveMode.Update)
                {
                    var old = zip.GetEntry(entryName);
                    if (old != null) old.Delete();
                }
                var entry = zip.CreateEntry(entryName, CompressionLevel.Optimal);
                entry.LastWriteTime = File.GetLastWriteTime(fileName);
                using (var src = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                using (var dst = entry.Open())
                    src.CopyTo(dst);
            }
            finally { _owner.EndUpdate(zip); }
        }

        /// <summary>Extracts an entry to a file, creating its folder and replacing the file.</summary>
        public void Extract(string entryName, string destFileName)
        {
            using (var zip = _owner.OpenArchive(ZipArchiveMode.Read))
            {
                var entry = zip.GetEntry(entryName);
                if (entry == null) throw new ArgumentException("Entry not found in zip file: " + entryName);
                string full = Path.GetFullPath(destFileName);
                string dir = Path.GetDirectoryName(full);
                if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
                using (var src = entry.Open())
                using (var dst = new FileStream(full, FileMode.Create, FileAccess.Write))
                    src.CopyTo(dst);
                File.SetLastWriteTime(full, entry.LastWriteTime.DateTime);
            }
        }
    }
}
