/*
 * Maps a tree of folders to nodes: each folder is a node, and each attribute is a text file inside
 * it, read and written as strings by typed helpers that retry on I/O errors. A node is identified
 * by its full path, and two nodes are equal when their lowercased full paths match. HouseBaseType
 * is worked out from the name of the parent folder, and CreateCastedNode uses it to wrap a node in
 * a more specific subclass. Reference searches walk the whole tree from the root and scan
 * attributes whose names match prg*.txt for quoted entry names. Static state shared by every node
 * holds a table of last write times for change detection and an optional counter of accesses per
 * path.
 */
using System;
using System.Collections;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using System.Web;
using HouseBaseData.Actors;
using HouseBaseData.App_GlobalResources;
using HouseBaseData.Controls;
using HouseBaseData.Controls.Status;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meters;


namespace HouseBaseData
{
   /// <summary>
   /// A node holds only its normalized path, plus a lazily cached root, so creating one never
   /// touches the disk. Every attribute access goes straight to the file system, and nothing is
   /// cached between calls.
   /// </summary>
   public class HBNode : IEquatable<HBNode>
   {

      #region Members

      /// <summary>
      /// Set only through UpdateHouseBasePath, so it always holds a full path with no trailing
      /// backslash.
      /// </summary>
      private string _houseBasePath;
      /// <summary>
      /// Static, so it is shared by every node. It starts as false, which makes CountUp return at
      /// once until AccessCounterEnabled is set to true.
      /// </summary>
      private static bool _accessCounterEnabled = false;
      /// <summary>
      /// Cache for HouseBaseRootOrBestGuess. It stays null until that property is first read, and
      /// the copy constructor does not carry it over, so each new node works it out again.
      /// </summary>
      [Obsolete("make sure that this variable is assigned when using it")]
      protected string _houseBaseRoot = null;
      /// <summary>
      /// Process-wide map from a full attribute file path to the last write time HasFileChanged saw
      /// for it. It is used whenever a caller passes no table of its own.
      /// </summary>
      private static readonly Hashtable _listOfFileChanges = new Hashtable();
      /// <summary>
      /// Keyed by the node path joined with the attribute name, without the .txt extension, so each
      /// attribute of each node gets its own entry.
      /// </summary>
      private static readonly ConcurrentDictionary<string, AccessCounterEntry> _accessCounter = new ConcurrentDictionary<string, AccessCounterEntry>();

      /// <summary> Helperclass for access counter
      /// </summary>
      public class AccessCounterEntry
      {
         #region Initializers

         public AccessCounterEntry()
         {

         }

         /// <summary>
         /// Delete and Add both count into DelAddAccess. Any other enum value still raises
         /// TotalAccess, so the total can exceed the sum of the four category counters. LastTime
         /// and the Last* properties are never changed here.
         /// </summary>
         public void CountUp(EAccessType accessType)
         {
            switch (accessType)
            {
               case EAccessType.Read:
                  ReadAccess++;
                  break;
               case EAccessType.Write:
                  WriteAccess++;
                  break;
               case EAccessType.Status:
                  StatusAccess++;
                  break;
               case EAccessType.Delete:
               case EAccessType.Add:
                  DelAddAccess++;
                  break;
            }

            // increase total
            TotalAccess++;
         }

         #endregion

         #region Properties

         public int ReadAccess { get; set; }
         public int WriteAccess { get; set; }
         public int StatusAccess { get; set; }
         public int DelAddAccess { get; set; }
         public int TotalAccess { get; set; }
         /// <summary>
         /// Plain storage that callers may fill. CountUp never writes these fields.
         /// </summary>
         public DateTime LastTime { get; set; }
         public int LastReadAccess { get; set; }
         public int LastStatusccess { get; set; }
         public int LastDelAddAccess { get; set; }
         public int LastTotalAccess { get; set; }

         #endregion


      }

      #endregion

      #region Initializers

      /// <summary>
      /// The path is normalized at once, so a relative path is resolved against the current working
      /// directory as it is when the node is built.
      /// </summary>
      public HBNode(string houseBasePath)
      {
         UpdateHouseBasePath(houseBasePath);
      }

      /// <summary>
      /// Copies only the path from the other node. A specialized subclass passed in is reduced to
      /// its path, and the cached root is not copied.
      /// </summary>
      public HBNode(HBNode node)
      {
         UpdateHouseBasePath(node.HouseBasePath);
      }
      protected void UpdateHouseBasePath(string houseBasePath)
      {
         // Path.GetFullPath throws on a null, empty or invalid path, so the constructors throw
         // too. For example, "C:\Data\Actors\" is stored as "C:\Data\Actors". Only backslashes are
         // trimmed, so a trailing forward slash stays.
         _houseBasePath = Path.GetFullPath(houseBasePath).TrimEnd('\\');
      }
      #endregion

      #region Equality
      /// <summary>
      /// Compares lowercased full paths, so "C:\A\b" and "c:\a\B\" are the same node, whether or
      /// not the folder exists.
      /// </summary>
      public bool Equals(HBNode other)
      {
         return other != null && HouseBasePathComparable == other.HouseBasePathComparable;
      }

      /// <summary>
      /// Uses the same lowercased path as Equals, so equal nodes hash alike and can be used as
      /// dictionary or set keys.
      /// </summary>
      public override int GetHashCode()
      {
         return HouseBasePathComparable.GetHashCode();
      }
      public override bool Equals(object obj)
      {
         // If parameter is null, return false.
         if (obj == null)
         {
            return false;
         }

         // If parameter cannot be cast to HBNode return false.
         HBNode hbNode = obj as HBNode;
         // The cast to object makes this a reference check, bypassing any == operator a subclass
         // might define.
         if ((object)hbNode == null)
         {
            return false;
         }
         // Return true if the fields match:
         return Equals(hbNode);
      }
      #endregion

      #region Methods

      public HBNode ParentNode
      {
         get
         {
            // A new node is built on each read. At a drive root GetParent returns null, so reading
            // this property there throws.
            return new HBNode(Directory.GetParent(HouseBasePath).FullName);
         }
      }

      /// <summary>
      /// Returns an empty list when the folder does not exist. Otherwise it returns one node per
      /// child folder, in the order Directory.GetDirectories gives them, which is not a sorted
      /// order.
      /// </summary>
      public List<HBNode> SubNodes
      {
         get
         {
            List<HBNode> nodeList = new List<HBNode>();

            if (!Exists())
               return nodeList;

            string path = HouseBasePath;
            string[] subfolders = Directory.GetDirectories(path);
            foreach (string subfolder in subfolders)
            {
               // Child folders whose names start with "_" are hidden here. Because SearchTree
               // walks the tree through SubNodes, the reference searches skip them as well.
               if (Path.GetFileName(subfolder).StartsWith("_"))
               {
                  continue;
               }
               nodeList.Add(new HBNode(subfolder));
            }
            return nodeList;
         }
      }
      public List<HBNode> SubNodesSorted
      {
         get
         {
            List<HBNode> subNodes = SubNodes;
            // Sorts by the Index attribute, using 1000 when it is missing or not a number, and
            // then by DisplayName in ordinal order. For example, A (Index 5, "Beta"), B (no Index)
            // and C (Index 5, "Alpha") sort as C, A, B. Each comparison reads the Index and
            // possibly the Description files again.
            subNodes.Sort((x, y) =>
            {
               int compareIndex = x.ReadIntegerText("Index", 1000).CompareTo(y.ReadIntegerText("Index", 1000));
               return compareIndex != 0
                  ? compareIndex
                  : string.Compare(x.DisplayName, y.DisplayName, StringComparison.Ordinal);
            });
            return subNodes;
         }
      }

      [Obsolete("Do not use static variables for houseBasePath!")]
      public static string HouseBaseRoot
      {
         get
         {
            // Reads a static global value, so every node sees the same root, whatever its own path
            // is.
            return GlobalParameters.HouseBaseRoot;
         }
      }
      [Obsolete("Do not use static variables for houseBasePath!")]

      public string HouseBaseRootOrBestGuess
      {
         get
         {
            // After the first call the value is cached in _houseBaseRoot, so later moves of the
            // folder or root changes are not picked up by this node.
            if (!string.IsNullOrEmpty(_houseBaseRoot))
               return _houseBaseRoot;

            // The root is derived from this node's own path by IOAccess.DetermineHouseBaseRoot,
            // not from GlobalParameters.
            _houseBaseRoot = IOAccess.DetermineHouseBaseRoot(HouseBasePath);
            return _houseBaseRoot;
         }
      }

      /// <summary>
      ///     Gets the templates root path
      /// </summary>
      public static string TemplatesRoot
      {
         get { return GlobalParameters.TemplatesRoot; }
      }

      #region Properties
      public string HouseBasePath
      {
         get { return _houseBasePath; }
      }

