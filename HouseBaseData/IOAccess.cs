/*
 * Wraps file and directory operations so that each change inside a house base is recorded for
 * cloud sync before the operation runs. The public helpers and the IOStreamWriter subclass all
 * lead into AddToChangeQueue. It resolves the house base root, makes the path root-relative,
 * touches a LastWrite.txt marker for some Actors and Sensors files and hands a ChangeQueueEntry to
 * HBCloudSync. The derived cloud root is cached in a static field. Per-house-base timing
 * statistics are kept in a static concurrent dictionary and dumped to a log once an hour.
 */
using System;
using System.Collections.Concurrent;
using System.Linq;
using System.IO;
using System.Text;
using HouseBaseData.Controls;
using HouseBaseData.Controls.CloudSync;
using HouseBaseData.Log;
using CloudSync = HouseBaseData.Controls.CloudSync;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Array = System.Array;
using Encoding = System.Text.Encoding;
using File = System.IO.File;
using Guid = System.Guid;

namespace HouseBaseData
{
    public class IOAccess
    {
        #region private fields
        /// <summary>
        /// Target of the hourly statistics dump in AddFileStatistic; FlushLog is called after each
        /// dump.
        /// </summary>
        private static LogWriter _logWriter = new LogWriter(@"C:\altaVio\CloudDataStore\Logs\IOAccess\", GlobalParameters.ApplicationName + "-FileAccessStatistic", true);

        /// <summary>
        /// Start of the current statistics window, compared against DateTime.Now to trigger the
        /// hourly dump.
        /// </summary>
        private static DateTime _fileAccessStatisticLastWritten = DateTime.Now;

        /// <summary>
        /// Keyed by the house base folder name and cleared after each dump, so every window starts
        /// from zero.
        /// </summary>
        private static ConcurrentDictionary<string, HouseBaseStatistic> _fileAccessStatistics =
          new ConcurrentDictionary<string, HouseBaseStatistic>();

        /// <summary>
        /// Holds the call count and summed duration for one house base. Average = TotalTime /
        /// Counter, so 3 calls totalling 30 ms give 10. ToString then yields "3;30;10", the
        /// semicolon layout written by AddFileStatistic.
        /// </summary>
        private class HouseBaseStatistic
        {
            public void Increment(double millis)
            {
                lock (obj)
                {
                    counter++;
                    totalTime += millis;
                }
            }

            public int Counter { get { return counter; } }

            private int counter;

            public double TotalTime { get { return totalTime; } }

            /// <summary>
            /// This lock object is static, so one lock serializes Increment across every instance,
            /// not per house base.
            /// </summary>
            private static readonly object obj = new object();

            private double totalTime;

            public double Average { get { return TotalTime / Counter; } }

            public override string ToString()
            {
                return Counter + ";" + TotalTime + ";" + Average;
            }
        }

        #endregion

        #region public IOStreamWriter nested class
        /// <summary>
        /// A StreamWriter that queues a FileChange entry carrying the written text before each
        /// string Write or WriteLine. Only these two string overloads are overridden; other Write
        /// overloads go straight to the base class.
        /// </summary>
        public class IOStreamWriter : StreamWriter
        {
            #region private fields

            private string _fullpath = null;

            #endregion
            public IOStreamWriter(string path)
              : base(path)
            {
                // Stored as an absolute path so AddToChangeQueue can compare it with the house
                // base root whatever the current directory is.
                _fullpath = System.IO.Path.GetFullPath(path);
            }
            public IOStreamWriter(string path, bool append)
              : base(path, append)
            {
                _fullpath = Path.GetFullPath(path);
            }

            public IOStreamWriter(string path, bool append, Encoding encoding)
              : base(path, append, encoding)
            {
                _fullpath = Path.GetFullPath(path);
            }

            public IOStreamWriter(string path, bool append, Encoding encoding, int bufferSize)
              : base(path, append, encoding, bufferSize)
            {
                _fullpath = Path.GetFullPath(path);
            }

            public override void Write(string value)
            {
                AddToChangeQueue(_fullpath, Reason.FileChange, value);
                base.Write(value);
            }

            public override void WriteLine(string value)
            {
                AddToChangeQueue(_fullpath, Reason.FileChange, value);
                base.WriteLine(value);
            }
        }
        #endregion

        #region public methods

        public static void FileCopy(string sourceFileName, string destFileName, bool overwrite = false)
        {
            // The entry is queued before the copy, so it is recorded even if File.Copy then
            // throws, for example when the target exists and overwrite is false.
            AddToChangeQueue(destFileName, Reason.FileCreate);
            File.Copy(sourceFileName, destFileName, overwrite);
        }

        public static void FileDelete(string path)
        {
            // A path that does not exist is skipped silently, with no entry and no exception.
            if (File.Exists(path))
            {
                AddToChangeQueue(path, Reason.FileDelete);
                File.Delete(path);
            }
        }

        public static void FileMove(string sourceFileName, string destinationFileName)
        {
            // A move is recorded as two entries: a delete of the source and a create of the
            // destination.
            AddToChangeQueue(sourceFileName, Reason.FileDelete);
            AddToChangeQueue(destinationFileName, Reason.FileCreate);
            File.Move(sourceFileName, destinationFileName);
        }

        public static void FileWriteAllText(string path, string contents)
        {
            // Queuing before the write matters because AddToChangeQueue checks File.Exists.
            // Writing a file that does not exist yet is therefore recorded as FileCreate, not
            // FileChange.
            AddToChangeQueue(path, Reason.FileChange, contents);
            File.WriteAllText(path, contents);
        }

        public static void FileWriteAllText(string path, string contents, Encoding encoding)
        {
            AddToChangeQueue(path, Reason.FileChange, contents);
            File.WriteAllText(path, contents, encoding);
        }

        public static void FileAppendAllText(string path, string contents)
        {
            // Follows the same order as FileWriteAllText, so appending to a missing file is
            // recorded as FileCreate.
            AddToChangeQueue(path, Reason.FileChange, contents);
            File.AppendAllText(path, contents);
        }

        public static void FileAppendAllText(string path, string contents, Encoding encoding)
        {
            AddToChangeQueue(path, Reason.FileChange, contents);
            File.AppendAllText(path, contents, encoding);
        }



        /// <summary>
        /// Adds the time since dateTimeStart to the counter of the house base that owns path, keyed
        /// by the last folder name of its root; paths outside any house base are ignored. Once an
        /// hour or more has passed since the last dump, every counter is logged and the dictionary
        /// is cleared.
        /// </summary>
        private static void AddFileStatistic(string path, DateTime dateTimeStart)
        {
            HouseBaseStatistic stats;
            double durationInMillisecs = DateTime.Now.Subtract(dateTimeStart).TotalMilliseconds;
            string root = DetermineHouseBaseRoot(path);
            if (string.IsNullOrEmpty(root)) return;
            string houseBaseCode = System.IO.Path.GetFileName(root);
            if (string.IsNullOrEmpty(houseBaseCode)) return;
            if (!_fileAccessStatistics.TryGetValue(houseBaseCode, out stats))
            {
                stats = new HouseBaseStatistic();
            }
            stats.Increment(durationInMillisecs);
            // TryGetValue already returned the stored instance when one was present, so this
            // writes the same object back; a new key gets the fresh instance.
            _fileAccessStatistics.AddOrUpdate(houseBaseCode, stats, (key, oldValue) => stats);
            if (DateTime.Now.Subtract(_fileAccessStatisticLastWritten).TotalHours >= 1)
            {
                _fileAccessStatisticLastWritten = DateTime.Now;
                _logWriter.WriteToLog("File access statistics for last hour");
                foreach (var keyValuePair in _fileAccessStatistics)
                    _logWriter.WriteToLog(keyValuePair.Key + ";" + keyValuePair.Value);
                _logWriter.FlushLog();
                _fileAccessStatistics.Clear();
            }
        }

        public static DirectoryInfo DirectoryCreate(string path)
        {
            AddToChangeQueue(path, Reason.DirectoryCreate);
            return Directory.CreateDirectory(path);
        }

        /// <summary>
        /// Copies files and subfolders recursively, creating the target folder first.
        /// prefixToIgnore is matched against names at every level: with "_", a file "_a.txt" and a
        /// folder "_tmp" with all its contents are both skipped. Each file goes through FileCopy,
        /// so each gets its own FileCreate entry.
        /// </summary>
        public static void DirectoryCopy(string sourceFolder, string destFolder, string prefixToIgnore = null, bool allowOverwrite = false)
        {
            if (!Directory.Exists(destFolder))
                DirectoryCreate(destFolder);

            string[] files = Directory.GetFiles(sourceFolder);
            foreach (string file in files)
            {
                string name = Path.GetFileName(file);
                if (name != null)
                {
                    string dest = Path.Combine(destFolder, name);
                    if(string.IsNullOrEmpty(prefixToIgnore) || !name.StartsWith(prefixToIgnore))
                        FileCopy(file, dest, allowOverwrite);
                }
            }

            string[] folders = Directory.GetDirectories(sourceFolder);
            foreach (string folder in folders)
            {
                string name = Path.GetFileName(folder);
                if (name != null)
                {
                    string dest = Path.Combine(destFolder, name);
                    if (string.IsNullOrEmpty(prefixToIgnore) || !name.StartsWith(prefixToIgnore))
                        DirectoryCopy(folder, dest,prefixToIgnore, allowOverwrite);
                }
            }
        }

        /// <summary>
        /// This is a copy followed by a recursive delete, not a rename. If the copy throws, the
        /// source stays in place. Otherwise the target gets create entries and the source gets one
        /// DirectoryDelete entry.
        /// </summary>
        public static void DirectoryMove(string sourceDirName, string destinationDirName, bool allowOverwrite = false)
        {
            DirectoryCopy(sourceDirName, destinationDirName, null, allowOverwrite);
            DirectoryDelete(sourceDirName, true);
        }

        public static void DirectoryDelete(string path, bool recursive)
        {
            if (Directory.Exists(path))
            {
                AddToChangeQueue(path, Reason.DirectoryDelete);
                Directory.Delete(path, recursive);
            }
        }

        /// <summary>
        /// Compares full paths case-insensitively after trimming trailing backslashes, so "C:\A\"
        /// and "c:\a" count as the same directory.
        /// </summary>
        public static bool IsSameDirectory(string path1, string path2)
        {
            return
              string.Compare(Path.GetFullPath(path1).TrimEnd('\\'), Path.GetFullPath(path2).TrimEnd('\\'), StringComparison.InvariantCultureIgnoreCase) == 0;
        }

        public static bool IsDirectoryEmpty(string path)
        {
            return !Directory.EnumerateFileSystemEntries(path).Any();
        }

        public static bool IsPathWithinDirectory(string rootPath, string path)
        {
            // A case-insensitive prefix comparison of the two full paths.
            return Path.GetFullPath(path).StartsWith(Path.GetFullPath(rootPath), StringComparison.InvariantCultureIgnoreCase);
        }

        /// <summary>
        /// Returns path relative to rootPath, an empty string when both are the same directory, or
        /// path unchanged when it lies outside. Example: root "C:\HB\H1\" trims to "C:\HB\H1",
        /// which is 8 characters long. Skipping 9 characters of "C:\HB\H1\Actors\x.txt" leaves
        /// "Actors\x.txt".
        /// </summary>
        public static string GetRelativePath(string rootPath, string path)
        {
            if (IsPathWithinDirectory(rootPath, path))
            {
                string pathFull = Path.GetFullPath(path);
                string rootPathFull = Path.GetFullPath(rootPath);
                if (String.Equals(pathFull, rootPathFull, StringComparison.InvariantCultureIgnoreCase))
                    return string.Empty;
                else
                    return pathFull.Substring(rootPathFull.TrimEnd(Path.DirectorySeparatorChar).Length + 1);
            }
            else
                return path;
        }

        /// <summary>
        /// Records a change for a file that was written without these helpers; the file itself is
        /// not touched.
        /// </summary>
        public static void FileChangedManually(string path)
        {
            AddToChangeQueue(path, Reason.FileChange);
        }

        public static void FileCreatedManually(string path)
        {
            AddToChangeQueue(path, Reason.FileCreate);
        }

        /// <summary>
        ///     ATTENTION: Pay attention to create only *one* CloudLogEntry per _local_ LogEntry (for two-way sync to work)
        /// </summary>
        private static void AddToChangeQueue(string path, CloudSync.Reason reason, string value = null)
        {
            // A global root, when set, is used as it is; otherwise the root is derived from the
            // path. Paths outside any house base produce no entry.
            string houseBaseRoot = GlobalParameters.IsHouseBaseRootSet ? GlobalParameters.HouseBaseRoot : DetermineHouseBaseRoot(path);
            if (houseBaseRoot == null) return;
            try
            {
                if (!IsPathWithinDirectory(houseBaseRoot,path))
                    return;

                // From here on, path is relative to the root; an empty result means the root
                // itself.
                path = GetRelativePath(houseBaseRoot, path);
                // A FileChange exactly three separators deep below Actors, such as
                // Actors\a\b\data.txt, refreshes a LastWrite.txt timestamp in that file's
                // directory. The marker is written with File.WriteAllText directly, so it does not
                // re-enter this method.
                if (reason == Reason.FileChange && !string.IsNullOrEmpty(path) && path.StartsWith("Actors", StringComparison.CurrentCultureIgnoreCase)
                    && !string.IsNullOrEmpty(path) && path.Count(x => x == Path.DirectorySeparatorChar) == 3)
                {
                    System.IO.File.WriteAllText(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.IO.Path.Combine(houseBaseRoot, path)), "LastWrite.txt"), DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss.fff"));
                }
                else if (reason == Reason.FileChange && !string.IsNullOrEmpty(path) && path.StartsWith("Sensors", StringComparison.CurrentCultureIgnoreCase)
                    && !string.IsNullOrEmpty(path) && path.Count(x => x == Path.DirectorySeparatorChar) == 3)
                {
                    System.IO.File.WriteAllText(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.IO.Path.Combine(houseBaseRoot, path)), "LastWrite.txt"), DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss.fff"));
                }

                // This flag suppresses only the queue entry; the LastWrite.txt marker above has
                // already been written.
                if (GlobalParameters.DisableChangeQueueLogger)
                    return;

                CloudSync.ChangeQueueEntry e = new CloudSync.ChangeQueueEntry(houseBaseRoot, path);
                // Callers queue before the operation runs, so a file still missing at this point
                // means the change creates it.
                if(reason == Reason.FileChange && !File.Exists(System.IO.Path.Combine(houseBaseRoot,path)))
                    reason = Reason.FileCreate;        

                e.Update(DateTime.Now, reason);

                // A new HBCloudSync is built for every entry.
                HBCloudSync hbCloudSync = new HBCloudSync(houseBaseRoot);

                hbCloudSync.AddToChangeQueueIoAccess(e);
            }
            catch (Exception ex)
            {
                // Exceptions from the block above are caught and appended to a per-day file named
                // after the date and the root folder name. The line records the path and the
                // value, which is used only here.
                string fname = @"C:\altaVio\CloudDataStore\Logs\IOAccess\" + DateTime.Now.ToString("yyyy-MM-dd") + "-" +
                               System.IO.Path.GetFileName(houseBaseRoot) + ".txt";
                File.AppendAllText(fname,
                    DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") + ";" + path + ";" + value + ";" + ex + Environment.NewLine);
            }
        }

