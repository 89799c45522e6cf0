/*
 * Manages one log-and-record control stored as a node: its Description and DataPath settings, and
 * the media and text files in its data folder. DataPath resolves a relative setting against a
 * Log/LogAndRecord node three parents up and creates the folders it names, so every file query
 * goes through that getter. GetAllFilesFast lists the folder once and sorts names by extension.
 * FileEntries parses those names into RecordStruct values, and the FileFrom methods filter them
 * and sort them by swim lane, then time. Static helpers list, look up and create instances under
 * the Controls/LogAndRecord container.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace HouseBaseData.Controls
{
    public class HBLogAndRecord : HBNode
    {
        /// <summary>
        /// One parsed recording file: the name without its extension, the bucket key it came from
        /// (Jpg, Mp4, Avi, Txt or Wmv), the text before the first dot as SwimLane, and the
        /// timestamp read from the name.
        /// </summary>
        public struct RecordStruct
        {
            public DateTime DateCreated;
            public string FileName;
            public string FileType;
            public string SwimLane;
            /// <summary>
            /// Seconds taken from the last name segment for Mp4, Avi and Wmv, or -256 when that
            /// segment is not an integer; always -1 for Jpg and Txt.
            /// </summary>
            public int lengthInSec;
        }
        public HBLogAndRecord(string houseBasePath) : base(houseBasePath)
        { }

        public HBLogAndRecord(HBNode node) : base(node)
        { }

        /// <summary>
        /// Points at the shared Controls/LogAndRecord container under
        /// GlobalParameters.HouseBaseRoot, not at a single instance; FindAll, FindByName and
        /// CreateNewLogAndRecord reach their sub-nodes through it.
        /// </summary>
        public HBLogAndRecord() : base(Path.Combine(GlobalParameters.HouseBaseRoot, "Controls", "LogAndRecord"))
        { }
        public HBLogAndRecord(HBRoot hbRoot) : base(hbRoot.GetSubNode("Controls").GetSubNode("LogAndRecord"))
        { }

        public string Description
        {
            get
            {
                return ReadText("Description", "");
            }
            set
            {
                WriteText("Description", value);
            }
        }

        /// <summary>
        /// Reading has side effects. A non-rooted stored value, including the empty default, is
        /// combined with the Log/LogAndRecord node three parents up, and that node is created if
        /// absent. CheckDataPath then creates the resulting folder. A rooted value is used
        /// unchanged, and the setter stores the raw value, so a relative name stays relative.
        /// </summary>
        public string DataPath
        {
            get
            {
                var path = ReadText("DataPath", "");
                if (!Path.IsPathRooted(path))
                {
                    var logAndRecordNode = ParentNode.ParentNode.ParentNode.GetSubNode("Log").GetSubNode("LogAndRecord");
                    if (!logAndRecordNode.Exists())
                        logAndRecordNode.MakePath();

                    path = Path.Combine(logAndRecordNode.HouseBasePath, path);
                }
                CheckDataPath(path);
                return path;
            }
            set
            {
                WriteText("DataPath", value);
            }
        }

        /// <summary>
        /// Creates the folder at dataPath when it does not exist yet; a blank path is ignored.
        /// </summary>
        private static void CheckDataPath(string dataPath)
        {
            if (string.IsNullOrWhiteSpace(dataPath))
                return;
            if (!new HBNode(dataPath).Exists())
            {
                new HBNode(dataPath).MakePath();
            }
        }

        /// <summary>
        /// Each of these properties rescans DataPath on every read, which also runs the folder
        /// creation in the DataPath getter.
        /// </summary>
        public List<string> Jpgs { get { return new HBNode(DataPath).FindAttributesWithExt("jpg"); } }
        public List<string> Mp4s { get { return new HBNode(DataPath).FindAttributesWithExt("mp4"); } }
        public List<string> Avis { get { return new HBNode(DataPath).FindAttributesWithExt("avi"); } }
        public List<string> TextFiles { get { return new HBNode(DataPath).FindAttributesWithExt("txt"); } }
        public List<string> Wmvs { get { return new HBNode(DataPath).FindAttributesWithExt("wmv"); } }

        /// <summary>
        /// Lists the data folder once and puts each name into one of five lists, chosen by the text
        /// after its last dot compared in lower case, with the dot and extension removed. The
        /// result always holds the keys Jpg, Mp4, Avi, Txt and Wmv, possibly with empty lists;
        /// names with other extensions are dropped.
        /// </summary>
        public Dictionary<string, List<string>> GetAllFilesFast()
        {
            var wizardOfOz = new Dictionary<string, List<string>>();
            var txt = new List<string>();
            var wmv = new List<string>();
            var avi = new List<string>();
            var mp4 = new List<string>();
            var jpg = new List<string>();
            foreach (var file in new HBNode(DataPath).FindAttributes("*.*", false))
            {
                // For a name without a dot, LastIndexOf gives -1, so the whole name becomes ext
                // and usually falls to the default case.
                var ext = file.Substring(file.LastIndexOf('.') + 1);
                switch (ext.ToLower())
                {
                    case "txt":
                        txt.Add(file.Replace("." + ext, ""));
                        break;
                    case "wmv":
                        wmv.Add(file.Replace("." + ext, ""));
                        break;
                    case "avi":
                        avi.Add(file.Replace("." + ext, ""));
                        break;
                    case "mp4":
                        mp4.Add(file.Replace("." + ext, ""));
                        break;
                    case "jpg":
                        jpg.Add(file.Replace("." + ext, ""));
                        break;
                    default: break;
                }
            }
            wizardOfOz.Add("Jpg", jpg);
            wizardOfOz.Add("Mp4", mp4);
            wizardOfOz.Add("Avi", avi);
            wizardOfOz.Add("Txt", txt);
            wizardOfOz.Add("Wmv", wmv);
            return wizardOfOz;
        }

        /// <summary>
        /// Rebuilt from GetAllFilesFast on every read. Names are expected as lane.date.time with an
        /// optional .seconds part, where date.time matches yyyy-MM-dd.HH-mm-ss-fff. Names with
        /// fewer than three dots, names whose middle part does not parse, and names that throw
        /// while being split are skipped.
        /// </summary>
        public List<RecordStruct> FileEntries
        {
            get
            {
                var wizard = new List<RecordStruct>();
                var regex = new Regex("\\.");
                foreach (var entries in GetAllFilesFast())
                {
                    foreach (var entry in entries.Value)
                    {
                        try
                        {
                            var matches = regex.Matches(entry);
                            // Three dots are required, so lane.date.time alone is skipped. For
                            // Lane1.D.T.42, where D.T fits the format, temp becomes D.T.42, date
                            // becomes D.T, swimLane becomes Lane1, and for a video type the length
                            // becomes 42.
                            if (matches.Count < 3)
                            {
                                continue;
                            }
                            var temp = entry.Substring(entry.IndexOf('.') + 1);
                            var date = temp.Substring(0, temp.LastIndexOf('.'));
                            var swimLane = entry.Substring(0, entry.IndexOf('.'));
                            if (DateTime.TryParseExact(date, "yyyy-MM-dd.HH-mm-ss-fff", CultureInfo.InvariantCulture, DateTimeStyles.None, out var dateTime))
                            {
                                // -1 marks types that carry no length; -256 below marks a video
                                // whose last segment is not a number.
                                var secInt = -1;
                                if (entries.Key == "Mp4" || entries.Key == "Avi" || entries.Key == "Wmv")
                                {
                                    if (!int.TryParse(entry.Substring(entry.LastIndexOf('.') + 1), out secInt))
                                        secInt = -256;
                                }
                                wizard.Add(new RecordStruct
                                {
                                    FileName = entry,
                                    DateCreated = dateTime,
                                    FileType = entries.Key,
                                    SwimLane = swimLane,
                                    lengthInSec = secInt
                                });
                            }
                        }
                        catch (Exception)
                        { }
                    }
                }
                return wizard;
            }
        }

        /// <summary>
        /// Returns a new list ordered by SwimLane with the default string comparer, then by
        /// DateCreated; OrderBy is stable, so entries with equal keys keep their input order.
        /// </summary>
        public List<RecordStruct> SortEntriesBySwimLaneThenDate(List<RecordStruct> listToSort)
        {
            return new List<RecordStruct>(listToSort.OrderBy(o => o.SwimLane).ThenBy(o => o.DateCreated));
        }

        /// <summary>
        /// Rescans the folder through FileEntries and keeps entries whose calendar day equals that
        /// of date, ignoring the time of day.
        /// </summary>
        public List<RecordStruct> FileFromDate(DateTime date)
        {
            return SortEntriesBySwimLaneThenDate(FileEntries.Where(record => record.DateCreated.Date == date.Date).ToList());
        }

        /// <summary>
        /// Applies the same day filter to a list already loaded, with no rescan.
        /// </summary>
        public List<RecordStruct> FileFromDate(List<RecordStruct> entries, DateTime date)
        {
            return SortEntriesBySwimLaneThenDate(entries.Where(record => record.DateCreated.Date == date.Date).ToList());
        }

        /// <summary>
        /// Keeps entries of one swim lane whose hour and minute match hourMinute. The day is not
        /// compared, so entries from other days in listToSort also match unless the list was
        /// narrowed first, for example with FileFromDate. With removeThumbnails, entries that share
        /// a FileName collapse to one.
        /// </summary>
        public List<RecordStruct> FileFromSwimLaneTime(DateTime hourMinute, string swimlane, List<RecordStruct> listToSort, bool removeThumbnails = true)
        {
            if (removeThumbnails)
            {
                var names = new List<string>();
                var filteredList = new List<RecordStruct>();
                foreach (var record in SortEntriesBySwimLaneThenDate(listToSort.Where(record => record.DateCreated.Hour == hourMinute.Hour && record.DateCreated.Minute == hourMinute.Minute && record.SwimLane == swimlane).ToList()))
                {
                    // A Jpg never replaces an entry already kept under the same name. Any other
                    // type replaces the kept entry, which then moves to the end of the result, so
                    // a Jpg and an Mp4 with the same name leave only the Mp4.
                    if (names.Contains(record.FileName) && record.FileType.ToLower() == "jpg")
                    {
                        continue;
                    }
                    else if (names.Contains(record.FileName))
                    {
                        filteredList.Remove(filteredList.Find(o => o.FileName == record.FileName));
                        filteredList.Add(record);
                    }
                    else
                    {
                        names.Add(record.FileName);
                        filteredList.Add(record);
                    }
                }
                return filteredList;
            }
            else
            return SortEntriesBySwimLaneThenDate(listToSort.Where(record => record.DateCreated.Hour == hourMinute.Hour && record.DateCreated.Minute == hourMinute.Minute && record.SwimLane == swimlane).ToList());
        }

        /// <summary>
        /// Wraps each sub-node of the Controls/LogAndRecord container as an instance, built from
        /// its path.
        /// </summary>
        public static List<HBLogAndRecord> FindAll()
        {
            return new HBLogAndRecord().SubNodes.ToList().Select(sunNode => new HBLogAndRecord(sunNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// Returns a node for the name whether or not it exists; callers can check Exists.
        /// </summary>
        public static HBLogAndRecord FindByName(string instance)
        {
            return new HBLogAndRecord(new HBLogAndRecord().GetSubNode(instance));
        }
        /// <summary>
        /// find which one of the 5 lists contains the selected file, philosophy we check which of the 5 lists contains the file name parameter, and select matching extension, Jpg, Txt etc.
        /// </summary>
        /// <returns></returns>
        public string FindFileFormat(string filename)
        {
            // Each property rescans the folder, so this can take up to five listings. The first
            // match in the order Mp4, Wmv, Avi, Txt, Jpg wins, and an empty string means no list
            // held filename. The comparison is exact and case-sensitive.
            if (Mp4s.Any(o => o.Equals(filename)))
                return "Mp4";
            else if (Wmvs.Any(o => o.Equals(filename)))
                return "Wmv";
            else if (Avis.Any(o => o.Equals(filename)))
                return "Avi";
            else if (TextFiles.Any(o => o.Equals(filename)))
                return "Txt";
            else if (Jpgs.Any(o => o.Equals(filename)))
                return "Jpg";
            else return string.Empty;
        }
        /// <summary>
        /// creates initial setup for LogAndRecord
        /// </summary>
        /// <param name="name"></param>
        /// <param name="desc"></param>
        /// <param name="path"></param>
        /// <param name="root"></param>
        /// <returns></returns>
        public static bool CreateNewLogAndRecord(string name, string desc = "", string path = "", HBRoot root = null)
        {
            //check if exists
            HBLogAndRecord wizard = root == null ? new HBLogAndRecord(new HBLogAndRecord().GetSubNode(name)) : new HBLogAndRecord(new HBLogAndRecord(root).GetSubNode(name));
            // If the instance already exists, nothing is changed and false is returned.
            if (wizard.Exists()) return false;
            else
            {
                //execute
                wizard = new HBLogAndRecord((root == null ? new HBLogAndRecord() : new HBLogAndRecord(root)).CreateSubNode(name, true));
                // Description and DataPath are written only after the sub-node has been created.
                wizard.Description = desc;
                if (string.IsNullOrWhiteSpace(path))
                {
                    // When this value is not rooted, the DataPath getter later resolves it against
                    // the Log/LogAndRecord node.
                    path = wizard.EntryName;
                }
                wizard.DataPath = path;
                return true;
            }
        }
    }
}
