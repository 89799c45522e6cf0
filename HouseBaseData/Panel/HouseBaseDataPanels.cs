/*
 * Models web-portal panels and three kinds of panel element as folders of small text entries under
 * the house base root. HBPanel addresses the Panels/PC_Web folder or one panel beneath it. It
 * lists the panels and creates new ones with their Type, Description, Objects and Style entries.
 * HBPanelNodeImage, HBPanelNodeKeypad and HBPanelNodeSlider expose each setting as a string
 * property that reads an entry and writes it back only when the value differs; style settings go
 * to StyleHouseBaseNode instead of the node itself. Their GetCommandsForType overloads build
 * ListItem arrays of display text and command templates for a device type, a node or a
 * non-house-base type name.
 */
namespace HouseBaseData.Panel
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using System.Web.UI.WebControls;

    using HouseBaseData.App_GlobalResources;
    using HouseBaseData.Enum;

    public class HBPanel : HBNode
    {
        /// <summary>
        /// Without a name the node is the PC_Web folder itself, which holds one subnode per panel;
        /// FindAll and CreatePanel both start from it.
        /// </summary>
        public HBPanel() : base(Path.Combine(HouseBaseRoot, "Panels", "PC_Web"))
        {
        }

        /// <summary>
        /// panelName is combined under the PC_Web folder, so it is expected to be an entry name
        /// such as the EntryName values FindAll passes in.
        /// </summary>
        public HBPanel(string panelName) : base(Path.Combine(HouseBaseRoot, "Panels", "PC_Web", panelName))
        {
        }

        public static List<HBPanel> FindAll()
        {
            // Each sorted subnode of the PC_Web folder is reopened by its entry name, so the list
            // holds HBPanel instances in that same order; an empty folder gives an empty list.
            return new HBPanel().SubNodesSorted.Select(hbNode => new HBPanel(hbNode.EntryName)).ToList();
        }

        #region Eigenschaften

        /// <summary>
        /// Liefert oder setzt die Beschreibung des Panels 
        /// </summary>
        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        /// <summary>
        /// Liefert die lokalisierte Beschreibung des Panels (basert auf einem Resource-Key, der aus dem Dateinamen stammt)
        /// </summary>
        public string LocalizedDescription
        {
            get { return GetLocalizedText(DisplayName, ""); }
        }

        /// <summary>
        /// Liefert oder setzt die Unterorndung
        /// </summary>
        public bool IsHidden
        {
            // A missing Hidden entry reads as false; the setter stores bool.ToString(), so the
            // entry holds "True" or "False".
            get { return ReadBooleanText("Hidden", false); }
            set { WriteText("Hidden", value.ToString()); }
        }

        /// <summary>
        /// Liefert oder setzt ob das Panel im Webportal angezeigt werden soll
        /// </summary>
        public bool DisplayOnPC
        {
            // Defaults to true when no DisplayOnPC entry exists, so a panel is shown on the web
            // portal unless turned off.
            get { return ReadBooleanText("DisplayOnPC", true); }
            set { WriteText("DisplayOnPC", value.ToString()); }
        }

        /// <summary>
        /// Liefert oder setzt ob das Panel im Febportal für Mobile Geräte angezeigt werden soll
        /// </summary>
        public bool DisplayOnMobile
        {
            // Stored under the entry name DisplayOnPDA, not DisplayOnMobile; like DisplayOnPC it
            // defaults to true.
            get { return ReadBooleanText("DisplayOnPDA", true); }
            set { WriteText("DisplayOnPDA", value.ToString()); }
        }

        public bool ShowWidget
        {
            get
            {
                // The flag expires. Once ShowWidget.txt in the node folder was last written one
                // minute or more ago, the entry is deleted and the read below falls back to false.
                // Example: after setting true, a read 30 seconds later gives true, while a read 70
                // seconds later deletes the entry and gives false.
                if(ExistsText("ShowWidget") && DateTime.Now.Subtract(File.GetLastWriteTime(Path.Combine(HouseBasePath, "ShowWidget.txt"))).TotalMinutes >= 1)
                    DeleteText("ShowWidget");
                return ReadBooleanText("ShowWidget", false);
            }
            set
            {
                // Deleting first makes the entry be written afresh, so its file's last write time
                // becomes the time of this set; both the getter's one-minute window and
                // ShowWidgetId depend on that time.
                DeleteText("ShowWidget");
                WriteText("ShowWidget", value.ToString());
            }
        }

        public long ShowWidgetId
        {
            get
            {
                try
                {
                    // The id is the last write time of ShowWidget.txt in ticks, so it changes
                    // whenever the setter rewrites the entry. Without the entry, or if reading the
                    // time throws, -1 is returned.
                    if( ExistsText( "ShowWidget" ) )
                    {
                        DateTime lastChange = File.GetLastWriteTime( Path.Combine( HouseBasePath, "ShowWidget.txt" ) );
                        return lastChange.Ticks;
                    }
                    return -1;
                }
                catch
                {
                    return -1;
                }
            }
        }

        #endregion

        public static HBPanel CreateDefaultPanel(string defaultName="")
        {
            // A null, empty or whitespace name becomes "Default Panel", which is then used both as
            // the panel name and as its description.
            if( string.IsNullOrWhiteSpace( defaultName ) )
                defaultName = "Default Panel";
            return CreatePanel(defaultName, defaultName);
        }

        public static HBPanel CreatePanel(string name, string description = "")
        {
            // Panels SubNode erstellen
            var newPanel = new HBPanel(new HBPanel().GetSubNode(MakeCompatibleFilename(name)).HouseBasePath);
            // The folder must exist before any entries or subnodes are written into it.
            newPanel.MakePath();
            newPanel.WriteText("Type", "Objects");
            // An explicit description wins. Without one, the name is stored as Description only
            // when MakeCompatibleFilename leaves it unchanged apart from case; otherwise no
            // Description entry is written. Example: CreatePanel("Kitchen") stores Description
            // "Kitchen" when the compatible filename is also "Kitchen".
            if(!string.IsNullOrWhiteSpace(description))
                newPanel.WriteText("Description", description);
            else if( name.Equals( MakeCompatibleFilename( name ), StringComparison.CurrentCultureIgnoreCase ) )
                newPanel.WriteText("Description", name);// no description, if expected file name=Description
            // objects subdir erstellen
            newPanel.CreateSubNode("Objects", true);
            // Style subdir erstellen
            newPanel.CreateSubNode("Style", true);
            // The returned panel already has Type set to Objects and its Objects and Style
            // subnodes created.
            return newPanel;
        }
    }

    /// <summary>
    /// anzuzeigendes Bild
    /// </summary>
    public class HBPanelNodeImage : HBPanelNode
    {
        /// <summary>
        /// aus dem HouseBase File
        /// </summary>
        public string ImageInHouseBase
        {
            get { return ReadText("Path"); }
            set
            {
                FileInfo file = null;
                try
                {
                    file = new FileInfo( value );
                }
                catch ( ArgumentException )
                {
                }
                catch ( PathTooLongException )
                {
                }
                catch ( NotSupportedException )
                {
                }

                // A value that FileInfo accepts as a path is wrapped in double quotes before
                // storing. A value that makes the FileInfo constructor throw ArgumentException,
                // PathTooLongException or NotSupportedException is stored unquoted.
                if ( file != null )
                {
                    value = "\"" + value + "\"";
                }
                // The comparison uses the quoted form, and the entry is written only when it
                // differs from what is stored.
                if (ReadText("Path") != value)
                    WriteText("Path", value);
            }
        }

        /// <summary>
        /// von einem anderen Webserver
        /// </summary>
        public string ImageOnline
        {
            get { return ReadText("URL"); }
            set
            {
                Uri uriResult;

                // The value is quoted when it parses as an absolute http or https URI, or, for any
                // other scheme, when Uri.IsWellFormedUriString accepts it as absolute. A relative
                // or malformed text is stored exactly as given.
                if ((Uri.TryCreate(value, UriKind.Absolute, out uriResult)
                && (uriResult.Scheme == Uri.UriSchemeHttp || uriResult.Scheme == Uri.UriSchemeHttps)
                && uriResult != null) || (Uri.IsWellFormedUriString(value, UriKind.Absolute)))
                    value = "\"" + value + "\"";

                if (ReadText("URL") != value)
                    WriteText("URL", value);
            }
        }

        /// <summary>
        /// Graph eines Meteowertes
        /// </summary>
        public string ImageFrom
        {
            get { return ReadText("Source"); }
            set
            {
                // As in the other setters, an unchanged value causes no write.
                if (ReadText("Source") != value)
                    WriteText("Source", value);
            }
        }

        /// <summary>
        /// Refreshrate des Bildes
        /// </summary>
        public string Refresh
        {
            get { return ReadText("RefreshTimeInSec"); }
            set
            {
                if (ReadText("RefreshTimeInSec") != value)
                    WriteText("RefreshTimeInSec", value);
            }
        }

        public override ListItem[] GetCommandsForType(HouseBaseType type)
        {
            var commands = new ListItemCollection();
            // Meteo is the only case and it adds nothing, so this overload returns an empty array
            // for every type; the node-based overload below supplies the meteo image commands.
            switch (type)
            {
                case HouseBaseType.Meteo:
                    break;
            }
            return commands.Cast<ListItem>().ToArray();
        }

        public override ListItem[] GetCommandsForType(HBNode houseBaseNode)
        {
            var commands = new ListItemCollection();
            // Only meteo nodes produce entries; any other node type yields an empty array.
            if (houseBaseNode.HouseBaseType == HouseBaseType.Meteo)
            {
                var meteoNode = new HouseBaseData.Sensors.HBMeteo(houseBaseNode.HouseBasePath);
                var list = meteoNode.GetAllGraphics();
                commands.AddRange(
                    list.Select(
                        item =>
                            new ListItem(
                                string.Format(
                                    ResourceHB.PANELNODE_IMAGE_SHOW_DIAGRAM,
                                    item.Replace("_", " ").Replace(".gif", ""),
                                    Show),
                                Path.Combine("Sensors", "Meteo", houseBaseNode.EntryName, "Graphics", item)))
                        .ToArray());
            }
            return commands.Cast<ListItem>().ToArray();
        }
        
        public HBPanelNodeImage(string houseBasePath) : base(houseBasePath) { }
    }

    /// <summary>
    /// Tastenfeld
    /// </summary>
    public class HBPanelNodeKeypad : HBPanelNode
    {
        /// <summary>
        /// Passwort für die Keys oder normaler Text welcher angezeigt wird
        /// </summary>
        public string PasswordOrNormalText
        {
            // The same Password entry holds either a password or plain text to display; the
            // property does not tell the two apart.
            get { return ReadText("Password"); }
            set
            {
                if (ReadText("Password") != value)
                    WriteText("Password", value);
            }
        }

        /// <summary>
        /// Alignment der Schaltflächen, Freeform oder Grid
        /// </summary>
        public string Keys
        {
            get { return ReadText("Keys"); }
            set
            {
                if (ReadText("Keys") != value)
                    WriteText("Keys", value);
            }
        }

        public string BackgroundColor
        {
            // Button colours and fonts live in the style entries of StyleHouseBaseNode, not in the
            // keypad node itself.
            get { return StyleHouseBaseNode.ReadText("ButtonBGColor"); }
            set
            {
                if (StyleHouseBaseNode.ReadText("ButtonBGColor") != value)
                    StyleHouseBaseNode.WriteText("ButtonBGColor", value);
            }
        }

        public string FontColor
        {
            get { return StyleHouseBaseNode.ReadText("ButtonFGColor", "16"); }
            set
            {
                if (StyleHouseBaseNode.ReadText("ButtonFGColor") != value)
                    StyleHouseBaseNode.WriteText("ButtonFGColor", value);
            }
        }

        public string Program
        {
            get { return ReadText("Prg"); }
            set
            {
                if (ReadText("Prg") != value)
                    WriteText("Prg", value);
            }
        }

        /// <summary>
        /// Schriftart der Schaltflächen
        /// </summary>
        public string FontFace
        {
            get { return StyleHouseBaseNode.ReadText("ButtonFontFace"); }
            set
            {
                // The font face is stored quoted: a value that does not already start with a
                // double quote is wrapped, so Arial is written as "Arial".
                if (StyleHouseBaseNode.ReadText("ButtonFontFace") != value)
                    StyleHouseBaseNode.WriteText("ButtonFontFace", value.StartsWith("\"") ? value : "\"" + value + "\"");
            }
        }

        /// <summary>
        /// Schriftgrösse der Schaltflächen
        /// </summary>
        public string FontSize
        {
            get { return StyleHouseBaseNode.ReadText("ButtonFontSize", "16"); }
            set
            {
                if (StyleHouseBaseNode.ReadText("ButtonFontSize") != value)
                    StyleHouseBaseNode.WriteText("ButtonFontSize", value);
            }
        }

        /// <summary>
        /// This is a public, mutable list of the device types a keypad can be bound to, None and
        /// Alarm. GetCommandsForType returns entries only for Alarm.
        /// </summary>
        public List<HouseBaseType> UsedHouseBaseTypes = new List<HouseBaseType>
        {
            HouseBaseType.None, HouseBaseType.Alarm
        };

        public override ListItem[] GetCommandsForType(HouseBaseType type)
        {
            var commands = new ListItemCollection();
            switch (type)
            {
                case HouseBaseType.Alarm:
                    // The item text joins the Alarm, Reset and Unarmed labels. The value is a
                    // command template whose %device% and TEXT placeholders are left unreplaced
                    // here.
                    commands.Add(new ListItem(Alarm + " " + Reset + " " + Unarmed,
                                               "AlarmZoneSet %device% ,\"R0\", TEXT"));
                    break;
            }
            return commands.Cast<ListItem>().ToArray();
        }

        public override ListItem[] GetCommandsForType(string nonHbType)
        {
            var commands = new ListItemCollection();
            // The type name is trimmed and lower-cased first, so " Memory " matches; any other
            // name gives an empty array.
            switch (nonHbType.Trim().ToLower())
            {
                case "memory":
                    commands.Add(new ListItem(ResourceHB.PANELNODE_SET_MEMO_VALUE, "SetMemo %device% , TEXT"));
                    break;
            }
            return commands.Cast<ListItem>().ToArray();
        }

        public HBPanelNodeKeypad(string houseBasePath) : base(houseBasePath) { }
    }

    /// <summary>
    /// Schieberegler
    /// </summary>
    public class HBPanelNodeSlider : HBPanelNode
    {
        /// <summary>
        /// These are the devices a slider can be bound to: None, Shutter and Dimmer. Shutter and
        /// Dimmer have commands in GetCommandsForType.
        /// </summary>
        public List<HouseBaseType> UsedHouseBaseTypes = new List<HouseBaseType>
        {
            HouseBaseType.None, HouseBaseType.Shutter, HouseBaseType.Dimmer
        };

        public string PrgOnClick
        {
            get { return ReadText("SliderClick"); }
            set
            {
                if (ReadText("SliderClick") != value)
                    WriteText("SliderClick", value);
            }
        }

        public string Alignment
        {
            get { return ReadText("Alignment"); }
            set
            {
                if (ReadText("Alignment") != value)
                    WriteText("Alignment", value);
            }
        }

        public string CurrentValue
        {
            get { return ReadText("ActValue"); }
            set
            {
                if (ReadText("ActValue") != value)
                    WriteText("ActValue", value);
            }
        }

        public string MinValue
        {
            get { return ReadText("MinVal"); }
            set
            {
                if (ReadText("MinVal") != value)
                    WriteText("MinVal", value);
            }
        }

        public string MaxValue
        {
            get { return ReadText("MaxVal"); }
            set
            {
                if (ReadText("MaxVal") != value)
                    WriteText("MaxVal", value);
            }
        }

        public string Unit
        {
            get { return ReadText("Unit"); }
            set
            {
                if (ReadText("Unit") != value)
                    WriteText("Unit", value);
            }
        }

        public string StepVal
        {
            get { return ReadText("StepVal"); }
            set
            {
                if (ReadText("StepVal") != value)
                    WriteText("StepVal", value);
            }
        }

        public string Transparency
        {
            // The Transparency property is stored under the style key Opaque.
            get { return StyleHouseBaseNode.ReadText("Opaque"); }
            set
            {
                if (StyleHouseBaseNode.ReadText("Opaque") != value)
                    StyleHouseBaseNode.WriteText("Opaque", value);
            }
        }

        public string SliderBackgroundColor
        {
            get { return StyleHouseBaseNode.ReadText("SliderBGColor"); }
            set
            {
                if (StyleHouseBaseNode.ReadText("SliderBGColor") != value)
                    StyleHouseBaseNode.WriteText("SliderBGColor", value);
            }
        }

        public string SliderProgressColor
        {
            get { return StyleHouseBaseNode.ReadText("SliderProgressColor"); }
            set
            {
                if (StyleHouseBaseNode.ReadText("SliderProgressColor") != value)
                    StyleHouseBaseNode.WriteText("SliderProgressColor", value);
            }
        }

        public override ListItem[] GetCommandsForType(HouseBaseType type)
        {
            var commands = new ListItemCollection();
            // Each value holds a set command with a VALUE placeholder and, after '|', the
            // expression that reads the current value back. For shutters, height passes VALUE as
            // the first number and -1 as the second, while slat position does the reverse.
            switch (type)
            {
                case HouseBaseType.Shutter:
                    commands.Add(new ListItem(Blinds + " " + Height,
                                               "SetShutterValue %device%, VALUE,-1|GetShutterValue(%device%)"));
                    commands.Add(new ListItem(Blinds + " " + Blindposition,
                                               "SetShutterValue %device%, -1, VALUE|GetShutterLamPos(%device%)"));
                    break;
                case HouseBaseType.Dimmer:
                    // The dimmer command passes VALUE with a fixed 250 as its last argument.
                    commands.Add(new ListItem(Dimmer + " " + Value,
                                               "SetDimmerValue %device%, VALUE, 250|GetDimmerValue(%device%)"));
                    break;
            }
            return commands.Cast<ListItem>().ToArray();
        }

        public override ListItem[] GetCommandsForType(string nonHbType)
        {
            var commands = new ListItemCollection();
            switch (nonHbType.Trim().ToLower())
            {
                case "memory":
                    // The slider range 0..100 is scaled to the memo by a factor of 25. Setting 100
                    // writes 100/25 = 4, and a memo of 2 reads back as 2*25 = 50.
                    commands.Add(new ListItem(Memo + " " + Value + " [0..100]", "SetMemo %device%,VALUE/25|GetMemo(%device%,\"0\")*25"));
                    break;
            }
            return commands.Cast<ListItem>().ToArray();
        }

        public HBPanelNodeSlider(string houseBasePath) : base(houseBasePath) { }
    }
}
