/*
 * Wraps one folder of a file-based store as a node whose properties are text files named after the
 * property plus ".txt", sometimes inside subfolders such as log, setup or define. The typed
 * readers (boolean, integer, float, display name, title) all go through ReadText. ReadText,
 * WriteText and HasFileChanged first record the access in the shared AccessCounter through
 * ProvideFilename. Static helpers map each HouseBaseType to a class folder under HouseBaseRoot.
 * The group queries run from GetAllGroups through GetAllGroupsForType and GetAllNodesOfType down
 * to each child folder's define\groups file.
 */
using System;
using System.IO;
using System.Text;
using System.Collections.Generic;
using System.Collections;
using InterfacesAndClasses;
using System.Threading;
using System.Linq;
using HouseBaseData.Enum;
using static InterfacesAndClasses.HouseBaseAccess;
using System.Globalization;
using System.Runtime.CompilerServices;
using System.Web;

// ReSharper disable once CheckNamespace
namespace HouseBaseData 
{
    /// <summary>
    /// Holds only a folder path: creating a node neither creates nor checks the folder, so callers
    /// use Exists or MakePath before relying on it.
    /// </summary>
    public class HouseBaseNode
    {
        #region Private Members

        /// <summary>
        /// Shared by all nodes and created and started on the first ErrApp get.
        /// </summary>
        private static ErrorPointer _err;
        /// <summary>
        /// Absolute path without trailing backslashes when set by the constructor; every property
        /// file path is built from it.
        /// </summary>
        private string _folderPath;
        /// <summary>
        /// Maps a full ".txt" file path to the last write time HasFileChanged saw for it. It is
        /// static, so every node over the same folder shares one baseline.
        /// </summary>
        private static readonly Hashtable ReadFileTimeChanged = new Hashtable();

        #endregion

        #region Constructors

        // this constructor is the only way to declare a node
        [MethodImpl(MethodImplOptions.NoInlining)]
        public HouseBaseNode(string houseBasePath)
        {
            // Relative paths resolve against the process's current directory, so the same argument
            // can name different folders over time.
            string fullPath = Path.GetFullPath(houseBasePath);
            // Trimming keeps EntryName usable: "C:\hb\rooms\" becomes "C:\hb\rooms", whose file
            // name is "rooms" rather than an empty string.
            _folderPath = fullPath.TrimEnd('\\');
        }

        /// <summary>
        /// The same folder seen through this API, for callers that cast an HBNode (an interface
        /// node, say) to a HouseBaseNode.
        /// </summary>
        public static explicit operator HouseBaseNode(HBNode node)
        {
            // Builds a new node over the same folder path; a null node gives null instead of
            // throwing.
            return node == null ? null : new HouseBaseNode(node.HouseBasePath);
        }
        #endregion

        #region Public Properties
        
