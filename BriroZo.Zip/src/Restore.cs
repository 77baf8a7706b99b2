/*
 * Extracts a backup archive into a target folder on a background thread. With packets enabled,
 * each entry of the outer archive is taken to be a part archive: it is extracted, counted, then
 * opened and unpacked next to itself, and deleted. Every written file path is recorded in
 * _restoredList, so a cancel or failure deletes what this run wrote. resolveEntryPath rejects
 * entry names that would resolve outside their base folder, which turns such an entry into a
 * failure. As in Backup, a static thread field lets only one restore run at a time, and the
 * outcome is reported through the Cancel or Complete event.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.IO;
using System.Threading;

using Microsoft.VisualBasic;
using C1.C1Zip;

namespace BriroZo.Zip {
  /// <summary>Represents a file restoration</summary>
  public class Restore {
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

    /// <summary>
    /// Clears the thread slot before raising Complete, so a handler can start another restore.
    /// </summary>
    protected virtual void OnComplete() {
      _thread = null;

      CompleteEventHandler handler = _eventList[_eventComplete] as CompleteEventHandler;
      if (handler != null)
        handler(this, EventArgs.Empty);
    }

    private static readonly object _eventUpdate = new object(), _eventCancel = new object(), _eventComplete = new object();
    private readonly EventHandlerList _eventList = new EventHandlerList();
    
    private readonly DirectoryInfo _targetDir;
    private readonly FileInfo _restoreFile;

    /// <summary>
    /// Paths of extracted part archives still to be unpacked; they are deleted after a successful
    /// run.
    /// </summary>
    private ArrayList _packetList;
    /// <summary>Holds the paths of the files written by this restore.</summary>
    private ArrayList _restoredList;
    private bool _wasCancelled, _usesPackets;
    
    private static Thread _thread;

    /// <summary>Instantiates a new instance of a file restoration.</summary>
    /// <remarks>The target path and the restore file names are required.</remarks>
    public Restore(string targetDirPath, string restoreFilePath)
      : this(new DirectoryInfo(targetDirPath), new FileInfo(restoreFilePath)) { }

    /// <summary>Instantiates a new instance of a file restoration.</summary>
    /// <remarks>The target directory and the restore file names are required.</remarks>
    public Restore(DirectoryInfo targetDir, string restoreFilePath)
      : this(targetDir, new FileInfo(restoreFilePath)) { }

    /// <summary>Instantiates a new instance of a file restoration.</summary>
    /// <remarks>The target directory and the restore file names are required.</remarks>
    public Restore(DirectoryInfo targetDir, FileInfo restoreFile) {
      _targetDir = targetDir;
      _restoreFile = restoreFile;
    }

    private void ThreadStart() {
      try {
        _packetList = new ArrayList();
        _restoredList = new ArrayList();
        _wasCancelled = false;
        
        int totalFileCount = 0, filesProcessed = 0;
        C1ZipFile backupZip = new C1ZipFile(), packetZip = new C1ZipFile();
        
        // determine total number of files
        backupZip.Open(_restoreFile.FullName); totalFileCount += backupZip.Entries.Count;
       
        // extract the allocated target set from the archive
        foreach (C1ZipEntry entry in backupZip.Entries) {
          // The path is recorded before extracting, so a half-written file is also removed if the
          // run is cancelled.
          string node = resolveEntryPath(_targetDir.FullName, entry.FileName);
          _restoredList.Add(node);
          backupZip.Entries.Extract(entry.FileName, node);
          // Worked example with two parts of 5 files each: the first part reports 1 of 2, the
          // total then grows to 7, the second part reports 2 of 7 and raises it to 12, and the
          // packed files report 3 to 12 of 12.
          this.OnUpdate(new FileInfo(node), ++filesProcessed, totalFileCount);
          
          // count the packet contents and keep the packets for complete restoration
          if (_usesPackets) {
            packetZip.Open(node); totalFileCount += packetZip.Entries.Count; packetZip.Close();
            _packetList.Add(node);
          }
        }
        backupZip.Close();

        if (_usesPackets) {
          foreach (string packetFile in _packetList) {
            FileInfo packet = new FileInfo(packetFile);
            packetZip.Open(packet.FullName);
            
            // extract packet contents
            foreach (C1ZipEntry entry in packetZip.Entries) {
              // Entries of a part are resolved against the folder that holds the part itself.
              string node = resolveEntryPath(Utils.IO.FixPath(packet.DirectoryName, true), entry.FileName);
              
              // Directory entries only create the folder and are not recorded for removal.
              if ((entry.Attributes & FileAttributes.Directory) != 0) {
                Utils.IO.EnsurePathExists(node);
              } else {
                FileInfo target = new FileInfo(node);
                Utils.IO.EnsurePathExists(target.DirectoryName);
                
                _restoredList.Add(target.FullName);
                packetZip.Entries.Extract(entry.FileName, target.FullName);
                this.OnUpdate(target, ++filesProcessed, totalFileCount);
              }
            }
            packetZip.Close();
            // Each part is deleted as soon as it is unpacked, so after a full run the cleanup at
            // the end finds nothing left.
            packet.Delete();
          }
        }
      } catch (ThreadAbortException ex) {
        // ResetAbort keeps the abort from being re-raised, so the rollback in finally runs to
        // completion.
        Thread.ResetAbort(); _wasCancelled = true;
        this.OnCancel(CancelEventArgs.AbortTypes.UserAbort, ex);
      } catch (Exception ex) {
        _wasCancelled = true; this.OnCancel(CancelEventArgs.AbortTypes.SystemAbort, ex);
      } finally {
        if (_wasCancelled) {
          // On any cancel or failure the files written by this restore are deleted; other files
          // in the target folder are kept.
          foreach (string restored in _restoredList)
            if (File.Exists(restored)) File.Delete(restored);
        } else {
          // On success, leftover part files are removed; the File.Exists checks skip parts already
          // deleted during unpacking.
          foreach (string part in _packetList)
            if (File.Exists(part)) File.Delete(part);
          this.OnComplete();
        }
      }
    }

    /// <summary>
    /// Forward slashes are turned into backslashes. The base folder gets a trailing separator so
    /// the prefix test cannot match a sibling folder: "C:\target" becomes "C:\target\", so
    /// "C:\target2\x" is rejected. An entry such as "..\x.txt", or an absolute name (which
    /// Path.Combine returns unchanged), resolves outside the base and throws IOException, which the
    /// caller handles as a SystemAbort and rolls back.
    /// </summary>
    private static string resolveEntryPath(string baseDir, string entryName) {
      string root = Path.GetFullPath(baseDir);
      if (!root.EndsWith(Path.DirectorySeparatorChar.ToString()))
        root += Path.DirectorySeparatorChar;

      string full = Path.GetFullPath(Path.Combine(root, entryName.Replace("/", @"\")));
      if (!full.StartsWith(root, StringComparison.OrdinalIgnoreCase))
        throw new IOException(string.Format("Archive entry '{0}' lies outside of the target folder.", entryName));
      return full;
    }

    /// <summary>
    /// When the flag is false, outer entries are extracted as plain files and nothing is unpacked
    /// further.
    /// </summary>
    public void StartRestore(bool usesPackets) {
      _usesPackets = usesPackets;
      Execute(this);
    }

    public void CancelRestore() {
      Abort();
    }

    /// <summary>
    /// Frees the thread slot; it runs from the worker's catch blocks on abort or failure.
    /// </summary>
    private static void worker_Cancel(object source, CancelEventArgs args) {
      _thread = null;
    }

    private static void Execute(Restore worker) {
      // While any restore thread is recorded, this call is ignored.
      if (_thread != null) return;

      worker.Cancel += new CancelEventHandler(worker_Cancel);
      _thread = new Thread(new System.Threading.ThreadStart(worker.ThreadStart));
      _thread.Start();
    }

    private static void Abort() {
      Thread thread = _thread;
      if (thread == null || !thread.IsAlive) return;

      // _thread is not cleared here; worker_Cancel clears it while the aborted thread raises
      // Cancel, and Join waits for that to happen.
      thread.Abort(); thread.Join();
    }
  }
}
