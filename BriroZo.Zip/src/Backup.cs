/*
 * Zips a source folder tree on a background thread into one backup file, or into several numbered
 * part archives of a fixed file count that are then packed into one outer archive. StartBackup
 * sets the part size and Execute runs ThreadStart on a new thread; ThreadStart counts the files,
 * creates the first part, walks the tree through addFolderTreeToZip (raising Update per file and
 * starting a new part when a part is full), then bundles or renames the parts. Cancel is raised on
 * abort or failure and Complete otherwise, both on the worker thread. The thread lives in a static
 * field, so while one backup runs, starting any other Backup instance does nothing.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.IO;
using System.Threading;

using Microsoft.VisualBasic;
using C1.C1Zip;

namespace BriroZo.Zip {
  /// <summary>Represents a file backup</summary>
  public class Backup {
    /// <summary>
    /// Handlers live in the per-instance EventHandlerList under a static key object; Update fires
    /// once per file added, on the worker thread.
    /// </summary>
    public event UpdateEventHandler Update {
      add { _eventList.AddHandler(_eventUpdate, value); }
      remove { this._eventList.RemoveHandler(_eventUpdate, value); }
    }

    protected virtual void OnUpdate(FileInfo file, int index, int count) {
      this.OnUpdate(new UpdateEventArgs(file, index, count));
    }

    protected virtual void OnUpdate(UpdateEventArgs args) {
      UpdateEventHandler handler = _eventList[_eventUpdate] as UpdateEventHandler;
      if (handler != null)
        handler(this, args);
    }

    public event CancelEventHandler Cancel {
      add { _eventList.AddHandler(_eventCancel, value); }
      remove { this._eventList.RemoveHandler(_eventCancel, value); }
    }

    protected virtual void OnCancel(CancelEventArgs.AbortTypes type, Exception info) {
      this.OnCancel(new CancelEventArgs(type, info));
    }

    protected virtual void OnCancel(CancelEventArgs args) {
      CancelEventHandler handler = _eventList[_eventCancel] as CancelEventHandler;
      if (handler != null)
        handler(this, args);
    }

    public event CompleteEventHandler Complete {
      add { _eventList.AddHandler(_eventComplete, value); }
      remove { this._eventList.RemoveHandler(_eventComplete, value); }
    }

    protected virtual void OnComplete() {
      // The static thread slot is cleared before handlers run, so a Complete handler can start a
      // new backup straight away.
      _thread = null;

      CompleteEventHandler handler = _eventList[_eventComplete] as CompleteEventHandler;
      if (handler != null)
        handler(this, EventArgs.Empty);
    }

    /// <summary>
    /// Key objects are static and shared by all instances; only the handler list is per instance.
    /// </summary>
    private static readonly object _eventUpdate = new object(), _eventCancel = new object(), _eventComplete = new object();
    private readonly EventHandlerList _eventList = new EventHandlerList();

    /// <summary>
    /// Part names append a three-digit index to the backup path, e.g. "backup.zip" with index 2
    /// gives "backup.zip.part002.zip".
    /// </summary>
    private const string PACKET_FILE_NAME = "{0}.part{1}.zip";
    private const string PACKET_KEY_FORMAT = "000";
    
    private readonly DirectoryInfo _sourceDir;
    private readonly FileInfo _backupFile;
    
    /// <summary>
    /// The same C1ZipFile object is reused for every part: it is closed and re-created under the
    /// next part name.
    /// </summary>
    private C1ZipFile _packetZip;
    private ArrayList _packetList;
    private int _packetSize, _packetIndex, _totalFileCount, _backupFileCount;
    private bool _wasCancelled;

    private static Thread _thread;

    /// <summary>Instantiates a new instance of a file backup.</summary>
    /// <remarks>The source path and the backup file names are required.</remarks>
    public Backup(string sourceDirPath, string backupFilePath)
      : this(new DirectoryInfo(sourceDirPath), new FileInfo(backupFilePath)) { }

    /// <summary>Instantiates a new instance of a file backup.</summary>
    /// <remarks>The source directory and the backup file names are required.</remarks>
    public Backup(DirectoryInfo sourceDir, string backupFilePath)
      : this(sourceDir, new FileInfo(backupFilePath)) { }

    /// <summary>Instantiates a new instance of a file backup.</summary>
    /// <remarks>The source directory and the backup file names are required.</remarks>
    public Backup(DirectoryInfo sourceDir, FileInfo backupFile) {
      _sourceDir = sourceDir;
      _backupFile = backupFile;
      _packetSize = 0;
    }

    /// <summary>
    /// Starts the recursive walk at depth 0.
    /// </summary>
    private void addFolderTreeToZip(C1ZipFile zipFile, DirectoryInfo folder) {
      this.addFolderTreeToZip(zipFile, folder, 0);
    }

    private void addFolderTreeToZip(C1ZipFile zipFile, DirectoryInfo folder, int level) {
      // Files of a folder are added before its subfolders are walked, each subfolder one level
      // deeper.
      foreach (FileInfo file in folder.GetFiles()) {
        zipFile.Entries.Add(file.FullName, level);
        // The index passed to Update is zero-based: the first file reports 0 of the total.
        this.OnUpdate(file, _backupFileCount, _totalFileCount); _backupFileCount++;
        
        // Rollover example with packet size 3: after the third file the count is 3, and 3 % 3 ==
        // 0, so part001 is closed and part002 is created. Because zipFile is the same object as
        // _packetZip, later entries go into the new part.
        if (_packetSize > 0 && (_backupFileCount % _packetSize) == 0) {
          _packetZip.CloseBatch(); _packetZip.Close(); _packetIndex++;
          
          _packetZip.Create(string.Format(PACKET_FILE_NAME, _backupFile.FullName, Strings.Format(_packetIndex, PACKET_KEY_FORMAT)));
          _packetList.Add(_packetZip.FileName); _packetZip.OpenBatch();
        }
      }
      
      foreach (DirectoryInfo subfolder in folder.GetDirectories())
        this.addFolderTreeToZip(zipFile, subfolder, level + 1);
    }

    private void ThreadStart() {
      try {
        // Per-run state is reset here, so a Backup instance can be started again after a run ends.
        _packetList = new ArrayList();
        _packetIndex = 1;
        _wasCancelled = false;
        
        #region summarize total file count
        Utils.IO.DeepPathInfo summary = Utils.IO.GetDeepPathInfo(_sourceDir.FullName);
        _totalFileCount = summary.TotalFiles;
        #endregion
        
        #region create and open first level archive
        // The first part is always created, even when splitting is off; in that case it ends up
        // holding every file.
        _packetZip = new C1ZipFile();
        _packetZip.Create(string.Format(PACKET_FILE_NAME, _backupFile.FullName, Strings.Format(_packetIndex, PACKET_KEY_FORMAT)));
        _packetList.Add(_packetZip.FileName); _packetZip.OpenBatch();
        #endregion

        // adjust memory threshold
        _packetZip.MemoryThreshold = 16000000;

        // Walks the whole tree; this raises Update per file and may create further parts.
        this.addFolderTreeToZip(_packetZip, _sourceDir);

        #region close newly created archive and move or create as part of packets
        _packetZip.CloseBatch(); _packetZip.Close();
        
        // Each part archive becomes one entry of the outer archive at the backup path.
        if (_packetSize > 0) {   // create third level archive
          C1ZipFile finalZip = new C1ZipFile();
          finalZip.Create(_backupFile.FullName); finalZip.OpenBatch();
          
          foreach (string part in _packetList)
            finalZip.Entries.Add(part);
          finalZip.CloseBatch(); finalZip.Close();
        } else {   // move to final location since second level archive has all files
          // FileInfo.MoveTo throws if the destination file already exists; that surfaces as a
          // SystemAbort.
          FileInfo root = new FileInfo(_packetList[0].ToString());
          root.MoveTo(_backupFile.FullName);
        }
        #endregion
      } catch (ThreadAbortException ex) {
        // ResetAbort stops the abort from being re-raised at the end of this catch, so the finally
        // block and the Cancel event run normally.
        Thread.ResetAbort(); _wasCancelled = true;
        this.OnCancel(CancelEventArgs.AbortTypes.UserAbort, ex);
      } catch (Exception ex) {
        _wasCancelled = true; this.OnCancel(CancelEventArgs.AbortTypes.SystemAbort, ex);
      } finally {
        // The part files are always removed: when splitting, they are already inside the outer
        // archive, and without splitting the single part was moved, so its old path is gone. A
        // failure here is reported as a SystemAbort with no exception attached.
        try {
          _packetZip.CloseBatch(); _packetZip.Close();
          foreach (string part in _packetList)
            File.Delete(part);
        } catch {
          _wasCancelled = true; this.OnCancel(CancelEventArgs.AbortTypes.SystemAbort, null);
        }

        // Complete is raised only when no Cancel was raised during this run.
        if (!_wasCancelled)
          this.OnComplete();
      }
    }

    /// <summary>
    /// Zero or a negative size turns splitting off. The call returns at once, since the work runs
    /// on the background thread.
    /// </summary>
    public void StartBackup(int packetSize) {
      _packetSize = (packetSize > 0) ? packetSize : 0;
      Execute(this);
    }

    /// <summary>
    /// Abort acts on the static thread, so this stops whichever backup is running, not only this
    /// instance's.
    /// </summary>
    public void CancelBackup() {
      Abort();
    }

    /// <summary>
    /// Deletes the backup file if it exists and frees the thread slot so a new backup can start.
    /// Each started run subscribes this handler once more to that instance's Cancel event.
    /// </summary>
    private static void worker_Cancel(object source, CancelEventArgs args) {
      Backup sender = (source as Backup);
      
      if (sender._backupFile.Exists) sender._backupFile.Delete();
      if (_thread != null) _thread = null;
    }

    private static void Execute(Backup worker) {
      // Only one backup thread can exist at a time across all instances; further calls are ignored
      // until the slot is cleared.
      if (_thread != null) return;

      worker.Cancel += new CancelEventHandler(worker_Cancel);
      _thread = new Thread(new System.Threading.ThreadStart(worker.ThreadStart));
      _thread.Start();
    }

    private static void Abort() {
      // The thread is read once into a local, because the worker clears _thread itself while it
      // finishes.
      Thread thread = _thread;
      if (thread == null || !thread.IsAlive) return;

      // Abort raises ThreadAbortException inside ThreadStart; Join waits until its catch and
      // finally blocks, including the Cancel event, have run.
      thread.Abort(); thread.Join(); _thread = null;
    }
  }

  /// <summary>Provides a parameter for file backup status events.</summary>
  public class UpdateEventArgs : EventArgs {
    private FileInfo _file;
    private int _index, _count;
    
    /// <summary>Instantiates a new instance of a status update event argument.</summary>
    public UpdateEventArgs(FileInfo file, int index, int count) {
      _file = file; _index = index; _count = count;
    }

    public FileInfo Info { get { return _file; } }
    public int FileIndex { get { return _index; } }
    public int TotalFiles { get { return _count; } }
  }

  /// <summary>Provides a parameter for backup cancel conditions.</summary>
  public class CancelEventArgs : EventArgs {
    private AbortTypes _type;
    private Exception _info;
   
    public enum AbortTypes {
      /// <summary>
      /// Cancel is another name for UserAbort and has the same value.
      /// </summary>
      SystemAbort, UserAbort, Cancel = UserAbort
    };

    /// <summary>Instantiates a new instance of a cancel condition event argument.</summary>
    public CancelEventArgs(AbortTypes type, Exception info) {
      _type = type; _info = info;
    }

    public AbortTypes AbortType { get { return _type; } }
    public Exception Info { get { return _info; } }
  }

  public delegate void UpdateEventHandler(object source, UpdateEventArgs args);
  public delegate void CancelEventHandler(object source, CancelEventArgs args);
  public delegate void CompleteEventHandler(object source, EventArgs args);
}