        public static ErrorPointer ErrApp
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                // Lazy creation means the ErrorPointer is only started once some code asks for it.
                if (_err == null)
                {
                    _err = new ErrorPointer("Error", "HouseBaseNode");
                    _err.Start();
                }
                return _err;
            }
        }

        /// <summary>
        /// Read from GlobalParameters on each get, so GetNode and GetNodePath follow any change to
        /// that value.
        /// </summary>
        public static string HouseBaseRoot { [MethodImpl(MethodImplOptions.NoInlining)] get {
            return GlobalParameters.HouseBaseRoot;
        } }

        /// <summary>
        /// The setter stores the value as given, without the full-path resolution and trimming the
        /// constructor applies.
        /// </summary>
        public string HouseBasePath {[MethodImpl(MethodImplOptions.NoInlining)]  get { return _folderPath; } [MethodImpl(MethodImplOptions.NoInlining)]set { _folderPath = value; } }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public HouseBaseNode GetSubFolder(string folder)
        {
            // Path.Combine returns the argument alone when it is rooted, so an absolute folder
            // yields a node outside this one. The folder is not created.
            var subFolder = new HouseBaseNode(Path.Combine(HouseBasePath, folder));
            return subFolder;
        }

        public HouseBaseType HouseBaseType
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                var htype = HouseBaseType.Unknown;
                // The type comes from the parent folder's name, not from a stored property: a node
                // at ...\classes\dimmer\hall gives Dimmer.
                var dirInfo = new DirectoryInfo(HouseBasePath);
                if (dirInfo.Parent != null)
                {
                    string parentName = dirInfo.Parent.Name;
                    // The parse ignores case, so "dimmer" matches Dimmer. A parent name that
                    // parses to no member leaves Unknown.
                    if (!System.Enum.TryParse<HouseBaseType>(parentName, true, out htype))
                    {
                        htype = HouseBaseType.Unknown;
                    }
                }
                return htype;
            }
        }

        /// <summary>
        /// The last path segment, such as "hall" for ...\dimmer\hall; DisplayName and Title fall
        /// back to it.
        /// </summary>
        public string EntryName { [MethodImpl(MethodImplOptions.NoInlining)] get => Path.GetFileName(HouseBasePath); }

        public string DisplayName
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
              // A missing, empty or whitespace-only displayname.txt falls back to the folder name.
              string result =   ReadText("displayname");
                if (string.IsNullOrWhiteSpace(result))
                    result = EntryName;
                return result;
            }
        }

        #endregion

        #region Public Methods (HouseBase functions)

        [MethodImpl(MethodImplOptions.NoInlining)]
        public void MakePath()
        {
            // CreateDirectory also creates any missing parent folders of the node.
            if (!Exists()) Directory.CreateDirectory(_folderPath);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public bool Exists()
        {
            var result = !string.IsNullOrEmpty(_folderPath) && Directory.Exists(_folderPath);
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public bool ExistsText(string propName)
        {
            // The property name may hold a subfolder, such as "log\EventLog", which checks
            // log\EventLog.txt under the node.
            var result = File.Exists(Path.Combine(_folderPath, propName + ".txt"));
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public void DeleteText(string propName)
        {
            // A missing file is no error for File.Delete, but a missing folder in the path makes
            // it throw.
            File.Delete(Path.Combine(HouseBasePath, propName + ".txt"));
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public void WriteText(string propName, string value)
        {
            var fullPath = Path.Combine(_folderPath, propName);
            // The access is counted before anything is written, so a write whose attempts all fail
            // still adds to the count.
            ProvideFilename(fullPath, EAccessType.Write);
            // Only the node folder itself is created. A subfolder named in propName must already
            // exist, or every attempt fails and the method returns after about a second without
            // writing.
            if (!Exists())
                Directory.CreateDirectory(_folderPath);
            string dataFileName = Path.Combine(_folderPath, propName + ".txt");
		    
            // Up to ten attempts with 100 ms pauses; any exception counts as a failed attempt, and
            // the last failure is swallowed rather than thrown.
            for (int i = 0; i < 10; i++)
            {
                try
                {
                    File.WriteAllText(dataFileName, value, Encoding.Default);
                    break;
                }
                catch
                {
                    Thread.Sleep(100);
                    continue;
                }
            }
        }
        [MethodImpl(MethodImplOptions.NoInlining)]
        public string ReadText(string propName, string defaultValue = "")
        {
            try
            {
                // The counter key is the path without ".txt", the same key WriteText and
                // HasFileChanged use.
                ProvideFilename(Path.Combine(_folderPath, propName), EAccessType.Read);
                var dataFileName = Path.Combine(_folderPath, propName + ".txt");
                if (!File.Exists(dataFileName))
                    return defaultValue;
                // If all ten reads fail, the default is returned.
                string erg = defaultValue;
                for (int i = 0; i < 10; i++)
                {
                    try
                    {
                        erg = File.ReadAllText(dataFileName, Encoding.Default);
                        break;
                    }
                    catch
                    {
                        Thread.Sleep(100);
                        continue;
                    }
                }
                // Only trailing whitespace is removed, so a file ending in a newline reads as its
                // bare value. Whitespace-only content is returned unchanged.
                if (!string.IsNullOrWhiteSpace(erg))
                { erg = erg.TrimEnd(); }
                    
                // Any exception outside the retry loop returns an empty string, not the default
                // value.
                return erg ?? string.Empty;
            }
            catch (Exception )
            { return string.Empty; }

        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public void WriteBooleanText(string propName, bool value)
        {
            WriteText(propName, value.ToString());
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public bool ReadBooleanText(string propName, bool defaultValue = false)
        {
            // The default goes through the same text path: false becomes "False", then "false",
            // and so returns false.
            var result = ReadText(propName, defaultValue.ToString()).Trim().ToLower();
            // Only "1" or "true" in any case give true. A file holding "yes" or "on" gives false
            // even when the default is true.
            var boolResult = result == "1" || result == "true";
            return boolResult;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public int ReadIntegerText(string propName, int defaultValue)
        {
            // Formatting and int.TryParse both use the current culture. A missing file gives the
            // default, and content such as "12a" also falls back to it.
            var result = ReadText(propName, defaultValue.ToString(CultureInfo.CurrentCulture));
            int parsedResult;
            var intValue = int.TryParse(result, out parsedResult) ? parsedResult : defaultValue;
            return intValue;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public float ReadFloatText(string propName, float defaultValue)
        {
            // The default is formatted with the current culture, as float.TryParse uses, so a
            // missing file parses back to the default value.
            var result = ReadText(propName, defaultValue.ToString(CultureInfo.CurrentCulture));
            float parsedResult;
            var intValue = float.TryParse(result, out parsedResult) ? parsedResult : defaultValue;
            return intValue;
        }
		
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void WriteEventLog(string logEntry)
        {
            if (!Exists())
                return;
            // Reads and writes log\EventLog.txt under the node, so the log subfolder has to exist
            // for entries to be saved.
            var massage = ReadText(@"log\EventLog");
            // New entries are prepended, so the newest entry is the first line.
            massage = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "  " + logEntry + Environment.NewLine + massage;
            // Once the text passes 600000 characters it is cut to its first 500000. The newest
            // entries are kept and the oldest are dropped, which leaves room for more entries
            // before the next cut.
            if (massage.Length > 600000)
            {
                massage = massage.Substring(0, 500000);
            }
            WriteText(@"log\EventLog", massage);
        }

        public string Title
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                // Same fallback as DisplayName, but from Title.txt.
                var result = ReadText("Title");
                if (string.IsNullOrWhiteSpace(result))
                    result = EntryName;
                return result;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public bool HasFileChanged(string propName)
        {
            try
            {
                var dataFileName = Path.Combine(_folderPath, propName + ".txt");
                ProvideFilename(Path.Combine(_folderPath, propName), EAccessType.Status);
                // A missing file reports no change and leaves any stored time untouched.
                if (File.Exists(dataFileName))
                {
                    if (ReadFileTimeChanged.ContainsKey(dataFileName))
                    {
                        // Any difference in last write time counts, including a file replaced by
                        // an older copy.
                        if ((DateTime)ReadFileTimeChanged[dataFileName] != File.GetLastWriteTime(dataFileName))
                        {
                            ReadFileTimeChanged[dataFileName] = File.GetLastWriteTime(dataFileName);
                            return true;
                        }
                        return false;
                    }
                    else{
                    // The first check of a file path in the process reports a change and saves the
                    // baseline. Later checks report a change only when the write time moves.
                    ReadFileTimeChanged[dataFileName] = File.GetLastWriteTime(dataFileName);
				    return true;
                    }
                }
                else
                { 
                    return false;
                }
            }
            catch (Exception)
            {
                return false;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public string ListAll()
        {
            try
            {
                var list = string.Empty;
                // The search is recursive, so property files in subfolders such as setup or define
                // are listed too.
                var files = Directory.GetFiles(_folderPath, "*.txt", SearchOption.AllDirectories);
                foreach (var t in files)
                {
                    //Ignore logfiles starting with "_"
                    if (Path.GetFileNameWithoutExtension(t) != null && Path.GetFileNameWithoutExtension(t).StartsWith("_"))
                        continue;
                    using (var streamReader = new System.IO.StreamReader(t))
                    {
                        string messageText = streamReader.ReadLine();
                        // Each line holds the name without extension and the first line of the
                        // file. Subfolder names are not shown, so equal names in different
                        // subfolders look alike. An empty file gives "name: ".
                        list = list + Path.GetFileNameWithoutExtension(t) + ": " + messageText + Environment.NewLine;
                    }
                }
                return list;
            }
            catch (Exception)
            {
                // Any failure, such as a missing folder or an unreadable file, drops the whole
                // list, including lines already built.
                return string.Empty;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public void Delete()
        {
            // Removes the folder with all its files and subfolders, and throws if the folder is
            // missing.
            Directory.Delete(_folderPath, true);
        }

        #endregion

        #region Public Methods (utility)

        [MethodImpl(MethodImplOptions.NoInlining)]
        private static void ProvideFilename(string path, EAccessType accessType)
        {
            // The entry is created the first time a path is seen, and the count for the given
            // access type goes up on every call.
            if (!AccessCounter.Contains(path))
                AccessCounter.Add(path, new HBNode.AccessCounterEntry());
            ((HBNode.AccessCounterEntry) AccessCounter[path]).CountUp(accessType);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static HouseBaseNode InstantiateFromTemplate(string sourceFolder, string destFolder, string desc= null)
        {
            // An existing destination is refused, so a template is never merged into an existing
            // node.
            if (Directory.Exists(destFolder))
                throw new IOException(@"Path exists already");
            else
                Directory.CreateDirectory(destFolder);
            // Files and folders whose names start with "R_" are left out at every level of the
            // copy.
            CopyFolder(sourceFolder, destFolder, "R_");
            var node = new HouseBaseNode(destFolder);
            if (!string.IsNullOrEmpty(desc))
            {
                // WriteText does not create setup or define. These subfolders have to come from
                // the template, or the values are not written.
                node.WriteText(@"setup\desc", desc);
            }
            // Only the last segment of the source path is stored. A source path ending in a
            // backslash gives an empty origin.
            node.WriteText(@"define\TemplateOrigin", Path.GetFileName(sourceFolder));
            return node;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static void CopyFolder(string sourceFolder, string destFolder, string prefixToIgnore = null)
        {
            if (!Directory.Exists(destFolder))
                Directory.CreateDirectory(destFolder);

            // Only the files directly in this folder; subfolders are handled by the recursive loop
            // below.
            var files = Directory.GetFiles(sourceFolder);
            foreach (var file in files)
            {
                var name = Path.GetFileName(file);
                if (name != null)
                {
                    var dest = Path.Combine(destFolder, name);
                    // The prefix test is case-sensitive: "R_state.txt" is skipped, "r_state.txt"
                    // is copied.
                    if (string.IsNullOrEmpty(prefixToIgnore) || !name.StartsWith(prefixToIgnore))
                        File.Copy(file, dest);
                }
            }
            var folders = Directory.GetDirectories(sourceFolder);
            foreach (var folder in folders)
            {
                var name = Path.GetFileName(folder);
                if (name != null)
                {
                    var dest = Path.Combine(destFolder, name);
                    // A skipped folder is left out with its whole subtree.
                    if (string.IsNullOrEmpty(prefixToIgnore) || !name.StartsWith(prefixToIgnore))
                        CopyFolder(folder, dest, prefixToIgnore);
                }
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static string CreateNonExistingFullPath(string parentDirectory, string filename,
            bool createDirectory = false)
        {
            if (!Directory.Exists(parentDirectory))
                throw new Exception("Parent directory does not exist");

            // The name is cleaned before the search, so "Küche" is tried as "Kueche".
            filename = MakeCompatibleFilename(filename);
            int i = 2;
            var path = Path.Combine(parentDirectory, filename);
            // Tries "Kueche", then "Kueche_2", "Kueche_3", and so on. Only folders are tested, so
            // a file with the same name does not move the choice on.
            while (Directory.Exists(path))
                path = Path.Combine(parentDirectory, filename + "_" + (i++));
            if (createDirectory)
                Directory.CreateDirectory(path);
            return path;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static string MakeCompatibleFilename(string s)
        {
            //Replace charecters which is not ok in files with space
            var result = s;
            // Only lowercase umlauts are replaced; "Ä" stays as it is, since it is a valid file
            // name character.
            result = result.Replace("ä", "ae");
            result = result.Replace("ü", "ue");
            result = result.Replace("ö", "oe");
            result = result.Replace("ß", "ss");
            // These replacements run before the general pass, so these characters become
            // parentheses or spaces instead of "_": "a/b?" becomes "a b ".
            result = result.Replace("<", "(");
            result = result.Replace(">", ")");
            result = result.Replace("?", " ");
            result = result.Replace("\"", " ");
            result = result.Replace(":", " ");
            result = result.Replace("/", " ");
            result = result.Replace("\\", " ");
            result = result.Replace("|", " ");
            // Anything still invalid for a file name on this platform becomes "_".
            foreach (var invalidChar in Path.GetInvalidFileNameChars())
                    result = result.Replace(invalidChar, '_');               
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static HouseBaseNode GetNode(HouseBaseData.Enum.HouseBaseType houseBaseType)
        {
            // Each type maps to a fixed folder whose existence is not checked here. Most are under
            // library\classes, and Switch is under controls\inputDevices.
            switch (houseBaseType)
            {
                case HouseBaseType.Relais:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\relais"));
                case HouseBaseType.Dimmer:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\dimmer"));
                case HouseBaseType.Director:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\director"));
                case HouseBaseType.Shutter:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\shutter"));
                case HouseBaseType.Switch:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "controls", "inputDevices\\switch"));
                case HouseBaseType.Alarm:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\alarm"));
                case HouseBaseType.Meteo:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\meteo"));
                case HouseBaseType.MediaTube:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\mediatube"));
                case HouseBaseType.RcuSender:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\sender"));
                case HouseBaseType.Camera:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\camera"));
                case HouseBaseType.Detector:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\detector"));
                case HouseBaseType.DeviceControl:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\deviceControl"));
                case HouseBaseType.IaDisplay:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\iadisplay"));
                case HouseBaseType.Indicator:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\indicator"));
                case HouseBaseType.MediaConsumer:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\mediaconsumer"));
                case HouseBaseType.MediaMixer:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\mediamixer"));
                case HouseBaseType.Rcu:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\rcu"));
                case HouseBaseType.Reader:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\reader"));
                case HouseBaseType.AudioProvider:
                // AudioProvider and TelephonyApp share the audio folder, so their node lists and
                // groups are the same.
                case HouseBaseType.TelephonyApp:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\audio"));
                case HouseBaseType.Whiteware:
                    return new HouseBaseNode(Path.Combine(HouseBaseRoot, "library", "classes\\whiteware"));
                case HouseBaseType.None:
                case HouseBaseType.Unknown:
                    return null;
                default:
                    return null;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static string GetNodePath(HouseBaseData.Enum.HouseBaseType houseBaseType)
        {
            var node = GetNode(houseBaseType);
            // Empty when the type has no folder or the folder is missing, never null.
            var result = node != null && node.Exists() ? node.HouseBasePath : string.Empty;
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private static void AddAllNodeChildrenInDict(HouseBaseNode node, Dictionary<string, string> dictionary)
        {
            foreach (string childPath in Directory.GetDirectories(node._folderPath))
            {
                HouseBaseNode childNode = new HouseBaseNode(childPath);
                // Keys are display names and values are folder names. When two children share a
                // display name, only the first one Directory.GetDirectories returns is kept.
                if (!dictionary.ContainsValue(childNode.EntryName) &&
                    !dictionary.ContainsKey(childNode.DisplayName))
                { 
                    dictionary.Add(childNode.DisplayName, childNode.EntryName);
                }
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static Dictionary<string, string> GetAllNodesOfType(HouseBaseData.Enum.HouseBaseType houseBaseType)
        {
            var resultDict = new Dictionary<string, string>();
            // Types without a folder (GetNode gives null, e.g. Unknown and None) and types whose
            // folder is missing give an empty result.
            var node = GetNode(houseBaseType);
            if (node != null && node.Exists())
                AddAllNodeChildrenInDict(node, resultDict);
            return resultDict;            
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public Dictionary<string, string> GetAllGroupsForNode()
        {
            // Uses the type read from this node's parent folder, so a node whose parent name is no
            // type gets the Unknown result.
            var dict = GetAllGroupsForType(HouseBaseType);
            // An empty result becomes null, so callers test for null rather than emptiness.
            var result = dict.Any() ? dict : null;
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public Dictionary<string, string> GetGroupsForNode()
        {
            var resultDict = new Dictionary<string, string>();
            // Null, not an empty dictionary, when define\groups.txt is missing or empty.
            if (string.IsNullOrEmpty(ReadText(@"define\groups", ""))) 
                return null;
            // Entries are separated by ";", and empty pieces from ";;" or a trailing ";" are
            // dropped.
            var groupEntryNames = ReadText(@"define\groups", "").Split(new char[]{';'}, StringSplitOptions.RemoveEmptyEntries);
            foreach (var groupEntryName in groupEntryNames)
            {
                if (!resultDict.ContainsValue(groupEntryName))
                {
                    // The key is the entry with a fixed prefix removed, and the value is the full
                    // entry. Two different entries that are equal once the prefix is removed give
                    // the same key, and Add throws.
                    resultDict.Add(groupEntryName.Replace("me.solravo.houseplan.", ""), groupEntryName);
                }
            }
            return resultDict;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static Dictionary<string, string> GetAllGroupsForType(HouseBaseData.Enum.HouseBaseType houseBaseType)
        {
            var resultDict = new Dictionary<string, string>();
            foreach (var node in GetAllNodesOfType(houseBaseType))
            {
                // Child folders are opened under the type's folder by their folder name, taken
                // from the dictionary values.
                HouseBaseNode hbnode = new HouseBaseNode(Path.Combine(GetNodePath(houseBaseType), node.Value));
                var groups = hbnode.GetGroupsForNode();
                if(groups == null || !groups.Any())
                    continue;
                foreach (var group in groups)
                {
                    // Duplicates are checked by full group value only. A new value whose short key
                    // is already in use makes Add throw.
                    if (!resultDict.ContainsValue(group.Value))
                        resultDict.Add(group.Key, group.Value);
                }
            }
            return resultDict;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static Dictionary<string, string> GetAllGroups()
        {
            var resultDict = new Dictionary<string, string>();
            // Iterates every enum value, including Unknown and None, which give empty results; an
            // enum member with a missing folder also gives an empty result.
            foreach (HouseBaseType type in System.Enum.GetValues(typeof(HouseBaseType)))
            {
                var groupsForType = GetAllGroupsForType(type);
                if (groupsForType == null || !groupsForType.Any())
                    continue;
                foreach (var group in groupsForType)
                {
                    if (!resultDict.ContainsValue(group.Value))
                        resultDict.Add(group.Key, group.Value);
                }
            }
            // Null when no type has any group, matching GetAllGroupsForNode.
            return resultDict.Any() ? resultDict : null;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static string UrlEncode(string s)
        {
            // The text is turned into Windows-1252 bytes before encoding, so "ä" becomes "%e4" and
            // a space becomes "+".
            var result =
                HttpUtility.UrlEncode(Encoding.GetEncoding("Windows-1252").GetBytes(s));
            return result;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public static string UrlDecode(string s)
        {
            // Decodes the escaped bytes as ISO-8859-1, so "%e4" gives back "ä". Round trips with
            // UrlEncode hold only for characters whose byte is the same in both code pages.
            var result =
                HttpUtility.UrlDecode(
                    s, Encoding.GetEncoding("ISO-8859-1"));
            return result;
        }

        #endregion
    }

}