      public string LongHouseBasePath
      {
         // Adds the extended-length prefix only once. For example, "C:\Data" becomes
         // "\\?\C:\Data", and a path that already starts with "\\?\" is returned as it is.
         get { return _houseBasePath.StartsWith(@"\\?\") ? _houseBasePath : (@"\\?\" + _houseBasePath); }
      }

      /// <summary>Real Houserbase Path</summary>
      public string HouseBasePathComparable
      {
         // Recomputes GetFullPath and lowercases on every call. This happens on every Equals and
         // GetHashCode, so hashing many nodes costs a little each time.
         get { return Path.GetFullPath(_houseBasePath).TrimEnd('\\').ToLowerInvariant(); }
      }

      public string HouseBasePathRelative
      {
         // The relative path to the guessed root. The event log file names are built from it, so
         // nodes outside that root get names made from the relative path.
         get { return IOAccess.GetRelativePath(HouseBaseRootOrBestGuess, HouseBasePath); }
      }
      #endregion

      #region WorkingWithSubnodes
      public HBNode GetSubNode(string folder)
      {
         // Does not check that the folder exists. A rooted folder argument makes Path.Combine
         // return it unchanged, so the result is then not below this node.
         return new HBNode(Path.Combine(HouseBasePath, folder));
      }

      public bool HasSubNode(string folder)
      {
         return new HBNode(Path.Combine(HouseBasePath, folder)).Exists();
      }

      /// <summary> Creates a new node as subnode of this without creating any directories!
      /// 
      /// </summary>
      /// <param name="name">a non-existing directory name</param>
      /// <returns></returns>
      public HBNode CreateSubNode(string name, bool createDirectory = false)
      {
         // The name is made safe for the file system and given a unique suffix by
         // CreateNonExistingFullPath. The folder itself is created only when createDirectory is
         // true. This throws when this node's own folder does not exist.
         return new HBNode(CreateNonExistingFullPath(HouseBasePath, name, createDirectory));
      }

      #endregion

      #region WorkingaroundNodes
      public HouseBaseType HouseBaseType
      {
         get
         {
            HouseBaseType retVal = HouseBaseType.Unknown;

            // The type comes only from the parent folder's name. The node's own folder does not
            // need to exist, but the dimmer and indicator checks read attribute files.
            DirectoryInfo dInfo = new DirectoryInfo(HouseBasePath);
            if (dInfo.Parent != null)
            {
               // determine parent-node-name (Name, not ToString(), which is the full path on Mono)
               string parentNodeName = dInfo.Parent.Name;

               // A trailing "s" is dropped unless the name starts with "relai", ignoring case. For
               // example, "Meters" becomes "Meter" and "Cameras" becomes "Camera", while "Relais"
               // stays "Relais" and "Dimmer" has nothing to drop.
               string s = parentNodeName.EndsWith("s") && !parentNodeName.ToLower().StartsWith("relai") ? parentNodeName.Remove(parentNodeName.Length - 1) : parentNodeName;
               if (string.Equals(s, Enum.HouseBaseType.Dimmer.ToString(), StringComparison.CurrentCultureIgnoreCase))
               {
                  // A dimmer is refined by its ColorChanger value. Any value not listed here
                  // throws ArgumentOutOfRangeException from this property getter.
                  switch (new HBDimmer(HouseBasePath).ColorChanger)
                  {
                     case HBDimmer.ColorType.White:
                        return HouseBaseType.Dimmer;
                     case HBDimmer.ColorType.ColorRGBV:
                        return HouseBaseType.ColorDimmer;
                     case HBDimmer.ColorType.TunableWhite:
                        return HouseBaseType.TunableWhiteDimmer;
                     case HBDimmer.ColorType.CctDimmer:
                        return HouseBaseType.CctDimmer;
                     default:
                        throw new ArgumentOutOfRangeException();
                  }
               }

               if (string.Equals(s, Enum.HouseBaseType.Indicator.ToString(), StringComparison.CurrentCultureIgnoreCase))
               {
                  // For indicators the checks run in order: a multi-rule indicator is a
                  // ColorIndicator; otherwise, if an Icon2.txt attribute exists, it is an
                  // IconIndicator; otherwise it is a plain Indicator.
                  if (new HBIndicator(HouseBasePath).IsMultiRule)
                  {
                     return HouseBaseType.ColorIndicator;
                  }
                  else if ( new HBNode(HouseBasePath).ExistsText("Icon2") )
                  {
                     return HouseBaseType.IconIndicator;
                  }
                  else
                  {
                     return HouseBaseType.Indicator;
                  }
               }

               // Other names are parsed as enum names, ignoring case. A name made only of digits
               // also parses, as a numeric enum value. Anything else, and a node with no parent,
               // gives Unknown.
               if (!System.Enum.TryParse(s, true, out retVal))
                  retVal = HouseBaseType.Unknown;
            }
            return retVal;
         }
      }
      #endregion

      #region EntryNameAndTitle

      public static HBNode CreateCastedNode(HBNode node)
      {
         // A null or missing node is returned unchanged, so callers can test for a subclass with
         // "is" without checking for null first.
         if (node == null || !node.Exists()) return node;
         // HouseBaseType is read once here. All four dimmer variants become HBDimmer, and all
         // three indicator variants become HBIndicator, because those classes cover the variants
         // themselves.
         switch (node.HouseBaseType)
         {
            case HouseBaseType.Relais:
               return new HBRelais(node);
            case HouseBaseType.Dimmer:
               return new HBDimmer(node);
            case HouseBaseType.ColorDimmer:
               return new HBDimmer(node);
            case HouseBaseType.TunableWhiteDimmer:
               return new HBDimmer(node);
            case HouseBaseType.CctDimmer:
               return new HBDimmer(node);
            case HouseBaseType.Shutter:
               return new HBShutter(node.HouseBasePath);
            case HouseBaseType.Meteo:
               return new HBMeteo(node.HouseBasePath);
            case HouseBaseType.Director:
               return new HBDirector(node.HouseBasePath);
            case HouseBaseType.Camera:
               return new HBCamera(node.HouseBasePath);
            case HouseBaseType.Detector:
               return new HBDetector(node.HouseBasePath);
            case HouseBaseType.Alarm:
               return new HBAlarm(node.HouseBasePath);
            case HouseBaseType.Indicator:
               return new HBIndicator(node.HouseBasePath);
            case HouseBaseType.ColorIndicator:
               return new HBIndicator(node.HouseBasePath);
            case HouseBaseType.IconIndicator:
               return new HBIndicator(node.HouseBasePath);
            case HouseBaseType.MediaConsumer:
               return new HBMediaConsumer(node.HouseBasePath);
            case HouseBaseType.MediaTube:
               return new HBMediaTube(node.HouseBasePath);
            case HouseBaseType.Meter:
               return new HBMeter(node.HouseBasePath);
            case HouseBaseType.Switch:
               return new HBSwitch(node.HouseBasePath);
            case HouseBaseType.Item:
               return new HBItem(node.HouseBasePath);
            case HouseBaseType.RcuSender:
               return new HBRCUSender(node.HouseBasePath);
            case HouseBaseType.Vehicle:
               return new HBVehicle(node.HouseBasePath);
            case HouseBaseType.Scene:
               return new HBScene(node.HouseBasePath);
            case HouseBaseType.None:
            case HouseBaseType.Unknown:
               // An untyped node whose parent folder is named "Status", ignoring case, becomes an
               // HBStatus. Any other untyped node comes back as a plain HBNode.
               string parentNodeName = node.ParentNode.EntryName;
               if (parentNodeName.Equals("Status", StringComparison.CurrentCultureIgnoreCase))
               {
                  return new HBStatus(node.HouseBasePath);
               }

               return node;
            default:
               return node;
         }
      }
      // property 
      public string EntryName
      {
         get
         {
            // The last path segment. It is never empty for a non-root path, because trailing
            // backslashes are trimmed in UpdateHouseBasePath.
            return Path.GetFileName(HouseBasePath);
         }
      }

      public void RenameHouseBaseNode(string newLocation)
      {
         // Only the folder on disk moves. This object keeps its old path, so further reads or
         // writes through it go to the old location.
         IOAccess.DirectoryMove(HouseBasePath, newLocation, false);
      }

      public string DisplayName
      {
         get
         {
            // Falls back to the folder name when Description is missing, empty or only white
            // space. The value comes trimmed at the end by ReadText.
            string retVal = ReadText("Description", string.Empty);
            if (string.IsNullOrWhiteSpace(retVal))
               retVal = EntryName;
            return retVal;

         }
      }

      public string LocalizedDisplayName
      {
         // Picks the section of DisplayName for the current language, as parsed by
         // GetLocalizedText.
         get { return GetLocalizedText(DisplayName); }
      }
      #endregion

      #region BasicFileAccess

      /// <summary> Simply creates the path, if not yet existing </summary>
      public void MakePath()
      {
         // Creates the folder, and presumably its missing parents, through IOAccess. It does
         // nothing when the folder is already there.
         if (!Exists())
            IOAccess.DirectoryCreate(_houseBasePath);
      }

      /// <summary> Checks if the node exists, i.e. if the path is valid </summary>
      public bool Exists()
      {
         // False for an empty path, or when the folder has been deleted or moved since the node
         // was built.
         return !string.IsNullOrEmpty(_houseBasePath) && Directory.Exists(_houseBasePath);
      }

      /// <summary> Check, if there is such a text exists inside the HouseBase </summary>
      /// <param name="propName">Name of the property, ending '.txt' will be appended</param>
      public bool ExistsText(string propName)
      {
         // For example, ExistsText("Icon2") tests for "Icon2.txt" in this node's folder.
         return ExistsFile(propName, ".txt");
      }

      ///<summary> Check, if there is such a file exists inside the HouseBase 
      ///
      /// <param name="propName">Name of the file,  'fileExt' will be appended if no extension exists in propName</param>
      public bool ExistsFile(string propName, string fileExt = "")
      {
         //if nessesary add file extension
         if (!Path.HasExtension(propName) && !string.IsNullOrWhiteSpace(fileExt) && !fileExt.StartsWith("."))
            fileExt = "." + fileExt;

         // A dot is added to fileExt only when propName has no extension. For example, ("Icon",
         // "jpg") checks "Icon.jpg", and ("Icon.jpg") with the default empty fileExt checks
         // "Icon.jpg".
         if (File.Exists(Path.Combine(_houseBasePath, propName + fileExt)))
            return true;
         return false;
      }

      /// <summary> Get file with extension, the sequence of serach extensions is defined in the extensionSearchList </summary>
      /// <param name="propName">The prope name without extension </param>
      /// <param name="extensionSearchList"> The sequence <see cref="System.Collections.Generic.List{T}"/>  List<string> of search extensions starting with first extension e.g. [.jpg, .jpeg, .ico]</param>
      /// <returns>The name of the attribute with extecsion the file e.g. Icon=logo.jpg , returns logo.jpg</returns>
      public string GetFileWithExtention(string propName, List<string> extentionList)
      {

         // The first extension in list order whose file exists wins, so the list sets the order of
         // preference. It returns an empty string when none is found or the list is empty.
         foreach (var ext in extentionList)
         {
            if (ExistsFile(propName, ext))
            {
               // Builds the returned name with the same dot rule ExistsFile used, so the name
               // matches the file just found. For example, ("logo", ["png", ".jpg"]) returns
               // "logo.png" if that file exists.
               if (!Path.HasExtension(propName) && !string.IsNullOrWhiteSpace(ext) && !ext.StartsWith("."))
               {
                  string extdummy = "." + ext;
                  return (propName + extdummy);
               }
               else
               {
                  return (propName + ext);
               }
            }
         }

         return (string.Empty);

      }

      /// <summary> Deletes the specified file </summary>
      public void DeleteText(string propName)
      {
         try
         {
            // Makes up to ten attempts, 10 ms apart, to ride out short file locks. A missing file
            // counts as success. If every attempt fails, the file stays and no error reaches the
            // caller.
            for (int i = 0; i < 10; i++)
            {
               try
               {
                  if (ExistsText(propName))
                     IOAccess.FileDelete(Path.Combine(HouseBasePath, propName + ".txt"));
                  break;
               }
               catch (Exception)
               {
                  Thread.Sleep(10);
               }
            }
         }
         catch (Exception)
         {
         }
      }

      /// <summary> Writes a text to the specified attribute, if the new text differs form the actual stored text </summary>
      public void WriteText(string propName, string value, bool forceWrite = false)
      {
         // Counts the write even when the content check below turns out to skip it.
         CountUp(Path.Combine(_houseBasePath, propName), EAccessType.Write);
         // Creates the node's folder on demand, so writing to a new node makes it exist.
         if (!Exists())
            IOAccess.DirectoryCreate(_houseBasePath);

         string directFilePath = Path.Combine(_houseBasePath, propName + ".txt");
         // Unless forceWrite is set, identical content is not rewritten. This leaves the file's
         // write time unchanged, which keeps HasFileChanged from reporting a change that has no
         // new content. If the check fails to read, the code falls through to the write.
         if (!forceWrite && File.Exists(directFilePath))
         {
            try
            {
               // Compares the raw file text exactly, without the end trimming ReadText does. So a
               // file holding "5\r\n" is rewritten when the value is "5".
               string storedText = File.ReadAllText(directFilePath, Encoding.Default);
               if (storedText == value)
                  return;
            }
            catch
            {
            }
         }

         // Up to ten attempts, 100 ms apart. After the last failure the write is dropped without
         // an exception, so callers cannot tell it failed.
         for (int i = 0; i < 10; i++)
         {
            try
            {
               IOAccess.FileWriteAllText(directFilePath, value, Encoding.Default);
               break;
            }
            catch
            {
               Thread.Sleep(100);
            }
         }
      }


      /// <summary> Writes a text to the specified attribute, if the new text differs form the actual stored text </summary>
      public void AppendText(string propName, string value)
      {
         // Unlike WriteText, there is no content check, so every call changes the write time. No
         // line break is added, so callers must include their own separators.
         CountUp(Path.Combine(_houseBasePath, propName), EAccessType.Write);
         if (!Exists())
            IOAccess.DirectoryCreate(_houseBasePath);

         string directFilePath = Path.Combine(_houseBasePath, propName + ".txt");
         for (int i = 0; i < 10; i++)
         {
            try
            {
               // Appends with Encoding.Default, the same encoding WriteText and ReadText use, so
               // the combined text reads back the same way.
               IOAccess.FileAppendAllText(directFilePath, value, Encoding.Default);
               break;
            }
            catch
            {
               Thread.Sleep(100);
            }
         }
      }

      /// <summary> Gets the text from the specified attribute </summary>
      public string ReadText(string propName, string defaultValue = "", bool returnDefaultIfEmpty = false)
      {
         // Any exception along the way makes the method return an empty string, not defaultValue.
         try
         {
            CountUp(Path.Combine(_houseBasePath, propName), EAccessType.Read);
            string directFilePath = Path.Combine(_houseBasePath, propName + ".txt");
            // A missing file returns defaultValue exactly as given, without trimming.
            if (!File.Exists(directFilePath))
               return defaultValue;

            string retVal = null;
            // Up to ten read attempts, 100 ms apart. If all fail, retVal stays null and is
            // replaced by defaultValue below.
            for (int i = 0; i < 10; i++)
            {
               try
               {
                  retVal = File.ReadAllText(directFilePath, Encoding.Default);
                  break;
               }
               catch
               {
                  Thread.Sleep(100);
               }
            }
            // TrimEnd() without arguments removes trailing white space, such as the final line
            // break an editor adds.
            if (retVal == null)
               retVal = defaultValue;

            // Trim all '\0'- and '?'-Characters from the end of the property text 
            if (!string.IsNullOrWhiteSpace(retVal))
               return retVal.TrimEnd();

            // Only empty text gets the default here. A file holding only white space, such as "
            // ", is returned as it is, even when returnDefaultIfEmpty is true.
            if (string.IsNullOrEmpty(retVal) & returnDefaultIfEmpty)
               return defaultValue;
            else
               return retVal ?? string.Empty;
         }
         catch (Exception)
         {
            return string.Empty;
         }
      }


      /// <summary> Gets the text from the specified attribute and split them into lines </summary>
      public List<string> ReadAllLines(string propName, string defaultValue = "", bool addEmptyEntries = false,
         StringSplitOptions splitOptions = StringSplitOptions.RemoveEmptyEntries)
      {
         // ReadText has already trimmed the end, so a trailing line break leaves no empty last
         // line.
         List<string> retList = new List<string>();
         string text = ReadText(propName, defaultValue);
         if (string.IsNullOrWhiteSpace(text))
            return retList;

         // CRLF is listed before CR and LF, so Windows line breaks split once. For example,
         // "a\r\n\r\n b" gives ["a", " b"] with the default RemoveEmptyEntries.
         string[] lines = text.Split(new[] { "\r\n", "\r", "\n" }, splitOptions);
         foreach (string line in lines)
         {
            // Lines made only of white space are kept only when addEmptyEntries is set. Empty
            // lines need splitOptions None as well to survive.
            if (addEmptyEntries || !string.IsNullOrWhiteSpace(line))
               retList.Add(line);
         }
         return retList;
      }

      /// <summary> Writes a text to the specified attribute, if the new text differs form the actual stored text </summary>
      public bool WriteAllLines(string propName, List<string> value, bool removeLastNewline = true)
      {
         // An empty list writes an empty file. A null list throws at Any().
         string txt = "";

         if (value.Any())
         {
            foreach (string line in value) {
               txt = txt + line + Environment.NewLine;
            }

            // For example, ["a", "b"] becomes "a\r\nb" on Windows, with no line break after the
            // last line. The return value is always true.
            if (removeLastNewline)
               txt = txt.Substring(0, txt.LastIndexOf(Environment.NewLine, StringComparison.Ordinal));
         }
         WriteText(propName, txt);
         return true;
      }

      /// <summary> Writes a bool value </summary>
      public void WriteBooleanText(string propName, bool value)
      {
         // bool.ToString writes "True" or "False". ReadBooleanText accepts these because it
         // lowercases before comparing.
         WriteText(propName, value.ToString());
      }

      /// <summary> Reads a bool value </summary>
      public bool ReadBooleanText(string propName, bool defaultValue = false)
      {
         // Only "true" or "1", ignoring case and surrounding spaces, count as true. Any other
         // text, such as "yes", is false, even when defaultValue is true.
         string text = ReadText(propName, defaultValue.ToString()).Trim().ToLower();
         return text == "true" || text == "1";
      }

      /// <summary> Gets the text from the specified attribute and tries to convert it into an integer </summary>
      public int ReadIntegerText(string propName, int defaultValue = 0)
      {
         // A missing file reads as the default's own text. Text that int.TryParse rejects, such as
         // "5.0" or only white space, also gives defaultValue.
         string text = ReadText(propName, defaultValue.ToString());
         if (int.TryParse(text, out var retVal))
            return retVal;

         return defaultValue;
      }

      /// <summary> Gets the text from the specified attribute and tries to convert it into an unsigned integer </summary>
      public uint ReadUIntegerText(string propName, uint defaultValue = 0)
      {
         // Same rules as ReadIntegerText. A negative number in the file fails uint parsing and
         // gives defaultValue.
         string text = ReadText(propName, defaultValue.ToString());
         if (uint.TryParse(text, out var retVal))
            return retVal;

         return defaultValue;
      }

      /// <summary> Gets the text from the specified attribute and tries to convert it into an unsigned long </summary>
      public ulong ReadUlongText(string propName, ulong defaultValue)
      {
         // Same rules as ReadIntegerText, for the full unsigned 64-bit range.
         string text = ReadText(propName, defaultValue.ToString());
         if (ulong.TryParse(text, out var retVal))
         {
            return retVal;
         }
         return defaultValue;
      }
      /// <summary> Gets the text from the specified attribute and tries to convert it into an float
      /// Converts ',' to '.' in case of float type is xsd:float mit xsd:double </summary>
      public float ReadFloatText(string propName, float defaultValue = 0)
      {
         string text = ReadText(propName, defaultValue.ToString(CultureInfo.InvariantCulture));

         // A decimal comma becomes a dot, so "3,5" reads as 3.5. Text with thousands separators,
         // such as "1,234.5", becomes "1.234.5", fails to parse and gives defaultValue.
         text = text.Replace(",", ".");

         // The invariant culture with NumberStyles.Any makes the result the same whatever the
         // thread culture is, once commas have become dots.
         if (float.TryParse(text, NumberStyles.Any, CultureInfo.InvariantCulture,
            out var retVal))
            return retVal;
         return defaultValue;
      }
      /// <summary> Gets the text from the specified attribute and tries to convert it into an decimal
      /// Converts ',' to '.' in case of float type is xsd:float mit xsd:double </summary>
      public decimal ReadDecimalText(string propName, decimal defaultValue)
      {
         string text = ReadText(propName, defaultValue.ToString(CultureInfo.InvariantCulture));

         // The same comma handling as ReadFloatText. For example, "1,5" gives 1.5m, and a missing
         // file gives defaultValue through its invariant text.
         text = text.Replace(",", ".");

         if (decimal.TryParse(text, NumberStyles.Any, CultureInfo.InvariantCulture,
            out var retVal))
            return retVal;
         return defaultValue;
      }

      /// <summary> Tries to determine the value type by evaluating the given default value,
      /// then checks, if there is a corresponding text attribute and tries to convert it data type of the defaultValue </summary>
      public object ReadVariant(string propName, object defaultValue)
      {

         // defaultValue must not be null, because ToString is called on it. The type of
         // defaultValue is not kept: with a missing file and a default of 5, the text "5" parses
         // as the float 5f, not the int 5.
         string text = ReadText(propName, defaultValue.ToString());
         float retVal = float.MinValue;
         // float.TryParse uses the current culture here, unlike ReadFloatText, so "1,5" may parse
         // differently depending on the thread culture.
         if (float.TryParse(text, out retVal))
            return retVal;
         bool retBoolVal = false;
         // Only text that is not a number gets here. "True" or "false" become bools, and any other
         // text is returned as a string.
         if (bool.TryParse(text, out retBoolVal))
            return retBoolVal;
         return text;
      }

      /// <summary> Gets the text from the specified attribute and tries to convert it into a date </summary>
      public DateTime ReadDateTimeText(string propName, DateTime defaultValue = default, string exactFormat = "dd.MM.yyyy HH:mm:ss")
      {
         // A missing attribute reads as an empty string, which fails both parse paths and gives
         // defaultValue.
         string text = ReadText(propName);
         DateTime retVal;
         if (!string.IsNullOrEmpty(exactFormat))
         {
            // Parsing must match exactFormat exactly, using the invariant culture. For example,
            // text without seconds fails the default format and returns defaultValue.
            if (DateTime.TryParseExact(text, exactFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, out retVal))
               return retVal;
         }
         else if (DateTime.TryParse(text, out retVal))
            return retVal;
         return defaultValue;
      }

      /// <summary> Writes a date to the specified attribute </summary>
      public void WriteDateTimeText(string propName, DateTime value, bool includeMilliseconds = false)
      {
         // The default format matches the default exactFormat of ReadDateTimeText. A value written
         // with milliseconds must be read back with exactFormat ending in ".fff", or it falls back
         // to the default.
         string dateFormat = "dd.MM.yyyy HH:mm:ss";
         if (includeMilliseconds)
            dateFormat += ".fff";

         WriteDateTimeText(propName, value, dateFormat);
      }

      /// <summary> Writes a date to the specified attribute </summary>
      public void WriteDateTimeText(string propName, DateTime value, string format)
      {
         // Formats with the current culture, where ':' in a custom format stands for that
         // culture's time separator, while ReadDateTimeText parses with the invariant culture.
         WriteText(propName, value.ToString(format));
      }

      #endregion

      #region EventLogging
      public HBNode EventLogNode
      {
         // A new node is built on every read, under "Log\EventLog" below the guessed root, one
         // file per logged node.
         get { return new HBNode(Path.Combine(HouseBaseRootOrBestGuess, "Log", "EventLog")); }
      }
      public string EventLogFileName
      {
         get
         {
            // path to the log-file has a structure by houserbasePath 
            // EventLog/ElectricalMeters_HM_Power_HM_Activepower.txt for a meter see 

            string abhPath = HouseBasePathRelative.Replace(Path.DirectorySeparatorChar, '_').TrimEnd('_');

            // there is no fileName in houserbasePath = rootNode ==> use root.txt
            if (string.IsNullOrEmpty(abhPath))
               abhPath = "root";

            // Builds the same name WriteEventLog writes to, so the two must stay in step if either
            // naming rule changes.
            return Path.Combine(EventLogNode.HouseBasePath, abhPath + ".txt");
         }
      }
      public void WriteEventLog(string logEntry)
      {
         // Logging is skipped when this node's folder is missing, so nothing is written for nodes
         // that do not exist.
         if (!Exists())
            return;

         // The log name is the path relative to the root with each separator replaced by "_". For example,
         // "Sensors\Meters\M1" gives "Sensors_Meters_M1". The root itself maps to "root". This
         // must match EventLogFileName.
         string abhPath = HouseBasePathRelative.Replace(Path.DirectorySeparatorChar, '_').TrimEnd('_');
         // there is no fileName in houserbasePath ==> use root.txt
         if (string.IsNullOrEmpty(abhPath))
            abhPath = "root";

         // Reads the whole current log into memory, because new entries are placed in front of the
         // old ones.
         string eventlog_text = EventLogNode.ReadText(abhPath);
         // fallback: try to read the old EventLog, in hhis case delete the old file
         if (string.IsNullOrEmpty(eventlog_text))
         {
            // If the central log is empty, an EventLog attribute kept in the node itself is read
            // and then deleted. Its lines are carried into the central file by the write below.
            eventlog_text = ReadText("EventLog");
            DeleteText("EventLog");
         }

         // Newest entry first: the timestamp with milliseconds, a ";", then the entry. For
         // example, "…;Switched on" followed by the earlier text.
         eventlog_text = (DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss.fff") + ";" + logEntry) + Environment.NewLine +
                         eventlog_text;

         // Cut the text if it is to long
         if (eventlog_text.Length > 600000)
            eventlog_text = eventlog_text.Substring(0, 500000);

         // The text always differs from the stored one because of the new timestamp, so this
         // always writes. When the text grows past 600000 characters it is cut to the first
         // 500000, dropping the oldest entries; the cut can split a line.
         EventLogNode.WriteText(abhPath, eventlog_text);

      }
      #endregion

      /// <summary>
      /// Gives the same result as DisplayName: the Description text, or the folder name when it is
      /// blank.
      /// </summary>
      public string Title
      {
         get
         {
            string stationName = ReadText("Description");
            if (string.IsNullOrWhiteSpace(stationName))
               stationName = EntryName;
            return stationName;
         }
      }

      public bool HasFileChanged(string propName, string extension = ".txt", Hashtable listOfFileChanges = null)
      {
         try
         {
            // A caller-supplied table keeps its own history. Callers sharing the static table
            // share one history, so after one of them sees a change the next gets false for the
            // same write.
            var fileChangesHashtable = listOfFileChanges ?? _listOfFileChanges;
            string attributePath = Path.Combine(_houseBasePath, propName + extension);
            // The access counter sees this as a Status access, separate from reads and writes.
            CountUp(Path.Combine(_houseBasePath, propName), EAccessType.Status);
            if (File.Exists(attributePath))
            {

               // The first time a file is seen, it reports true and records the time. Later calls
               // return true only when the write time differs from the recorded one, and then
               // store the new time.
               if (fileChangesHashtable.ContainsKey(attributePath))
               {
                  if ((DateTime)fileChangesHashtable[attributePath] != File.GetLastWriteTime(attributePath))
                  {
                     fileChangesHashtable[attributePath] = File.GetLastWriteTime(attributePath);
                     return true;
                  }
                  return false;
               }
               // add entry if not found
               fileChangesHashtable[attributePath] = File.GetLastWriteTime(attributePath);
               // A missing file gives false and is not recorded, so when it appears later the
               // first check reports true. Any exception also gives false.
               return true;
            }
            return false;
         }
         catch (Exception)
         {
            return false;
         }
      }


      /// <summary>
      ///     Gets all attributes within a house base path
      /// <para></para>
      /// </summary>
      /// <param name="searchPattern"></param>
      /// <param name="fileWithoutExtension"></param>
      /// <returns></returns>
      public List<string> FindAttributes(string searchPattern = "*.txt", bool fileWithoutExtension = true)
      {
         var retVal = new List<string>();
         // A missing folder gives an empty list instead of an exception.
         if (Directory.Exists(HouseBasePath))
         {
            // File matching ignores case, as on Windows (Mono matches a pattern in its case: Prg_Short.txt for prg*.txt).
            string pattern = "^" + System.Text.RegularExpressions.Regex.Escape(searchPattern).Replace("\\*", ".*").Replace("\\?", ".") + "$";
            // The wildcard pattern becomes an anchored regex: "*" becomes ".*" and "?" becomes
            // ".". For example, "*.txt" becomes "^.*\.txt$", and the match ignores case on every
            // platform.
            string[] files = Directory.GetFiles(HouseBasePath).Where(file => System.Text.RegularExpressions.Regex.IsMatch(Path.GetFileName(file), pattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)).ToArray();
            foreach (string file in files)
            {
               string fileName = Path.GetFileNameWithoutExtension(file);
               // Files whose names start with "$" are hidden. InstantiateFromTemplate does not
               // copy entries with that prefix either.
               if (fileName != null && fileName.StartsWith("$"))
               {
                  continue;
               }

               // By default the extension is removed, so the names can be passed straight to
               // ReadText.
               retVal.Add(fileWithoutExtension ? fileName : Path.GetFileName(file));
            }
         }

         return retVal;
      }



      public List<string> FindAttributesWithExt(string fileExt, bool fileWithoutExtension = true)
      {

         // Unlike FindAttributes, this throws when the folder is missing. The suffix test ignores
         // case and needs no dot: "txt" would also match a file named "reporttxt".
         List<string> retVal = Directory.GetFiles(_houseBasePath, "*.*")
            .Where(file => !Path.GetFileName(file).StartsWith("$"))
            .Where(file => file.EndsWith(fileExt, StringComparison.CurrentCultureIgnoreCase)).ToList();

         for (var i = 0; i < retVal.Count; i++)
         {
            // The extension is removed only by default. Otherwise the file name with its extension
            // is kept.
            retVal[i] = !fileWithoutExtension ? Path.GetFileName(retVal[i]) : Path.GetFileNameWithoutExtension(retVal[i]);
         }

         return retVal;
      }


      /// <summary>
      /// Gets all attributes as string
      /// </summary>
      /// <returns></returns>
      public string ListAll()
      {
         // If any file cannot be read, the whole result is an empty string, not a partial list.
         try
         {
            string retString = string.Empty;
            string[] fileEntries = FindAttributes().ToArray();
            foreach (string fileName in fileEntries)
            {
               string filePath = Path.Combine(_houseBasePath, fileName);
               // Only the first line of each .txt attribute is shown, as "name = first line". An
               // empty file gives "name = ".
               using (StreamReader sr = new StreamReader(filePath + ".txt"))
               {
                  string line = sr.ReadLine();
                  retString += fileName + " = " + line + Environment.NewLine;
               }
            }
            return retString;
         }
         catch (Exception)
         {
            return string.Empty;
         }
      }



      /// <summary> Find all references to this entry </summary>
      public List<KeyValuePair<HBNode, string>> FindNodeReferences(bool ignoreType = true)
      {
         // Collects references from two places: scenes that list this entry, only for dimmer,
         // relais and shutter nodes, and program texts anywhere below the static HouseBaseRoot.
         var contained = new List<KeyValuePair<HBNode, string>>();

         // HouseBaseType is worked out afresh on every access, which reads the parent folder name
         // and, for dimmers and indicators, attribute files. So these checks and the loop below
         // repeat that work.
         if (HouseBaseType.Equals(HouseBaseType.Dimmer) || HouseBaseType.Equals(HouseBaseType.ColorDimmer) || HouseBaseType.Equals(HouseBaseType.TunableWhiteDimmer) || HouseBaseType.Equals(HouseBaseType.CctDimmer) || HouseBaseType.Equals(HouseBaseType.Relais) || HouseBaseType.Equals(HouseBaseType.Shutter))
         {
            foreach (HBScene scene in HBScene.FindAll())
            {
               if (HouseBaseType.Equals(HouseBaseType.Dimmer))
               {
                  // All four dimmer variants match on DimmerScenes by entry name, ignoring case,
                  // and use the localized scene name as the label.
                  if (scene.DimmerScenes.Any(o => o.Name.Equals(EntryName, StringComparison.CurrentCultureIgnoreCase)))
                     contained.Add(new KeyValuePair<HBNode, string>(scene, scene.LocalizedDisplayName));

                  continue;
               }
               if (HouseBaseType.Equals(HouseBaseType.ColorDimmer))
               {
                  if (scene.DimmerScenes.Any(o => o.Name.Equals(EntryName, StringComparison.CurrentCultureIgnoreCase)))
                     contained.Add(new KeyValuePair<HBNode, string>(scene, scene.LocalizedDisplayName));

                  continue;
               }
               if (HouseBaseType.Equals(HouseBaseType.TunableWhiteDimmer))
               {
                  if (scene.DimmerScenes.Any(o => o.Name.Equals(EntryName, StringComparison.CurrentCultureIgnoreCase)))
                     contained.Add(new KeyValuePair<HBNode, string>(scene, scene.LocalizedDisplayName));

                  continue;
               }
               if (HouseBaseType.Equals(HouseBaseType.CctDimmer))
               {
                  if (scene.DimmerScenes.Any(o => o.Name.Equals(EntryName, StringComparison.CurrentCultureIgnoreCase)))
                     contained.Add(new KeyValuePair<HBNode, string>(scene, scene.LocalizedDisplayName));

                  continue;
               }
               if (HouseBaseType.Equals(HouseBaseType.Relais))
               {
                  // Relais and shutter matches use the plain, not localized, scene DisplayName as
                  // the label.
                  if (scene.RelaisScenes.Any(o => o.Name.Equals(EntryName, StringComparison.CurrentCultureIgnoreCase)))
                     contained.Add(new KeyValuePair<HBNode, string>(scene, scene.DisplayName));

                  continue;
               }
               if (HouseBaseType.Equals(HouseBaseType.Shutter))
               {
                  if (scene.ShutterScenes.Any(o => o.Name.Equals(EntryName, StringComparison.CurrentCultureIgnoreCase)))
                     contained.Add(new KeyValuePair<HBNode, string>(scene, scene.DisplayName));
               }
            }
         }

         // With ignoreType, any quoted occurrence of the entry name in a program counts. Otherwise
         // only known group commands for this node's type count.
         if (ignoreType)
            SearchTree(new HBNode(HouseBaseRoot), EntryName, contained, HouseBaseType.None);
         else
            SearchTree(new HBNode(HouseBaseRoot), EntryName, contained, HouseBaseType);

         return contained;
      }

      /// <summary>
      /// Searches from the static HouseBaseRoot. isScene switches the match to the scene commands,
      /// whatever houseBaseType is.
      /// </summary>
      public static List<KeyValuePair<HBNode, string>> FindEntryReferences(string entry, HouseBaseType houseBaseType = HouseBaseType.None, bool isScene = false)
      {
         var root = new HBNode(HouseBaseRoot);
         var contained = new List<KeyValuePair<HBNode, string>>();

         SearchTree(root, entry, contained, houseBaseType, isScene);

         return contained;
      }

      /// <summary>
      /// Walks the tree depth first, checking a node's own prg attributes before visiting its child
      /// folders. Matches are appended to the caller's list, one entry per program attribute that
      /// matches.
      /// </summary>
      private static void SearchTree(HBNode rootNode, string entry,
         List<KeyValuePair<HBNode, string>> contained, HouseBaseType houseBaseType = HouseBaseType.None, bool isScene = false)
      {
         // Both the entry and each program text are lowercased, so matching ignores case.
         entry = entry.ToLower();
         // Each program attribute is read in full, which for a large tree means one file read per
         // program.
         foreach (string prgEntry in rootNode.FindAttributes("prg*.txt"))
         {
            string prg = rootNode.ReadText(prgEntry).ToLower();

            if (isScene)
            {
               if (EntryReferenceByType(prg, houseBaseType, entry, isScene))
               {
                  contained.Add(new KeyValuePair<HBNode, string>(rootNode, prgEntry));
               }
               continue;
            }

            // Without a usable type, a match is the entry in double quotes anywhere in the text.
            // For example, entry "Lamp1" matches a program containing "lamp1" in quotes in any
            // command.
            if (houseBaseType == HouseBaseType.None || houseBaseType == HouseBaseType.Unknown)
            {
               if (prg.Contains("\"" + entry + "\""))
               {
                  contained.Add(new KeyValuePair<HBNode, string>(rootNode, prgEntry));
               }

               continue;
            }

            // Only the commands listed for the type count as a reference.
            if (EntryReferenceByType(prg, houseBaseType, entry))
            {
               contained.Add(new KeyValuePair<HBNode, string>(rootNode, prgEntry));
            }
         }

         // SubNodes skips folders starting with "_", so programs kept there are never searched.
         foreach (HBNode node in rootNode.SubNodes)
         {
            SearchTree(node, entry, contained, houseBaseType, isScene);
         }
      }

      private static bool EntryReferenceByType(string prg, HouseBaseType houseBaseType, string entry, bool isScene = false)
      {
         // Spaces and "(" are removed so that a call like RelaisGroupOn ( "Lamp1" ) becomes
         // relaisgroupon"lamp1"), which contains the searched command followed by the quoted
         // entry. An entry with a space in its name cannot match, because spaces are removed from
         // the program text only.
         prg = prg.Replace(" ", "").Replace("(", "");

         // Scene mode checks only the scene command list and ignores houseBaseType.
         if (isScene)
         {
            return SceneCommands().Any(command => prg.Contains(command.ToLower() + "\"" + entry + "\""));
         }

         // All four dimmer variants share one command list. Any type without a case here never
         // matches.
         switch (houseBaseType)
         {
            case HouseBaseType.Relais:
               if (RelaisGroupCommands().Any(command => prg.Contains(command.ToLower() + "\"" + entry + "\"")))
               {
                  return true;
               }
               break;
            case HouseBaseType.Dimmer:
               if (DimmerGroupCommands().Any(command => prg.Contains(command.ToLower() + "\"" + entry + "\"")))
               {
                  return true;
               }
               break;
            case HouseBaseType.ColorDimmer:
               if (DimmerGroupCommands().Any(command => prg.Contains(command.ToLower() + "\"" + entry + "\"")))
               {
                  return true;
               }
               break;
            case HouseBaseType.TunableWhiteDimmer:
               if (DimmerGroupCommands().Any(command => prg.Contains(command.ToLower() + "\"" + entry + "\"")))
               {
                  return true;
               }
               break;
            case HouseBaseType.CctDimmer:
               if (DimmerGroupCommands().Any(command => prg.Contains(command.ToLower() + "\"" + entry + "\"")))
               {
                  return true;
               }
               break;
            case HouseBaseType.Shutter:
               if (ShutterGroupCommands().Any(command => prg.Contains(command.ToLower() + "\"" + entry + "\"")))
               {
                  return true;
               }
               break;
            case HouseBaseType.MediaTube:
               if (AudioTubeGroupCommands().Any(command => prg.Contains(command.ToLower() + "\"" + entry + "\"")))
               {
                  return true;
               }
               break;
            default:
               return false;
         }
         return false;
      }

      /// <summary>
      /// A new list is built on each call. The commands are lowercased before matching, so their
      /// spelling case here does not matter.
      /// </summary>
      private static List<string> RelaisGroupCommands()
      {
         // Both a short name and its "Ext" variant are listed, because the match needs the quote
         // right after the name: "recallrelaisgroup\"x\"" is not found inside
         // "recallrelaisgroupext\"x\"".
         return new List<string> { "RelaisGruppeWert", "SetRelaisGroupValue", "RelaisGruppeEin", "RelaisGroupOn", "RelaisGruppeAus", "RelaisGroupOff", "RelaisGruppeSpeichern", "StoreRelaisGroup", "RelaisGruppeAbrufen", "RecallRelaisGroup", "RecallRelaisGroupExt", "IsRelaisGroupActive" };
      }

      private static List<string> DimmerGroupCommands()
      {
         return new List<string> { "DimmerGruppeWert", "SetDimmerGroupValue", "DimmerGruppeRGBFarbe", "SetDimmerGroupRGBColor", "DimmerGruppeSpeichern", "StoreDimmerGroup", "DimmerGruppeAbrufen", "RecallDimmerGroup", "RecallDimmerGroupExt", "IsDimmerGroupActive" };
      }

      private static List<string> ShutterGroupCommands()
      {
         return new List<string> { "StoreGruppeWert", "SetShutterGroupValue", "StoreGruppeLamPos", "SetShutterGroupLamPos", "StoreGruppeAuf", "ShutterGroupUp", "StoreGruppeAb", "ShutterGroupDown", "StoreGruppeStop", "ShutterGroupStop", "StoreTriState", "ShutterTriState", "StoreAufStop", "ShutterUpStop", "StoreAbStop", "ShutterDownStop", "StoreGruppeZwangAb", "ShutterGroupForceDown", "StoreGruppeRueckstellenZwangAuf", "ShutterGroupResetForceUp", "StoreGruppeRueckstellenZwangAb", "ShutterGroupResetForceDown", "StoreGruppeSpeichern", "ShutterGruppeSpeichern", "StoreShutterGroup", "StoreGruppeAbrufen", "RecallShutterGroup", "RecallShutterGroupExt", "IsShutterGroupActive" };
      }

      private static List<string> AudioTubeGroupCommands()
      {
         return new List<string> { "KlangAbspielenGruppe", "PlayAnnounceSoundGroup", "KlangWiederholtAbspielenGruppe", "PlayAnnounceSoundRepeatGroup", "KlangAbspielenGruppeAnhalten", "PlayAnnounceSoundStopGroup", "TextAbspielenGruppe", "PlayAnnounceSpeechGroup" };
      }

      /// <summary>
      /// Used only in scene mode, where the entry is a scene name.
      /// </summary>
      private static List<string> SceneCommands()
      {
         return new List<string> { "SzeneAufrufen", "RunScene", "SzeneAufrufenErw", "RunSceneExt", "IstSzeneAktiv", "IsSceneActive" };
      }

      /// <summary>
      /// Deletes the folder with everything in it. It makes up to ten attempts, 10 ms apart, and on
      /// final failure the folder stays with no error reported.
      /// </summary>
      public virtual void Delete()
      {
         try
         {
            for (int i = 0; i < 10; i++)
            {
               try
               {
                  // Recursive delete, so all attributes and child nodes are removed with the node.
                  IOAccess.DirectoryDelete(_houseBasePath, true);
                  break;
               }
               catch (Exception)
               {
                  Thread.Sleep(10);
               }
            }
         }
         catch (Exception)
         {
         }
      }

      /// <summary>
      /// The key is the node path joined with the attribute name.
      /// </summary>
      private static void CountUp(string houseBasePath, EAccessType accessType)
      {
         // could be disabled for performance and debugging purposes
         if (!_accessCounterEnabled)
            return;

         // create entry if not existing
         if (!_accessCounter.ContainsKey(houseBasePath))
            _accessCounter.TryAdd(houseBasePath, new AccessCounterEntry());
         // update entry
         _accessCounter[houseBasePath].CountUp(accessType);
      }

      /// <summary> Tries to locate a Template and returns the HouseBasePath </summary>
      protected static string LocateTemplate(string type, string searchPattern = "*")
      {
         // Only the direct child folders of TemplatesRoot matching searchPattern are scanned, in
         // the order GetDirectories returns them, which is not sorted.
         string[] directories = Directory.GetDirectories(TemplatesRoot, searchPattern);
         foreach (string directory in directories)
         {
            HBNode currentNode = new HBNode(directory);
            // The first template whose Type text equals type, trimmed and ignoring case, wins. The
            // method returns null when none matches.
            if (string.Equals(currentNode.ReadText("Type").Trim(), type.Trim(),
                   StringComparison.InvariantCultureIgnoreCase))
               return currentNode.HouseBasePath;
         }

         return null;

      }

      /// <summary> Instantiates the templates into the destinations folder
      ///
      /// <exception> Exception("Could not instantiate templates to destination, see log!") </exception></summary>
      public static HBNode InstantiateFromTemplate(string sourceFolder, string destFolder, string desc = null)
      {
         // Refuses to overwrite an existing destination. The destination folder is then created
         // before the copy.
         if (Directory.Exists(destFolder))
            throw new IOException("Destination directory already exists!");

         IOAccess.DirectoryCreate(destFolder);
         // Entries with the "$" prefix are not copied, matching the files FindAttributes hides.
         IOAccess.DirectoryCopy(sourceFolder, destFolder, prefixToIgnore: "$");

         HBNode dstNode = new HBNode(destFolder);

         if (!string.IsNullOrEmpty(desc))
         {
            dstNode.WriteText("Description", desc);
         }
         // Records which template the node came from, by the source folder's name, after the
         // optional Description has been written.
         dstNode.WriteText("Template", Path.GetFileName(sourceFolder));

         return dstNode;
      }


      /// <summary> Returns a name for a destination, which does not exist it is only used when creating a new HouseBase node  </summary>
      public static string CreateNonExistingFullPath(string parentDirectory, string filename, bool createDirectory = false)
      {
         // Throws a plain Exception when the parent is missing, so nothing is created in that
         // case.
         if (!Directory.Exists(parentDirectory))
            throw new Exception("Parent directory does not exist");

         filename = MakeCompatibleFilename(filename);
         int fileNumber = 2;

         string retVal = Path.Combine(parentDirectory, filename);
         // Tries the plain name first, then adds "_2", "_3" and so on. For example, with
         // "Living_room" taken, the result is "Living_room_2". Only folders are checked, so a file
         // with the same name does not count as taken.
         for (; Directory.Exists(retVal); retVal = Path.Combine(parentDirectory, filename + "_" + fileNumber++))
            ;

         if (createDirectory)
            IOAccess.DirectoryCreate(retVal);

         return retVal;
      }

      /// <summary> Returns the given text with special and invalid filename characters replaced </summary>
      public static string MakeCompatibleFilename(string s)
      {
         // replace some special characters
         string retVal = s;
         // The order matters: spaces become "_" before "&" becomes "und". For example, "A/B & C.1"
         // becomes "A_B_und_C_1". A null input throws.
         retVal = retVal.Replace(" ", "_");
         retVal = retVal.Replace("/", "_");
         retVal = retVal.Replace(".", "_");
         retVal = retVal.Replace("|", "_");
         retVal = retVal.Replace(",", "_");
         retVal = retVal.Replace(";", "_");
         retVal = retVal.Replace("+", "_");
         retVal = retVal.Replace("#", "_");
         // Umlauts become two-letter spellings, so "Küche" becomes "Kueche".
         retVal = retVal.Replace("ä", "ae");
         retVal = retVal.Replace("Ä", "Ae");
         retVal = retVal.Replace("ö", "oe");
         retVal = retVal.Replace("Ö", "Oe");
         retVal = retVal.Replace("ü", "ue");
         retVal = retVal.Replace("Ü", "Ue");
         retVal = retVal.Replace("&", "und");

         // replace invalid characters with a replacement char
         var invalidFileNameChars = Path.GetInvalidFileNameChars();
         // Whatever the platform reports as invalid in file names becomes "_". On Windows that is
         // a longer set than on Unix-like systems.
         foreach (char c in invalidFileNameChars)
            retVal = retVal.Replace(c, '_');

         return retVal;
      }

      [Obsolete("Do not use static variables for houseBasePath!")]
      public bool IsNodeWithinHouseBaseRoot
      {
         // Uses the static root, not the per-node guess in HouseBaseRootOrBestGuess.
         get { return IOAccess.IsPathWithinDirectory(HouseBaseRoot, HouseBasePath); }
      }



      [Obsolete("Do not use static variables for houseBasePath!")]
      public static HBNode GetNode(HouseBaseType houseBaseType)
      {
         // Delegates with the static root.
         return GetNode(houseBaseType, HouseBaseRoot);
      }


      public static HBNode GetNode(HouseBaseType houseBaseType, string houseBaseRoot)
      {
         // A null root falls back to the static global root.
         if (houseBaseRoot is null)
            houseBaseRoot = HouseBaseRoot;

         // Maps a type to its category folder, without creating it. A child of one of these
         // folders gets its type back from the folder name; for example, a node under
         // Sensors\Meters becomes Meter once the trailing "s" is dropped.
         switch (houseBaseType)
         {
            case HouseBaseType.Relais:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Relais"));
            case HouseBaseType.Dimmer:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Dimmer"));
            case HouseBaseType.ColorDimmer:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Dimmer"));
            case HouseBaseType.TunableWhiteDimmer:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Dimmer"));
            case HouseBaseType.CctDimmer:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Dimmer"));
            case HouseBaseType.Director:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Directors"));
            case HouseBaseType.Shutter:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Shutter"));
            case HouseBaseType.Switch:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Switch"));
            case HouseBaseType.Alarm:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Alarm"));
            case HouseBaseType.Meteo:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Meteo"));
            case HouseBaseType.Meter:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Meters"));
            case HouseBaseType.MediaTube:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "MediaTubes"));
            case HouseBaseType.RcuSender:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "RCUSender"));
            case HouseBaseType.Camera:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Cameras"));
            case HouseBaseType.Detector:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Detectors"));
            case HouseBaseType.DeviceControl:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "DeviceControls"));
            case HouseBaseType.IaDisplay:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "IADisplays"));
            case HouseBaseType.Indicator:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Indicators"));
            case HouseBaseType.ColorIndicator:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Indicators"));
            case HouseBaseType.IconIndicator:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Indicators"));
            case HouseBaseType.MediaConsumer:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "MediaConsumer"));
            case HouseBaseType.MediaMixer:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "MediaMixers"));
            case HouseBaseType.Rcu:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "RCU"));
            case HouseBaseType.Reader:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Reader"));
            // AudioProvider and TelephonyApp share one folder.
            case HouseBaseType.AudioProvider:
            case HouseBaseType.TelephonyApp:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "TelephonyApps"));
            case HouseBaseType.Whiteware:
               return new HBNode(Path.Combine(houseBaseRoot, "Actors", "Whiteware"));
            case HouseBaseType.Item:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Items"));
            case HouseBaseType.Vehicle:
               return new HBNode(Path.Combine(houseBaseRoot, "Sensors", "Vehicles"));
            case HouseBaseType.Scene:
               return new HBNode(Path.Combine(houseBaseRoot, "Controls", "Scenes"));
            // Types without a folder give null, so callers must check for null.
            case HouseBaseType.None:
            case HouseBaseType.Unknown:
               return null;
            default:
               return null;
         }
      }

      [Obsolete("Do not use static variables for houseBasePath!")]
      /// <summary> Gets the path of the given node type <param name="houseBaseType"> the housebasenode type </param> <returns>the path of the node</returns></summary>
      public static string GetNodePath(HouseBaseType houseBaseType)
      {
         // Gives an empty string, not null, when the type has no folder or the folder does not
         // exist.
         HBNode node = GetNode(houseBaseType);
         return node != null && node.Exists() ? node.HouseBasePath : string.Empty;
      }

      [Obsolete("Do not use static variables for houseBasePath!")]
      /// <summary> Creates the path of the node type, if this path does not extsts </summary>
      public static void CreateHouseBaseTypePathIfNonExisting(HouseBaseType housebaseType)
      {
         // Creates the category folder only when the type maps to one and the folder is missing.
         HBNode node = GetNode(housebaseType);
         if (node != null && !node.Exists())
         {
            node.MakePath();
         }
      }

      #endregion

      #region Statics

      public static string UrlEncode(string s)
      {
         // The text is first turned into ISO-8859-1 bytes, so characters outside that set become
         // "?" before encoding. For example, "ä" becomes "%e4", and a space becomes "+".
         return HttpUtility.UrlEncode(Encoding.GetEncoding("ISO-8859-1").GetBytes(s));
      }
      public static string UrlDecode(string s)
      {
         // Decodes percent escapes as ISO-8859-1, the reverse of UrlEncode.
         return HttpUtility.UrlDecode(s, Encoding.GetEncoding("ISO-8859-1"));
      }

      #endregion

      public static string Base64Encode(string plainText)
      {
         // Encodes the UTF-8 bytes. For example, "ä" (bytes C3 A4) becomes "w6Q=".
         var plainTextBytes = Encoding.UTF8.GetBytes(plainText);
         return System.Convert.ToBase64String(plainTextBytes);
      }

      public static string Base64Decode(string base64EncodedData)
      {
         // Invalid Base64 input throws FormatException.
         var base64EncodedBytes = System.Convert.FromBase64String(base64EncodedData);
         return Encoding.UTF8.GetString(base64EncodedBytes);
      }

      #region AccessCounter
      /// <summary>
      /// Enables or disables the internal access counter, counters access to houserbasenode attributes
      /// </summary>
      public static bool AccessCounterEnabled
      {
         // Affects every node in the process at once. Turning it off keeps the counts collected so
         // far.
         get { return _accessCounterEnabled; }
         set { _accessCounterEnabled = value; }
      }
      /// <summary>
      /// Gets the access counter container, containing all counted accesses for debugging purposes
      /// </summary>
      public static ConcurrentDictionary<string, AccessCounterEntry> AccessCounter
      {
         // Returns the live dictionary itself, so callers see later updates and can clear it.
         get { return _accessCounter; }
      }
      #endregion

      #region HelperMethods

      /// <summary> Removes all breaks from input string </summary>
      public static string RemoveNewLines(string input)
      {
         // Null or white-space-only input gives an empty string. Otherwise every CR and LF is
         // removed, so "a\r\nb\n c" becomes "ab c".
         return string.IsNullOrWhiteSpace(input) ? string.Empty : input.Replace(Environment.NewLine, "").Replace("\n", "").Replace("\r", "");
      }

      /// <summary>
      /// Converts a houserbase type, e.g relais in a the type used in resource files ... RelaisResource 
      /// </summary>
      /// <param name="type"></param>
      /// <returns></returns>
      public static string GetResourcedType(HouseBaseType houseBaseType)
      {
         // Returns resource text for the types listed with a resource. All others, including
         // meters, detectors and indicators, give an empty string.
         switch (houseBaseType)
         {
            case HouseBaseType.Relais:
               return ResourceHB.HOUSEBASE_TYPE_RELAIS;

            case HouseBaseType.Dimmer:
               return ResourceHB.HOUSEBASE_TYPE_DIMMER;

            // All dimmer variants share the plain dimmer resource.
            case HouseBaseType.ColorDimmer:
               return ResourceHB.HOUSEBASE_TYPE_DIMMER;
            case HouseBaseType.TunableWhiteDimmer:
               return ResourceHB.HOUSEBASE_TYPE_DIMMER;
            case HouseBaseType.CctDimmer:
               return ResourceHB.HOUSEBASE_TYPE_DIMMER;

            case HouseBaseType.Director:
               return ResourceHB.HOUSEBASE_TYPE_DIRECTOR;

            case HouseBaseType.Shutter:
               return ResourceHB.HOUSEBASE_TYPE_SHUTTER;

            case HouseBaseType.Switch:
               return ResourceHB.HOUSEBASE_TYPE_SWITCH;

            case HouseBaseType.Alarm:
               return ResourceHB.HOUSEBASE_TYPE_ALARM;

            case HouseBaseType.Meteo:
               return ResourceHB.HOUSEBASE_TYPE_METEO;


            case HouseBaseType.MediaTube:
               return ResourceHB.HOUSEBASE_TYPE_MEDIATUBE;


            case HouseBaseType.Whiteware:
               return ResourceHB.HOUSEBASE_TYPE_WHITEWARE;


            case HouseBaseType.RcuSender:
               return ResourceHB.HOUSEBASE_TYPE_RCUSENDER;


            case HouseBaseType.Camera:
               return ResourceHB.HOUSEBASE_TYPE_CAMERA;


            case HouseBaseType.Meter:
            case HouseBaseType.Detector:
            case HouseBaseType.Reader:
            case HouseBaseType.IaDisplay:
            case HouseBaseType.Rcu:
            case HouseBaseType.Indicator:
            case HouseBaseType.ColorIndicator:
            case HouseBaseType.IconIndicator:
            case HouseBaseType.MediaConsumer:
            case HouseBaseType.Unknown:
               return string.Empty;
            default:
               return string.Empty;
         }
      }

      /// <summary> Reads the given text attribute and tries to convert a message text in localized super tags [!DE]dddd...[!EN]Eeeeeeee...</returns></summary>
      public string ReadLocalizedText(string propName, string defaultValue = "")
      {
         // A missing attribute localizes defaultValue instead.
         string text = ReadText(propName, defaultValue);
         return GetLocalizedText(text);
      }

      /// <summary> Converts a message text in localized super tags[!DE]dddd...[!EN]Eeeeeeee... requires string arg[0]
      ///           and returns returns the localized text
      ///           </summary>
      /// <param name="se"> message text </param>
      public static string GetLocalizedText(string text, string twoLetterLanguage = "")
      {

         // For example, with "Lamp [!DE]Lampe" the language "de" gives "Lampe", while any other
         // language gives the untagged part "Lamp". For "[!DE]Haus[!EN]House" with language "fr",
         // the untagged part is empty, so the result is "".
         var localizedHashtable = GetLocalizedString(text);

         // An empty argument falls back to the global current language.
         string language = string.IsNullOrWhiteSpace(twoLetterLanguage)
            ? GlobalParameters.ActualLanguage
            : twoLetterLanguage;

         // The language is lowercased because GetLocalizedString stores lowercase keys.
         if (!string.IsNullOrEmpty(language) && localizedHashtable.ContainsKey(language.ToLower()))
            return (string)localizedHashtable[language.ToLower()];
         // the default return is without specified language [!de]Allee[!en]Room... will return "Allee"
         else if (localizedHashtable.ContainsKey(string.Empty))
            return (string)localizedHashtable[string.Empty];

         // if nothing helps return the fallback text 
         return text;
      }

      /// <summary>
      /// Reads the time straight from the file system. A missing file gives the fixed placeholder
      /// time File.GetLastWriteTime returns instead of an exception.
      /// </summary>
      public DateTime GetLastWriteTime(string attribute, string ext = ".txt")
      {
         return File.GetLastWriteTime(Path.Combine(HouseBasePath, attribute + ext));
      }

      /// <summary> Reads the given text and creates a HashTable where a multi language text is stored the keys are two letter language strings, and the values are the translated texts
      ///           e.g. [!DE]de ..[!EN]en ...[!FR] fr ... 
      ///           the default return is an entry without specified language 
      /// </summary>
      public static Hashtable GetLocalizedString(string text)
      {
         // Every tag found gets a lowercase two-letter key, and whatever is left untagged,
         // trimmed, is stored under the empty key.
         var retVal = new Hashtable();
         try
         {
            while (text.Contains("[!"))
            {
               // A tag is assumed to be exactly "[!" plus two letters plus one closing character.
               // Text with "[!" and fewer than two characters after it makes Substring throw,
               // which is handled below.
               string twoLetterLanguage = text.Substring(text.IndexOf("[!", StringComparison.Ordinal) + 2, 2);
               // The message starts five characters after "[!" and runs up to the next "[!" or the
               // end of the text.
               string message = text.Substring(text.IndexOf("[!", StringComparison.Ordinal) + 5);
               if (message.Contains("[!"))
                  message = message.Substring(0, message.IndexOf("[!", StringComparison.Ordinal));

               // Removes every occurrence of this tag with its message. If the rebuilt tag is not
               // found, for example "[!DEU]x" gives "[!DE]]x", the text is unchanged and the loop
               // stops to avoid running forever.
               string remaining = text.Replace("[!" + twoLetterLanguage + "]" + message, string.Empty);
               if (remaining == text)
                  break;
               text = remaining;
               // A later tag with the same language overwrites an earlier one.
               retVal[twoLetterLanguage.ToLower()] = message.Trim();
            }
            // the default return is without specified language [!de]Allee[!en]Room... will return "Allee"
            retVal[string.Empty] = text.Trim();
         }
         catch (Exception)
         {
            // On any failure, the whole original text becomes the untagged entry and nothing is
            // localized.
            retVal = new Hashtable();
            retVal[string.Empty] = text;
         }
         return retVal;
      }

      /// <summary> Converts typical line break tags like <Br>, <br> and <br/> to "|" </summary>
      protected static string ConvertLineBreaksToReplaceChar(string text)
      {
         // Null or empty text is returned unchanged.
         if (string.IsNullOrEmpty(text))
            return text;

         // Only these exact spellings are converted, so forms like "<bR>" or "<br />" are left
         // alone.
         text = text.Replace("<Br>", "|");
         text = text.Replace("<BR>", "|");
         text = text.Replace("<br>", "|");
         text = text.Replace("<br/>", "|");
         text = text.Replace("<Br/>", "|");
         text = text.Replace("<BR/>", "|");
         // CRLF is replaced before LF and CR, so a Windows line break becomes one "|" and not two.
         text = text.Replace("\r\n", "|");
         text = text.Replace("\n", "|");
         text = text.Replace("\r", "|");
         return text;
      }

      protected static string ConvertReplaceCharToCrlf(string text)
      {
         if (string.IsNullOrEmpty(text))
            return text;

         // Every "|" becomes CRLF, including one that was literal text, so converting there and
         // back changes such text.
         text = text.Replace("|", "\r\n");
         return text;
      }
      protected static string ConvertReplaceCharToBr(string text)
      {
         if (string.IsNullOrEmpty(text))
            return text;

         // Turns every "|" into an HTML line break.
         text = text.Replace("|", "<br/>");
         return text;
      }


      #endregion

      #region TypeCheckers
      /// <summary>
      /// Decided only by HouseBaseType, so for dimmer and indicator nodes this reads attribute
      /// files.
      /// </summary>
      public bool IsDragAndDropActor()
      {
         switch (HouseBaseType)
         {
            case HouseBaseType.Camera:
            case HouseBaseType.MediaTube:
            case HouseBaseType.Relais:
            case HouseBaseType.Dimmer:
            case HouseBaseType.ColorDimmer:
            case HouseBaseType.TunableWhiteDimmer:
            case HouseBaseType.CctDimmer:
            case HouseBaseType.Director:
            case HouseBaseType.Shutter:
            case HouseBaseType.RcuSender:
               return true;
            default:
               return false;
         }
      }

      public bool IsDragAndDropSensor()
      {
         // HouseBaseType is worked out once for the switch, and the Type file is read only for an
         // IaDisplay.
         switch (HouseBaseType)
         {
            case HouseBaseType.Switch:
            // An IaDisplay counts as a sensor only when its Type text starts with "ralneto", ignoring
            // case.
            case HouseBaseType.IaDisplay when ReadText("Type").ToLower().StartsWith("ralneto"):
            case HouseBaseType.Alarm:
            case HouseBaseType.Detector:
            case HouseBaseType.Meteo:
               return true;
            default:
               return false;
         }
      }
      #endregion
   }
}