        /// <summary>
        ///     Determines the HouseBase root for the file or folder specified by the given path. This is done implicitly via the
        ///     assumption, that
        ///     each HouseBase is located directly below the cloud HouseBase root directory.
        /// </summary>
        public static string DetermineHouseBaseRoot(string path)
        {
            // Empty input yields null. A global root, when set, is returned for any path without
            // checking that the path lies under it.
            if (string.IsNullOrEmpty(path)) return null;
            if (GlobalParameters.IsHouseBaseRootSet) return GlobalParameters.HouseBaseRoot;
            var cloudHouseBaseRoot = CloudHouseBaseRootDetermined;

            // When nothing is cached, two fixed locations are probed, the C: one before the F:
            // one. Only a location that is found gets cached, so a failed probe is retried on the
            // next call.
            if (string.IsNullOrWhiteSpace(cloudHouseBaseRoot))
            {
                var cloudHouseBaseRootManualPath =
                  @"C:\altaVio\CloudDataStore\HouseBases\";
                if (!Directory.Exists(cloudHouseBaseRootManualPath))
                {
                    cloudHouseBaseRootManualPath = @"F:\altaVio\CloudDataStore\HouseBases\";
                    if (!Directory.Exists(cloudHouseBaseRootManualPath))
                        return null;
                }

                cloudHouseBaseRoot = cloudHouseBaseRootManualPath;

                CloudHouseBaseRootDetermined = cloudHouseBaseRoot;
            }

            if (!IsPathWithinDirectory(cloudHouseBaseRoot, path)) { return null; }
            DirectoryInfo pathDir = new DirectoryInfo(path);
            string res = pathDir.FullName;
            // Walks up at most ten levels and returns the directory whose parent is the cloud
            // root. For <cloud root>\H1\Actors\x.txt the checks run through x.txt (parent Actors),
            // then Actors (parent H1), then H1, whose parent is the cloud root, so <cloud root>\H1
            // is returned. The cloud root itself, or an entry more than ten levels down, yields
            // null.
            for (int i = 0; i < 10; i++)
            {
                string folderName = pathDir.Parent?.FullName;
                if (folderName == null)
                    return null;

                if (IsSameDirectory(folderName, cloudHouseBaseRoot))
                {
                    return res;
                }

                pathDir = pathDir.Parent;
                // Assume, that we're on level <houseid> which is the deepest below the root
                if (pathDir == null)
                    return null;

                res = pathDir.FullName;
            }

            return null;
        }

        /// <summary>
        /// Cached cloud root; reading returns an empty string instead of null or whitespace, which
        /// DetermineHouseBaseRoot treats as not yet determined.
        /// </summary>
        public static string CloudHouseBaseRootDetermined
        {
            get
            {
                if (!string.IsNullOrWhiteSpace(_houseBaseRootDetermined))
                    return _houseBaseRootDetermined;
                else
                    return string.Empty;
            }
            set
            {
                _houseBaseRootDetermined = value;
            }
        }
        private static string _houseBaseRootDetermined = null;
        /// <summary>
        /// Replaces \r\n first so a Windows line break becomes a single token: "a\r\nb" becomes
        /// "a&lt;crlf&gt;b", not "a&lt;cr&gt;&lt;lf&gt;b". Null or empty input is returned
        /// unchanged.
        /// </summary>
        private static string RemoveNewLines(string s)
        {
            if (string.IsNullOrEmpty(s))
                return s;

            return s.Replace("\r\n", @"<crlf>").Replace("\r", "<cr>").Replace("\n", "<lf>");
        }
        #endregion
    }

}
