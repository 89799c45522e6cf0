/*
 * Keeps the user's favorite pages and a usage history of visited pages as text entries under the
 * Controls/Favorites node. Each favorite is a subnode named "Type_Name". The reserved "_MostUsed"
 * subnode holds one history entry per day, with one line appended per page visit. FindMostUsed
 * merges the history of the last 30 days into access counts per page. Older daily entries are
 * folded into a per-year archive under "_MostUsed/History", which also tops up the result when
 * recent history yields too few pages. GetFavoritesAndMostUsed returns the favorites and the top
 * pages as one list of Favorite objects.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using HouseBaseData.Enum;

namespace HouseBaseData.Controls
{
    /// <summary>
    /// A node for the favorites root or for one favorite subnode, depending on which constructor
    /// built it.
    /// </summary>
    public class HBFavorites : HBNode
    {
        public HBFavorites(string houseBasePath) : base(houseBasePath)
        {
            
        }
        public HBFavorites(HBNode node) : base(node)
        {
            
        }
        /// <summary>
        /// Opens the favorites root and creates its directory on first use, so the static helpers
        /// below can always create subnodes under it.
        /// </summary>
        public HBFavorites() : base(Path.Combine(HouseBaseRoot, "Controls", "Favorites"))
        {
            if (!Exists())
                MakePath();
        }

        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        public int Index
        {
            get { return ReadIntegerText("Index", 0); }
            set { WriteText("Index", value.ToString()); }
        }

        /// <summary>
        /// Number of pages GetFavoritesAndMostUsed asks FindMostUsed for; it defaults to 5 when no
        /// value is stored.
        /// </summary>
        public int MostUsedAmmount
        {
            get { return ReadIntegerText("MostUsedAmmount", 5); }
            set { WriteText("MostUsedAmmount", value.ToString()); }
        }

        /// <summary>
        /// Text after the first underscore of the subnode name, so "Assistent_Status" gives
        /// "Status" and "_MostUsed" gives "MostUsed".
        /// </summary>
        public string NodeName
        {
            get
            {
                if(EntryName.Contains("_"))
                    return EntryName.Substring(EntryName.IndexOf('_') + 1);
                else
                    return EntryName;
            }
        }

        /// <summary>
        /// Parses the text before the first underscore as a category, ignoring case; for
        /// "_MostUsed" that text is empty, so the result is Unknown.
        /// </summary>
        public TopLevelCategories Type
        {
            get
            {
                var res = TopLevelCategories.Unknown;
                if (!System.Enum.TryParse<TopLevelCategories>(EntryName.Substring(0, EntryName.IndexOf('_')), true, out res))
                {
                    return TopLevelCategories.Unknown;
                }

                return res;
            }
        }

        /// <summary>
        /// Subnode name reserved for the page history; the listing methods skip it when they map
        /// favorites.
        /// </summary>
        public static string MostUsedNodeName { get => "_MostUsed"; }

        public HBNode MostUsedNode { get => GetSubNode(MostUsedNodeName); }

        /// <summary>
        /// Wraps every subdirectory, including the "_MostUsed" history node, and creates the
        /// favorites directory first if it is missing.
        /// </summary>
        public static List<HBFavorites> FindAll(string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;
            var path = Path.Combine(houseBaseRoot, "Controls", "Favorites");
            if (!Directory.Exists(path))
                IOAccess.DirectoryCreate(path);

            var result = new List<HBFavorites>();

            foreach (var dir in Directory.GetDirectories(path))
                result.Add(new HBFavorites(dir));

            return result;
        }

        public static List<Favorite> FindAllMapped(string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;
            var path = Path.Combine(houseBaseRoot, "Controls", "Favorites");
            if (!Directory.Exists(path))
                IOAccess.DirectoryCreate(path);

            var result = new List<Favorite>();
            var favorites = new List<HBFavorites>();

            foreach (var dir in Directory.GetDirectories(path))
                favorites.Add(new HBFavorites(dir));

            // Every entry except the history node becomes a Favorite marked as added; the
            // comparison ignores case.
            foreach (var fav in favorites.Where(o => !o.EntryName.Equals(MostUsedNodeName, StringComparison.CurrentCultureIgnoreCase)))
            {
                var f = new Favorite
                {
                    NodeName = fav.NodeName,
                    Description = fav.Description,
                    Index = fav.Index,
                    IsAdded = true,
                    Type = fav.Type
                };
                result.Add(f);
            }

            return result;
        }

        public static HBFavorites Find(string type, string name, string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;
            // The directory is created when it is missing, so Find never returns a node for a path
            // that does not exist.
            var path = Path.Combine(houseBaseRoot, "Controls", "Favorites", type + "_" + name);
            if (!Directory.Exists(path))
                IOAccess.DirectoryCreate(path);

            var fav = new HBFavorites(path);

            return fav;
        }

        /// <summary>
        /// User favorites come first, then the most used pages, which carry only Path and Type.
        /// FindMostUsed is called without the favorites list here, so a page that is already a
        /// favorite can also appear as a most used entry.
        /// </summary>
        public static List<Favorite> GetFavoritesAndMostUsed(string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;

            var path = Path.Combine(houseBaseRoot, "Controls", "Favorites");
            if (!Directory.Exists(path))
                IOAccess.DirectoryCreate(path);

            var fav = new HBFavorites();
            var result = new List<Favorite>();
            var favorites = new List<HBFavorites>();

            foreach (var dir in Directory.GetDirectories(path))
                favorites.Add(new HBFavorites(dir));

            foreach (var favorite in favorites.Where(o => !o.EntryName.Equals(MostUsedNodeName, StringComparison.CurrentCultureIgnoreCase)))
            {
                var f = new Favorite
                {
                    NodeName = favorite.NodeName,
                    Description = favorite.Description,
                    Index = favorite.Index,
                    IsAdded = true,
                    Type = favorite.Type
                };
                result.Add(f);
            }

            // The count comes from the root node's MostUsedAmmount setting, 5 unless it has been
            // stored.
            var mostused = fav.FindMostUsed(fav.MostUsedAmmount);
            foreach (var mostUsed in mostused)
            {
                var f = new Favorite
                {
                    NodeName = "",
                    Description = "",
                    Path = mostUsed.Page,
                    Index = 0,
                    IsAdded = true,
                    Type = mostUsed.Type
                };
                result.Add(f);
            }

            return result;
        }

        public static HBFavorites AddNewFavorite(Favorite favorite)
        {
            var fav = new HBFavorites();
            // The subnode is named from the enum name of the type plus the node name, the same key
            // RemoveFavorite and Find build.
            var newFav = new HBFavorites(fav.CreateSubNode(favorite.Type.ToString("G") + "_" + favorite.NodeName, true));
            if (!string.IsNullOrWhiteSpace(favorite.Description))
                newFav.Description = favorite.Description;
            // int.MinValue counts as "no index given" and is stored as 0.
            newFav.Index = favorite.Index != int.MinValue ? favorite.Index : 0;

            return fav;
        }

        public static void RemoveFavorite(Favorite favorite)
        {
            RemoveFavorite(favorite.Type.ToString("G"), favorite.NodeName);
        }

        /// <summary>
        /// Nothing happens when no subnode matches the type and name.
        /// </summary>
        public static void RemoveFavorite(string type, string name)
        {
            var fav = new HBFavorites();
            var sub = fav.GetSubNode(type + "_" + name);
            if (sub.Exists())
                sub.Delete();
        }

        /// <summary>
        /// Merges one parsed history line into the running list. Pages are matched ignoring case
        /// and ignoring type, and a match only gains the new access time. A new page is added only
        /// if its type is known and it does not match a user favorite.
        /// </summary>
        private void UpdateOrAddMostUsedEntry(List<Favorite> fixedFavs, List<MostUsed> list, MostUsed entry)
        {
            if (string.IsNullOrWhiteSpace(entry.Page))
                return;
            // Blank pages are filtered first because lines that failed to parse have no page.
            var existingMost = list.FirstOrDefault(o => entry.Page.Equals(o.Page, StringComparison.CurrentCultureIgnoreCase));
            if (existingMost != null)
            {
                existingMost.DatesAccessed.Add(entry.DatesAccessed.FirstOrDefault());
            }
            else
            {
                // Checking the type only for new pages lets an Unknown line still count toward a
                // page that is already in the list.
                if (entry.Type == default(TopLevelCategories) || entry.Type == TopLevelCategories.Unknown)
                    return;
                if(fixedFavs != null && CheckIfContainedInUserFav(entry, fixedFavs))
                    return;

                list.Add(entry);
            }
        }

        public static void AddPageToMostUsed(TopLevelCategories type, string page, string mmi = "")
        {
            AddPageToMostUsed(GeneratePageMostUsed(type, page, mmi));
        }

        /// <summary>
        /// The mmi value lands in a fourth field that MostUsed does not read. At 14:05:09 with type
        /// Assistent and page "Status/Status.aspx", the line is
        /// "14:05:09;Assistent;Status/Status.aspx;".
        /// </summary>
        public static string GeneratePageMostUsed(TopLevelCategories type, string page, string mmi = "")
        {
            //Format = Time(Hour);TopLevelPage(enum);DispalyName(optional);currentPage(QueryString)
            return DateTime.Now.ToString("HH:mm:ss") + ";" + type.ToString("G") + ";" + page + ";" + mmi;
        }

        /// <summary>
        /// Appends one line to the history entry for today's date, so each calendar day gets its
        /// own history entry.
        /// </summary>
        public static void AddPageToMostUsed(string mostUsedPageEntry)
        {
            var hbFav = new HBFavorites();
            var node = hbFav.MostUsedNode;
            string date = DateTime.Now.ToString("yyyy-MM-dd");
            //Format = Time(hh:mm:ss);TopLevelPage(enum);DispalyName(optional);currentPage(QueryString)
            node.AppendText(date, mostUsedPageEntry + Environment.NewLine);
        }

        /// <summary>
        /// Returns at most numberofMostUsed pages, ordered by access count, from the history of the
        /// last 30 days, topped up from the current year's archive. Any failure returns what has
        /// been collected so far.
        /// </summary>
        public List<MostUsed> FindMostUsed(int numberofMostUsed = 5, List<Favorite> fixedFavs = null)
        {
            var list = new List<MostUsed>();

            try
            {
                // Zero returns an empty list without reading any history or archiving old entries.
                if (numberofMostUsed == 0)
                    return list;
                var oldFiles = new List<string>();
                // Names that are not exact yyyy-MM-dd dates are skipped, so stray entries in the
                // node are ignored.
                foreach (var historyFile in MostUsedNode.FindAttributes("*.txt", true))
                {
                    try
                    {
                        DateTime date;
                        if (
                            !DateTime.TryParseExact(historyFile, "yyyy-MM-dd", CultureInfo.InvariantCulture,
                                DateTimeStyles.None, out date))
                        {
                            continue;
                        }

                        // The parsed date is midnight, so an entry from 31 days back is older than
                        // 30 days and is queued for archiving instead of being counted.
                        if ((DateTime.Now - date).TotalDays > 30)
                        {
                            //to delete
                            oldFiles.Add(historyFile);
                            continue;
                        }

                        // A failure inside one history entry is swallowed, so the remaining
                        // entries are still read.
                        var lines = MostUsedNode.ReadAllLines(historyFile);
                        foreach (var line in lines)
                        {
                            var mostUsed = new MostUsed(line);

                            UpdateOrAddMostUsedEntry(fixedFavs, list, mostUsed);
                        }
                    }
                    catch (Exception)
                    {

                    }
                }

                // Archiving happens after the loop so the entries are not deleted while they are
                // being enumerated.
                if (oldFiles.Any())
                {
                    WriteFileToStastisticFileAndRemove(oldFiles);
                }

                //Order by most used
                list = list.OrderByDescending(o => o.DatesAccessed.Count).ToList();

                // The archive is read only when recent history is short. Archived pages are added
                // after the recent ones without merging, so a page can appear twice.
                if (list.Count < numberofMostUsed)
                {
                    var archive = MostUsedNode.GetSubNode("History");
                    var archiveTimes = new List<KeyValuePair<MostUsed, int>>();
                    if (archive.ExistsFile(DateTime.Now.Year.ToString())) //get file for current year
                    {
                        var archiveEntries = archive.ReadAllLines(DateTime.Now.Year.ToString());
                        foreach (var l in archiveEntries)
                        {
                            var mostUsed = new MostUsed(l, true);
                            archiveTimes.Add(new KeyValuePair<MostUsed, int>(mostUsed, mostUsed.NumerofArchiveAccess));
                        }
                    }

                    if (archiveTimes.Any())
                    {
                        //Order by archived access count
                        archiveTimes = archiveTimes.OrderByDescending(o => o.Value).ToList();
                        foreach (var mostUsed in archiveTimes)
                        {
                            // Each archived count becomes that many access dates, so later code
                            // can treat Count as the usage number. A count of 3 gives three
                            // entries.
                            mostUsed.Key.DatesAccessed = new List<DateTime>();
                            for (int i = 0; i < mostUsed.Value; i++)
                            {
                                mostUsed.Key.DatesAccessed.Add(DateTime.Now);
                            }
                            list.Add(mostUsed.Key);
                        }
                    }
                }
                // A negative limit is treated as 1. Zero has already returned above.
                if (numberofMostUsed < 0)
                    numberofMostUsed = 1;
                return list.Take(numberofMostUsed).ToList();
            }
            catch (Exception)
            {
            }

            return list.Take(numberofMostUsed).ToList();
        }

        /// <summary>
        /// Folds the named daily history entries into the current year's archive and then deletes
        /// them. Lines are merged by type and page, counts are added to matching archive lines, and
        /// the whole archive is rewritten as "Type;Page;Count" lines.
        /// </summary>
        public void WriteFileToStastisticFileAndRemove(List<string> propNames)
        {
            try
            {
                var list = new List<MostUsed>();
                var sorting = new List<KeyValuePair<MostUsed, int>>();
                foreach (var propName in propNames)
                {
                    var lines = MostUsedNode.ReadAllLines(propName);
                    foreach (var l in lines)
                    {
                        //Format = Time(Hour);TopLevelPage(enum);currentPage(QueryString)
                        var mostUsed = new MostUsed(l);

                        //Could not be assigned to most used page
                        if (mostUsed.Type == TopLevelCategories.Unknown ||
                            string.IsNullOrWhiteSpace(mostUsed.Page))
                        {
                            continue;
                        }

                        // Unlike UpdateOrAddMostUsedEntry, this match also needs the same type,
                        // and a missing access time still counts as one access, dated today.
                        var existingMost = list.FirstOrDefault(o => o.Type == mostUsed.Type && o.Page.Equals(mostUsed.Page, StringComparison.CurrentCultureIgnoreCase));
                        if (existingMost != null)
                        {
                            var d = mostUsed.DatesAccessed.FirstOrDefault();
                            if (d == default(DateTime))
                                d = DateTime.Today;

                            existingMost.DatesAccessed.Add(d);
                        }
                        else
                            list.Add(mostUsed);
                    }
                }

                // Entries are always archived into the current year's file, whatever their own
                // dates.
                var archive = MostUsedNode.GetSubNode("History");
                if (!archive.Exists())
                    archive.MakePath();
                if (archive.ExistsFile(DateTime.Now.Year.ToString()))
                {
                    var atlines = archive.ReadAllLines(DateTime.Now.Year.ToString());
                    foreach (var l in atlines)
                    {
                        var oldArchive = new MostUsed(l, true);
                        sorting.Add(new KeyValuePair<MostUsed, int>(oldArchive, oldArchive.NumerofArchiveAccess));
                    }
                }

                foreach (var newMostUsedEntry in list)
                {
                    if (sorting.Any(
                        o =>
                            o.Key.Type == newMostUsedEntry.Type && o.Key.Page.Equals(newMostUsedEntry.Page, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        // A matching archive pair is replaced by the new entry with both counts
                        // added. Archive line "Assistent;Status/Status.aspx;12" plus 3 new
                        // accesses becomes 15.
                        sorting[
                            sorting.IndexOf(
                                sorting.First(
                                    o =>
                                        o.Key.Type == newMostUsedEntry.Type &&
                                        o.Key.Page.Equals(newMostUsedEntry.Page, StringComparison.CurrentCultureIgnoreCase)))
                            ] =
                            new KeyValuePair<MostUsed, int>(newMostUsedEntry,
                                sorting.First(
                                    o =>
                                        o.Key.Type == newMostUsedEntry.Type &&
                                        o.Key.Page.Equals(newMostUsedEntry.Page, StringComparison.CurrentCultureIgnoreCase)).Value +
                                newMostUsedEntry.DatesAccessed.Count);
                    }
                    else
                    {
                        sorting.Add(new KeyValuePair<MostUsed, int>(newMostUsedEntry, newMostUsedEntry.DatesAccessed.Count));
                    }
                }

                var writeArchiveVal = string.Empty;

                foreach (var mostUsed in sorting)
                {
                    writeArchiveVal += mostUsed.Key.Type.ToString("G") + ";" + mostUsed.Key.Page + ";" +
                                       mostUsed.Value + Environment.NewLine;
                }

                // The whole archive is rewritten in one write, keeping earlier lines in their
                // order and new pages at the end.
                archive.WriteText(DateTime.Now.Year.ToString(), writeArchiveVal);

                //Delete all old Files
                foreach (var propName in propNames)
                {
                    // Deletion comes only after the archive write. A failure before the write
                    // leaves the daily entries in place for a later run.
                    MostUsedNode.DeleteText(propName);
                }
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Tells whether a history entry already matches a user favorite of the same type. It first
        /// checks whether the page contains the favorite's node name. For Assistent favorites it
        /// also maps known node names to page paths, because those pages can carry query strings.
        /// </summary>
        private static bool CheckIfContainedInUserFav(MostUsed mostUsed, List<Favorite> fixedFavs = null)
        {
            if (fixedFavs == null)
                return false;
            // Node names are compared with the page case-sensitively here; the path check below
            // ignores case.
            if (fixedFavs.Any(fixedF => fixedF.Type == mostUsed.Type && mostUsed.Page.Contains(fixedF.NodeName)))
                return true;

            //statistics seperate due to querystring
            if (mostUsed.Type != TopLevelCategories.Assistent)
                return false;

            foreach (var favorite in fixedFavs.Where(o => o.Type == TopLevelCategories.Assistent))
            {
                var currentPth = "";
                // Only these Assistent node names have a known page path; the switch lowercases
                // the name first.
                switch (favorite.NodeName.ToLower())
                {
                    case "status":
                        currentPth = "Status/Status.aspx";
                        break;
                    case "group":
                        currentPth = "Groups/Groups.aspx";
                        break;
                    case "timeswitch":
                        currentPth = "TimeSwitch/TimeSwitch.aspx";
                        break;
                    case "sunswitch":
                        currentPth = "SunSwitch/Sunswitch.aspx";
                        break;
                    case "alarmclock":
                        currentPth = "WakeUp/WakeUp.aspx";
                        break;
                    case "calendar":
                        currentPth = "Calendar/ConfigCalendars.aspx";
                        break;
                    case "scene":
                        currentPth = "Scenes/Scenes.aspx";
                        break;
                    case "attnedsim":
                        currentPth = "AttendSim/AttendSim.aspx";
                        break;
                    case "consumption":
                        currentPth = "Metering/Metering.aspx";
                        break;
                    case "recording":
                        currentPth = "LogAndRecord/Records.aspx";
                        break;
                    case "persons":
                        currentPth = "IdentityManagement/Identities.aspx";
                        break;
                    case "alarmzone":
                        currentPth = "Alarm/ConfigAlarms.aspx";
                        break;
                    case "address":
                        currentPth = "Messageing/Messageing.aspx";
                        break;
                    case "statistic":
                        currentPth = "Statistics/Statistics.aspx";
                        break;
                    case "message":
                        currentPth = "Messageing/Messaging.aspx";
                        break;
                    case "security":
                        currentPth = "Security/SetSecurity.aspx";
                        break;
                }

                if (mostUsed.Page.ToLower().Contains(currentPth.ToLower()))
                    return true;
            }

            return false;
        }

        /// <summary>
        /// Flat record passed between the favorites store and callers. Path is set only for most
        /// used entries and NodeName only for stored favorites.
        /// </summary>
        public class Favorite
        {
            public string NodeName { get; set; }
            public string Path { get; set; }
            public string Description { get; set; }
            public TopLevelCategories Type { get; set; }
            public int Index { get; set; }
            public bool IsAdded { get; set; }
        }

        /// <summary>
        /// One parsed history line or archive line. Type stays Unknown whenever parsing fails, and
        /// callers use that to skip the entry.
        /// </summary>
        public class MostUsed
        {
            public TopLevelCategories Type { get; set; }
            public string Page { get; set; }
            public string DisplayName { get; set; }
            public List<DateTime> DatesAccessed { get; set; }
            public int NumerofArchiveAccess { get; set; }

            /// <summary>
            /// Daily lines are "HH:mm:ss;Type;Page[;...]" and archive lines are "Type;Page;Count".
            /// Anything with fewer than three fields is left as Unknown.
            /// </summary>
            public MostUsed(string data, bool isArchive = false)
            {
                if (string.IsNullOrWhiteSpace(data) || !data.Contains(';'))
                {
                    Type = TopLevelCategories.Unknown;
                }
                else
                {
                    Type = TopLevelCategories.Unknown;
                    try
                    {
                        var pars = data.Split(';');
                        if (!pars.Any() || pars.Length <= 2)
                            return;
                        if (isArchive)
                        {
                            // Enum.Parse throws on an unknown category name; the catch below turns
                            // that into Unknown and logs the line.
                            Type = (TopLevelCategories) System.Enum.Parse(typeof (TopLevelCategories), pars[0], true);
                            Page = pars[1];
                            int ival;
                            NumerofArchiveAccess = int.TryParse(pars[2], out ival) ? ival : 0;
                        }
                        else
                        {
                            DateTime date;
                            // A time-only exact parse yields today's date with that time. The
                            // access date therefore reflects when the line is read, not the day it
                            // was written.
                            if (!DateTime.TryParseExact(pars[0], "HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, out date))
                            {
                                new HBFavorites().WriteEventLog("[ERR] could not read datetime: " + pars[0]);
                                return;
                            }
                            DatesAccessed = new List<DateTime>();
                            DatesAccessed.Add(date);
                            // DatesAccessed is set before the type is parsed, so a line with a bad
                            // type still has a date list but is reset to Unknown.
                            Type = (TopLevelCategories)System.Enum.Parse(typeof(TopLevelCategories), pars[1], true);
                            Page = pars[2];
                        }
                    }
                    catch (Exception)
                    {
                        Type = TopLevelCategories.Unknown;
                        new HBFavorites().WriteEventLog("[ERR] could not read entry: " + data);
                    }
                }
            }
        }
    }
}
