/*
 * Keeps a home dashboard as a folder node, with one subnode per widget. Each subnode's entry name
 * encodes the widget type and an optional target name as "Type_NodeName", and its fields are
 * stored as text entries through the HBNode read and write helpers. Listing methods split those
 * names back into WidgetType values, and symbols are a Symbol-prefixed kind with their own fields.
 * The parameterless constructor points at Controls/Dashboard and can seed it once from alarm
 * zones, scenes, media tubes, shutters, dimmers and relais. A manual add and every delete set
 * UserInteracted on that root, which stops later seeding.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.IO;
using HouseBaseData.Actors;
using HouseBaseData.Controls.AlarmZones;

namespace HouseBaseData.Controls
{
    /// <summary>
    /// Wraps one node directory, either the dashboard itself or one of its item subnodes, so
    /// Description, Index and ShowVisibility read the same way at both levels.
    /// </summary>
    public class HBDashboard: HBNode
    {
        /// <summary>
        /// In-memory snapshot of one item subnode, built by the listing methods; NodeName stays
        /// null for subnodes whose name has no underscore.
        /// </summary>
        public class DashboardItem
        {
            public WidgetType Type { get; set; }
            public string NodeName { get; set; }
            public string Description { get; set; }
            public int Index { get; set; }
            public int ShowVisibility { get; set; }
        }
        /// <summary>
        /// Snapshot of a "Symbol_" subnode; VisibilityPrg is persisted under the text key
        /// "ShowPrg", not under its own name.
        /// </summary>
        public class DashboardSymbol
        {
            public string EntryName { get; set; }
            public string Symbol { get; set; }
            public string Color { get; set; }
            public string VisibilityPrg { get; set; }
            public int Index { get; set; }
        }
        /// <summary>
        /// Member names are written into folder names with ToString("G") and parsed back
        /// case-insensitively, so renaming a member leaves existing folders reading as Unknown;
        /// Unknown (0) is also what a failed parse yields.
        /// </summary>
        public enum WidgetType
        {
            Unknown = 0,
            Actor = 1,
            Sensor = 2,
            Meteo = 3,
            Director = 4,
            Shutter = 5,
            Dimmer = 6,
            Relais = 7,
            Alarm = 8,
            Scene = 9,
            Memo = 10,
            Notification = 11,
            Warning = 12,
            Camera = 13,
            AttendSim = 14,
            Message = 15,
            Audio = 16,
            Main = 17,
            Symbol = 18,
            AlarmZone = 19,
            Anwesend = 20,
            AudioPlayer = 21,
            DIMMER = 22,
            RELAIS = 23,
            Rolladen = 24,
            Tube = 25,
            Dashboard = 26,
            Favorite = 27,
            MostUsed = 28,
            Memory = 29
        }
        #region "properties"
        /// <summary>
        /// Creating the directory up front gives the property setters below a folder to write into.
        /// </summary>
        public HBDashboard(string houseBasePath) : base(houseBasePath)
        {
            if (!Exists()) MakePath();
        }
        
        public HBDashboard(HBNode node) : base(node)
        {
            if (!Exists()) MakePath();
        }
        
        /// <summary>
        /// Seeding runs only when the caller asks for it and no manual change has been recorded;
        /// the other methods build this with false so they never trigger it.
        /// </summary>
        public HBDashboard(bool attemptToAutoFillDashboard = false) : base(Path.Combine(HBNode.HouseBaseRoot, "Controls", "Dashboard"))
        {
            if (!Exists()) MakePath();
            if (attemptToAutoFillDashboard && !UserInteracted)
            {
                AutoFillDashboard();
            }
        }

        public string Description
        {
            get
            {
                return ReadText("Description");
            }
            set
            {
                WriteText("Description", value);
            }
        }
        /// <summary>
        /// Falls back to 0 through the default passed to ReadIntegerText; setters store the decimal
        /// string form.
        /// </summary>
        public int Index
        {
            get
            {
                return ReadIntegerText("Index", 0);
            }
            set
            {
                WriteText("Index", value.ToString());
            }
        }
        public int ShowVisibility
        {
            get
            {
                return ReadIntegerText("ShowVisibility", 0);
            }
            set
            {
                WriteText("ShowVisibility", value.ToString());
            }
        }
        /// <summary>
        /// Read from the root dashboard by the parameterless constructor; once true,
        /// AutoFillDashboard is no longer called from there.
        /// </summary>
        public bool UserInteracted
        {
            get
            {
                return ReadBooleanText("UserInteracted");
            }
            set
            {
                WriteText("UserInteracted", value.ToString());
            }
        }






        /// <summary>
        /// Looked up again on every access, so the menu settings below all live in the "Overview"
        /// subnode, not beside the item subnodes.
        /// </summary>
        public HBNode MenuNode
        {
            get => GetSubNode("Overview");
        }
        /// <summary>
        /// Falls back to a fixed default label when the entry is not set.
        /// </summary>
        public string MainStatus
        {
            get
            {
                return MenuNode.ReadText("MainStatus", "Anwesenheitsstatus");
            }
            set
            {
                MenuNode.WriteText("MainStatus", value);
            }
        }
        public string OverviewMeteo
        {
            get
            {
                return MenuNode.ReadText("OverviewMeteo", "");
            }
            set
            {
                MenuNode.WriteText("OverviewMeteo", value);
            }
        }
        /// <summary>
        /// Stored under the key "MeteoShowNames", which differs from the property name.
        /// </summary>
        public bool OverviewMeteoShowNames
        {
            get
            {
                return MenuNode.ReadBooleanText("MeteoShowNames");
            }
            set
            {
                MenuNode.WriteText("MeteoShowNames", value.ToString());
            }
        }
        public string OverviewWeather
        {
            get
            {
                return MenuNode.ReadText("Weather", "");
            }
            set
            {
                MenuNode.WriteText("Weather", value);
            }
        }
        /// <summary>
        /// This and the two flags after it default to true, so a missing entry means "show".
        /// </summary>
        public bool ShowSunInfo
        {
            get
            {
                return MenuNode.ReadBooleanText("ShowSunInfo", true);
            }
            set
            {
                MenuNode.WriteText("ShowSunInfo", value.ToString());
            }
        }
        public bool ShowSunAngle
        {
            get
            {
                return MenuNode.ReadBooleanText("ShowSunAngle", true);
            }
            set
            {
                MenuNode.WriteText("ShowSunAngle", value.ToString());
            }
        }
        public bool ShowMeteo
        {
            get
            {
                return MenuNode.ReadBooleanText("ShowMeteo", true);
            }
            set
            {
                MenuNode.WriteText("ShowMeteo", value.ToString());
            }
        }
        /// <summary>
        /// The getter matches "Main_meteo" case-insensitively, so the lowercase "main_meteo"
        /// written by the setter is still found; the listing methods read that node as type Main
        /// with NodeName "meteo".
        /// </summary>
        public bool HasMeteo
        {
            get => SubNodes.Any(o => o.EntryName.Equals("Main_meteo", StringComparison.CurrentCultureIgnoreCase));
            set
            {
                if(value) CreateSubNode("main_meteo");
                else
                {
                    GetSubNode("main_meteo").Delete();
                }
            }
        }
        /// <summary>
        /// Detects the bare "AttendSim" subnode that AddDashboardItem creates when NodeName is
        /// empty.
        /// </summary>
        public bool HasAttendSim
        {
            get => SubNodes.Any(o => o.EntryName.Equals("AttendSim", StringComparison.CurrentCultureIgnoreCase));            
        }
        #endregion "properties"
        #region "Methods"
        /// <summary>
        /// Builds one item per subnode in SubNodes order, without sorting by Index. Names are split
        /// at the first underscore, so "Scene_Good_Night" gives Scene and "Good_Night", while
        /// "AttendSim" gives AttendSim with no NodeName. Unparseable prefixes are still listed as
        /// Unknown.
        /// </summary>
        public List<DashboardItem> GetDashboardItems()
        {
            List<DashboardItem> items = new List<DashboardItem>();
            foreach(var node in SubNodes)
            {
                // Wrapping the subnode reuses the Description, Index and ShowVisibility readers
                // for that item's own entries.
                HBDashboard dashboardItem = new HBDashboard(node.HouseBasePath);
                string fileName = node.EntryName;
                
                WidgetType type = WidgetType.Unknown;
                if(fileName.Contains('_'))
                {
                    // The TryParse result is ignored; on failure the out value becomes 0, which is
                    // WidgetType.Unknown.
                    System.Enum.TryParse(fileName.Substring(0, fileName.IndexOf('_')), true, out type);
                    items.Add(new DashboardItem() { Description = dashboardItem.Description, Index = dashboardItem.Index, Type = type, NodeName = fileName.Substring(fileName.IndexOf('_') + 1), ShowVisibility = dashboardItem.ShowVisibility });
                }
                else
                {
                    System.Enum.TryParse(fileName, true, out type);
                    items.Add(new DashboardItem() { Description = dashboardItem.Description, Index = dashboardItem.Index, Type = type, ShowVisibility = dashboardItem.ShowVisibility});
                }                                
            }
            return items;
        }
        /// <summary>
        /// Same parsing as GetDashboardItems with a type filter; asking for Unknown returns the
        /// subnodes whose prefix did not parse.
        /// </summary>
        public List<DashboardItem> GetDashboardItemsOfType(WidgetType type)
        {
            List<DashboardItem> items = new List<DashboardItem>();
            foreach (var node in SubNodes)
            {
                HBDashboard dashboardItem = new HBDashboard(node.HouseBasePath);
                string fileName = node.EntryName;

                WidgetType typeTo = WidgetType.Unknown;
                if(fileName.Contains('_'))
                {
                    System.Enum.TryParse(fileName.Substring(0, fileName.IndexOf('_')), true, out typeTo);
                    if(typeTo == type)
                    {
                        items.Add(new DashboardItem() { Description = dashboardItem.Description, Index = dashboardItem.Index, Type = typeTo, NodeName = fileName.Substring(fileName.IndexOf('_') + 1), ShowVisibility = dashboardItem.ShowVisibility });
                    }                    
                }
                else
                {
                    System.Enum.TryParse(fileName, true, out typeTo);
                    if(typeTo == type)
                    {
                        items.Add(new DashboardItem() { Description = dashboardItem.Description, Index = dashboardItem.Index, Type = typeTo, ShowVisibility = dashboardItem.ShowVisibility });
                    }                    
                }
            }
            return items;
        }
        /// <summary>
        /// Keeps only underscored names whose prefix parses to Symbol. For example, "symbol_Door"
        /// yields EntryName "Door", because the prefix parse ignores case and the name is split at
        /// the first underscore.
        /// </summary>
        public List<DashboardSymbol> GetDashboardSymbols()
        {
            List<DashboardSymbol> items = new List<DashboardSymbol>();
            foreach (var node in SubNodes)
            {
                HBDashboard dashboardItem = new HBDashboard(node.HouseBasePath);
                string fileName = node.EntryName;

                WidgetType typeTo = WidgetType.Unknown;
                if(!fileName.Contains('_'))
                    continue;

                System.Enum.TryParse(fileName.Substring(0, fileName.IndexOf('_')), true, out typeTo);
                if (typeTo != WidgetType.Symbol) continue;
                items.Add(
                    new DashboardSymbol()
                    {
                        EntryName = fileName.Substring(fileName.IndexOf("_", StringComparison.Ordinal) + 1),
                        Symbol = dashboardItem.ReadText("Symbol"),
                        Color = dashboardItem.ReadText("Color"),
                        VisibilityPrg = dashboardItem.ReadText("ShowPrg"),
                        Index = dashboardItem.ReadIntegerText("Index", 0)
                    });

            }
            return items;
        }

        /// <summary>
        /// Creates "Symbol_&lt;EntryName&gt;" if needed and overwrites all four entries. It always
        /// returns true and does not touch UserInteracted.
        /// </summary>
        public bool SetDashbordSymbol(DashboardSymbol symbol)
        {
            var fileName = WidgetType.Symbol.ToString("G") + "_" + symbol.EntryName;
            var node = GetSubNode(fileName);
            if (!node.Exists()) node = CreateSubNode(fileName);
            node.WriteText("Symbol", symbol.Symbol);
            node.WriteText("Color", symbol.Color);
            node.WriteText("ShowPrg", symbol.VisibilityPrg);
            node.WriteText("Index", symbol.Index.ToString());
            return true;
        }
        /// <summary>
        /// A name with no matching subnode is a no-op.
        /// </summary>
        public void DeleteDashboardSymbol(string symbolName)
        {
            var fileName = WidgetType.Symbol.ToString("G") + "_" + symbolName;
            var node = GetSubNode(fileName);
            if (node.Exists()) node.Delete();
        }
        /// <summary>
        /// A non-empty NodeName produces a "Type_NodeName" folder under the root Controls/Dashboard
        /// path. An empty one produces a bare "Type" subnode of this instance. Either way the three
        /// fields are written, overwriting any values already in an existing folder of that name.
        /// </summary>
        public void AddDashboardItem(DashboardItem item, 
            bool isAutoAdd = false)
        {
            HBDashboard itemNode;
            if (!string.IsNullOrEmpty(item.NodeName))
            {
                //Eigenen Ordner mit Nodenamen anlegen.
                IOAccess.DirectoryCreate(Path.Combine(new HBDashboard(false).HouseBasePath, item.Type.ToString("G") + "_" + item.NodeName));
                // The root is built with false so that constructing it cannot start
                // AutoFillDashboard, which itself calls this method.
                itemNode = new HBDashboard(new HBNode(Path.Combine(new HBDashboard(false).HouseBasePath
                    , item.Type.ToString("G") + "_" + item.NodeName)));
            }
            else
            {
                itemNode = new HBDashboard(CreateSubNode(item.Type.ToString("G")));
            }
            itemNode.Description = item.Description;
            itemNode.Index = item.Index;
            itemNode.ShowVisibility = item.ShowVisibility;
            if(!isAutoAdd)
            {
                // Marks the root dashboard so later seeding is skipped; AutoFillDashboard passes
                // isAutoAdd so its own additions do not set this flag.
                new HBDashboard(false).UserInteracted = true;
            }
        }
        /// <summary>
        /// Looks for "type" or "type_nodeName" among this instance's subnodes, for example
        /// ("Scene", "Evening") gives "Scene_Evening". UserInteracted is set even when nothing
        /// matches, and the result is true only when a subnode was deleted.
        /// </summary>
        public bool DeleteDasboardItem(string type, string nodeName)
        {
            var dash = new HBDashboard(false);
            dash.UserInteracted = true;
            var searchString = type;
            if (!string.IsNullOrWhiteSpace(nodeName)) searchString += "_" + nodeName;
            if (HasSubNode(searchString))
            {
                GetSubNode(searchString).Delete();
                return true;
            }
            return false;
        }
        public List<WidgetType> TypesWithElementsLeftToadd
        {
            get
            {
                var types = new List<WidgetType>();
                return types;
            }
        }
        /// <summary>
        /// Seeds only the node whose entry name is exactly "Dashboard" and stops when it already
        /// holds more than 10 items: 10 items still proceeds, 11 does not. Candidates already
        /// present with the same type and name, compared case-insensitively, are skipped. The check
        /// uses the snapshot taken here, before any additions.
        /// </summary>
        private void AutoFillDashboard()
        {
            if (EntryName != "Dashboard") return;
            var dashboardItems = GetDashboardItems();
            int index = dashboardItems.Count;

            if (index > 10) return;
            //AttendSim
            if(!dashboardItems.Any(o => o.Type.Equals(WidgetType.AttendSim)))
            {
                // An empty NodeName stores this as the bare "AttendSim" subnode, which
                // HasAttendSim looks for.
                AddDashboardItem(new DashboardItem() { Description = "", Index = 0, NodeName = "", ShowVisibility = 0, Type = WidgetType.AttendSim }, isAutoAdd: true);
                index++;
            }
            //alarms
            var alarms = HBAlarmZone.FindAll().OrderByDescending(o => o.GetLastWriteTime("ZoneStatus", ".txt")).Take(3);
            foreach(var  alarm in alarms)
            {
                if (dashboardItems.Any(o => o.Type.Equals(WidgetType.Alarm) && o.NodeName.Equals(alarm.EntryName,StringComparison.CurrentCultureIgnoreCase))) continue;
                AddDashboardItem(new DashboardItem()
                {
                    Description = alarm.LocalizedDisplayName,
                    Index = 0,
                    NodeName = alarm.EntryName,
                    ShowVisibility = 0,
                    Type = WidgetType.Alarm
                }, isAutoAdd : true);
                index++;
            }
            //scenes
            var scenes = HBScene.FindAll().Take(3);
            foreach (var scene in scenes)
            {
                if (dashboardItems.Any(o => o.Type.Equals(WidgetType.Scene) && o.NodeName.Equals(scene.EntryName, StringComparison.CurrentCultureIgnoreCase))) continue;
                AddDashboardItem(new DashboardItem()
                {
                    Description = scene.LocalizedDisplayName,
                    Index = 0,
                    NodeName = scene.EntryName,
                    ShowVisibility = 0,
                    Type = WidgetType.Scene
                }, isAutoAdd: true);
                index++;
            }
            //audio
            var tubes = HBMediaTube.FindAll(false).OrderByDescending(o => o.GetLastWriteTime("ActPlaying", ".txt")).Take(3);            
            foreach (var tube in tubes)
            {
                if (dashboardItems.Any(o => o.Type.Equals(WidgetType.Audio) && o.NodeName.Equals(tube.EntryName, StringComparison.CurrentCultureIgnoreCase))) continue;
                AddDashboardItem(new DashboardItem()
                {
                    Description = tube.LocalizedDisplayName,
                    Index = 0,
                    NodeName = tube.EntryName,
                    ShowVisibility = 0,
                    Type = WidgetType.Audio
                }, isAutoAdd: true);
                index++;
            }
            //shutter
            var shutters = HBShutter.FindAll().OrderByDescending(o => o.GetLastWriteTime("ProcHeight", ".txt")).Take(1);
            foreach (var shutter in shutters)
            {
                if (dashboardItems.Any(o => o.Type.Equals(WidgetType.Shutter) && o.NodeName.Equals(shutter.EntryName, StringComparison.CurrentCultureIgnoreCase))) continue;
                AddDashboardItem(new DashboardItem()
                {
                    Description = shutter.LocalizedDisplayName,
                    Index = 0,
                    NodeName = shutter.EntryName,
                    ShowVisibility = 0,
                    Type = WidgetType.Shutter
                }, isAutoAdd: true);
                index++;
            }
            //dimmer
            var dimmers = HBDimmer.FindAll().OrderByDescending(o => o.GetLastWriteTime("ProcValue", ".txt")).Take(1);
            foreach (var dimmer in dimmers)
            {
                if (dashboardItems.Any(o => o.Type.Equals(WidgetType.Dimmer) && o.NodeName.Equals(dimmer.EntryName, StringComparison.CurrentCultureIgnoreCase))) continue;
                AddDashboardItem(new DashboardItem()
                {
                    Description = dimmer.LocalizedDisplayName,
                    Index = 0,
                    NodeName = dimmer.EntryName,
                    ShowVisibility = 0,
                    Type = WidgetType.Dimmer
                }, isAutoAdd: true);
                index++;
            }
            //Relais
            var relaisList = HBRelais.FindAll().OrderByDescending(o => o.GetLastWriteTime("ProcValue", ".txt")).Take(1);
            foreach (var relais in relaisList)
            {
                if (dashboardItems.Any(o => o.Type.Equals(WidgetType.Relais) && o.NodeName.Equals(relais.EntryName, StringComparison.CurrentCultureIgnoreCase))) continue;
                AddDashboardItem(new DashboardItem()
                {
                    Description = relais.LocalizedDisplayName,
                    Index = 0,
                    NodeName = relais.EntryName,
                    ShowVisibility = 0,
                    Type = WidgetType.Relais
                }, isAutoAdd: true);
                index++;
            }
        }
        #endregion "Methods"
    }
  
}
