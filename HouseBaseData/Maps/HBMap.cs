using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Maps
{
    /// <summary>
    /// Repräsentiert eine Benutzer Karte.
    /// </summary>
    public class HBMap : HBNode
    {
        #region Constructors
        /// <summary>
        /// 
        /// </summary>
        public HBMap() : base(Path.Combine(HBNode.HouseBaseRoot, "Maps")) { }

        /// <summary>
        /// 
        /// </summary>
        public HBMap(string mapName) : base(Path.Combine(HBNode.HouseBaseRoot, "Maps", mapName))
        {
            MigrateToNewerVersion();
        }

        /// <summary>
        /// Lädt eine in einer Hierachie gelegene Benutzer Karte.
        /// </summary>
        /// <param name="root">Root.</param>
        /// <param name="mapName">Map name.</param>
        public HBMap(HBRoot root, string mapName) : base(Path.Combine(root.HouseBasePath, "Maps", mapName))
        {
            MigrateToNewerVersion();
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="node"></param>
        public HBMap(HBNode node) : base(node.HouseBasePath)
        {
            MigrateToNewerVersion();
        }
        #endregion

        #region Static Functions
        /// <summary>
        /// Alle verfügbaren Benutzer Karten.
        /// </summary>
        public static List<HBMap> FindAll()
        {
            // Maps are reloaded by entry name, so each one also runs MigrateToNewerVersion.
            var maps = new HBMap().SubNodesSorted.Select(hbNode => new HBMap(hbNode.EntryName)).ToList();
            var lostAndFoundMap = new HBMap("Lost_And_Found");
            // Lost_And_Found is added here only when it is newly created. When it already exists,
            // SubNodesSorted already includes it.
            if (!lostAndFoundMap.Exists())
            {
                lostAndFoundMap.MakePath();
                lostAndFoundMap.Description = "Lost + Found";
                // 9999 sorts it after maps at the default index of 1000.
                lostAndFoundMap.Index = 9999;
                lostAndFoundMap.IsHidden = true;

                maps.Add(lostAndFoundMap);
            }

            return maps;
        }
        #endregion

        #region Functions
        /// <summary>
        /// Alle für die Map verfügbaren Räume.
        /// </summary>
        public List<string> Rooms { get { return ReadAllLines("Rooms", "", false, System.StringSplitOptions.RemoveEmptyEntries); } set { WriteAllLines("Rooms", value, true); } }

        /// <summary>
        /// Fügt einen Raum für die Map hinzu.
        /// </summary>
        /// <param name="room"></param>
        public void AddRoomToMap(string room)
        {
            var rooms = Rooms;
            // Duplicates are detected without regard to case.
            if (!rooms.Contains(room, System.StringComparer.CurrentCultureIgnoreCase))
            {
                rooms.Add(room);
                Rooms = rooms;
            }
        }

        /// <summary>
        /// Ändert den Namen eines Raumes.
        /// </summary>
        /// <param name="room"></param>
        /// <param name="newRoomName"></param>
        public void RenameOrRemoveRoom(string room, string newRoomName = "")
        {
            var rooms = Rooms;
            // This lookup is case-sensitive, while renaming below replaces every case-insensitive
            // match.
            if (rooms.Contains(room))
            {
                // A blank new name removes the room instead of renaming it.
                if (string.IsNullOrWhiteSpace(newRoomName))
                {
                    rooms.Remove(room);
                    Rooms = rooms;
                }
                else
                {
                    var nRooms = new List<string>();
                    foreach (var r in rooms)
                        if (r.Equals(room, System.StringComparison.CurrentCultureIgnoreCase)) nRooms.Add(newRoomName);
                        else nRooms.Add(r);
                    Rooms = nRooms;
                }
            }
        }

        /// <summary>
        /// Fügt eine Map mit einem Raum hinzu.
        /// </summary>
        /// <param name="map"></param>
        /// <param name="room"></param>
        public static void AddRoomToMap(string map, string room)
        {
            var hbm = new HBMap(map);
            // Creates the map folder first so the room list can be written to a new map.
            hbm.MakePath();
            hbm.AddRoomToMap(room);
        }

        /// <summary>
        /// Migriert älter Maptypen.
        /// </summary>
        private void MigrateToNewerVersion()
        {
            // Map vorhanden
            if (!Exists())
                return;

            // Umbenennung des Parameters TextLink in Description
            if (GlobalParameters.CurrentHbVersion >= 7.00 && ReadFloatText("HbVersion", 0) < 7.00)
            {
                // This runs only when the stored HbVersion is below 7.00; a missing HbVersion
                // reads as 0.
                if (ExistsText("TextLink"))
                {
                    string value = ReadText("TextLink", string.Empty);
                    // A blank TextLink is deleted without overwriting Description.
                    if (!string.IsNullOrWhiteSpace(value))
                    {
                        Description = value;
                    }
                    DeleteText("TextLink");
                }

                // Writing 7.01 keeps the migration from running again on the next load.
                WriteText("HbVersion", "7.01", false);
                WriteEventLog("Converted from older version to 7.01...");
            }
        }
        #endregion

        #region Properties
        /// <summary>
        /// Beschreibung der Karte.
        /// </summary>
        public string Description { get { return ReadText("Description", string.Empty); } set { WriteText("Description", value); } }

        /// <summary>
        /// Beschreibung der Karte.
        /// </summary>
        public string LocalizedDescription
        {
            get
            {
                // Localizes DisplayName, not Description.
                return GetLocalizedText(DisplayName);
            }
        }

        /// <summary>
        /// Lange Beschreibung der Karte.
        /// </summary>
        public string LongDescription { get { return ReadText("LongDescription", string.Empty); } set { WriteText("LongDescription", value); } }

        /// <summary>
        /// Beschreibung der Karte.
        /// </summary>
        public string LocalizedLongDescription
        {
            get
            {
                // Text der Map holen
                var text = LongDescription;

                // Ist ein Text vorhanden
                if (!string.IsNullOrWhiteSpace(text))
                {
                    // Texte der Language zuweisen
                    text = GetLocalizedText(text);

                    // Break Zeichen in Espace umwandeln
                    text = ConvertReplaceCharToBr(ConvertLineBreaksToReplaceChar(text));
                }
                else
                {
                    // HB-Name verwenden
                    text = LocalizedDescription;
                }

                // Without a long description, this falls back to LocalizedDescription, without
                // line-break conversion.
                return text;
            }
        }

        /// <summary>
        /// Karte wird im Original, d.h. nicht vertikal gespiegelt dargestellt.
        /// </summary>
        public bool DontFlip { get { return ReadBooleanText("DontFlip", false); } set { WriteText("DontFlip", value.ToString(), false); } }

        /// <summary>
        /// Karte wird im Original, d.h. nicht invertiert spiegelt dargestellt.
        /// </summary>
        public bool DontInvert { get { return ReadBooleanText("DontInvert", false); } set { WriteText("DontInvert", value.ToString(), false); } }

        /// <summary>
        /// Karte wird im Original, d.h. ohne Anpassung der Hintergrund-Transparenz dargestellt.
        /// </summary>
        public bool DontChangeTransparency { get { return ReadBooleanText("DontChangeTransparency", false); } set { WriteText("DontChangeTransparency", value.ToString(), false); } }

        /// <summary>
        /// Hintergrund-Transparenz der Karte (Standard 30).
        /// </summary>
        public int BackgroundOpacity { get { return ReadIntegerText("BackgroundOpacity", 30); } set { WriteText("BackgroundOpacity", value.ToString(), false); } }

        /// <summary>
        /// Wird die Karte nicht im Menu angezeigt.
        /// </summary>
        public bool IsHidden { get { return ReadBooleanText("IsHidden", false); } set { WriteText("IsHidden", value.ToString(), false); } }

        /// <summary>
        /// Wird die Karte auf Desktop-Geräten angezeigt.
        /// </summary>
        public bool DisplayOnDesktop { get { return ReadBooleanText("DisplayOnDesktop", true); } set { WriteText("DisplayOnDesktop", value.ToString(), false); } }

        /// <summary>
        /// Wird die Karte auf Mobile-Geräten angezeigt.
        /// </summary>
        public bool DisplayOnMobile { get { return ReadBooleanText("DisplayOnMobile", true); } set { WriteText("DisplayOnMobile", value.ToString(), false); } }

        /// <summary>
        /// Sortierungsindex.
        /// </summary>
        public int Index { get { return ReadIntegerText("Index", 1000); } set { WriteText("Index", value.ToString(), false); } }
        #endregion
    }
}
