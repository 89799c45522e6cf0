using System;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Threading;
using System.Web;
using System.Web.UI.WebControls;
using HouseBaseData.App_GlobalResources;
using HouseBaseData.Enum;

namespace HouseBaseData.Panel
{
    /// <summary>
    /// Represents an HB panel node with various properties and methods for managing panel data.
    /// </summary>
    public class HBPanelNode : HBNode
    {
        /// <summary>
        /// Style node with additional information about styled components. 
        /// </summary>
        public HBNode StyleHouseBaseNode;

        public string Description
        {
            get { return ReadText("Description", String.Empty, false); }
            // Writes only when the stored value differs, so assigning the same description leaves
            // the data store untouched.
            set { if (ReadText("Description", string.Empty, false) != value) WriteText("Description", value, false); }
        }

        public string Visible
        {
            // The Visible property is stored under the key "Active".
            get { return ReadText("Active", String.Empty, false); }
            // As with Description, an unchanged value causes no write.
            set { if (ReadText("Active", string.Empty, false) != value) WriteText("Active", value, false); }
        }

        /// <summary>
        /// These labels are read once, when the class is first used, so they take the UI culture of
        /// the thread active at that moment; later culture changes do not update them.
        /// </summary>
        public static string PressedWhenOn = ResourceHB.PANELNODE_PRESSED_WHEN_ON;
        public static string PressedWhenActive = ResourceHB.PANELNODE_PRESSED_WHEN_ACTIVE;
        public static string PressedWhenFullOn = ResourceHB.PANELNODE_PRESSED_WHEN_100_percent;		
        public static string PressedWhenOff = ResourceHB.PANELNODE_PRESSED_WHEN_OFF;
        public static string PressedNot = ResourceHB.PANELNODE_PRESSED_NOT;
        public static string PressedWhenFullUp = ResourceHB.PANELNODE_PRESSED_WHEN_FULLY_UP;
        public static string PressedWhenNotUp = ResourceHB.PANELNODE_PRESSED_WHEN_NOT_UP;
        public static string PressedWhenNotDown = ResourceHB.PANELNODE_PRESSED_WHEN_NOT_DOWN;
        public static string PressedWhenFullDown = ResourceHB.PANELNODE_PRESSED_WHEN_FULLY_DOWN;
        public static string PressedWhenArmed = ResourceHB.PANELNODE_PRESSED_WHEN_ARMED;
        public static string PressedWhenAlarm = ResourceHB.PANELNODE_PRESSED_WHEN_ALARM;
        public static string PressedWhenSetValueReached = ResourceHB.PANELNODE_PRESSED_WHEN_VALUE;

        public static string Setvalue = ResourceHB.PANELNODE_SETPOINT;
        public static string Slow = ResourceHB.PANELNODE_SLOW;
        public static string Fast = ResourceHB.PANELNODE_FAST;
        public static string Increase = ResourceHB.PANELNODE_INCREASE;
        public static string Decrease = ResourceHB.PANELNODE_DECREASE;
        public static string Value = ResourceHB.PANELNODE_VALUE;
        public static string Preset = ResourceHB.PANELNODE_PRESET;
        public static string Memo = ResourceHB.PANELNODE_MEMO;
        public static string Command = ResourceHB.PANELNODE_COMMAND;
        public static string Playlist = ResourceHB.PANELNODE_PLAYLIST;
        public static string RadioFavorite = ResourceHB.PANELNODE_RADIO_FAVORITE;
        public static string CurrentValue = ResourceHB.PANELNODE_CURRENT_VALUE;
        public static string ProcValue = ResourceHB.PANELNODE_SETPOINT_TEMPERATURE;
        public static string Content = ResourceHB.PANELNODE_CONTENT;
        public static string MusicInfo = ResourceHB.PANELNODE_MUSIC_INFORMATION;

        public static string ToogleOn = ResourceHB.PANELNODE_ON_LAST_VALUE;
        public static string On = ResourceHB.PANELNODE_ON;
        public static string Off = ResourceHB.PANELNODE_OFF;
        public static string Up = ResourceHB.PANELNODE_UP;
        public static string Down = ResourceHB.PANELNODE_DOWN;
        public static string Start = ResourceHB.PANELNODE_START;
        public static string Stop = ResourceHB.PANELNODE_STOP;
        public static string LastValue = ResourceHB.PANELNODE_LAST_VALUE;

        public static string SetValueTo = ResourceHB.PANELNODE_SET_VALUE;
        public static string Dimmer = ResourceHB.PANELNODE_DIMMER;
        public static string Blinds = ResourceHB.PANELNODE_BLINDS;
        public static string Height = ResourceHB.PANELNODE_HEIGHT;
        public static string Blindposition = ResourceHB.PANELNODE_LAMELLAE;

        public static string Runscene = ResourceHB.PANELNODE_SCENE;
        public static string Showpanel = ResourceHB.PANELNODE_PANEL;
        public static string Runfunction = ResourceHB.PANELNODE_FUNCTION;
        public static string Run = ResourceHB.PANELNODE_EXECUTE;

        public static string Show = ResourceHB.PANELNODE_DISPLAY;
        public static string Picture = ResourceHB.PANELNODE_PICTURE;

        public static string Record = ResourceHB.PANELNODE_RECORDING;

        public static string Alarm = ResourceHB.PANELNODE_ALARM;
        public static string Armed = ResourceHB.PANELNODE_ARMED;
        public static string Unarmed = ResourceHB.PANELNODE_UNARMED;
        public static string Reset = ResourceHB.PANELNODE_RESET;

        /// <summary>
        /// Percentages are scaled to the 0..255 range with integer division, which truncates: 10%
        /// gives 2550/100 = 25, 50% gives 127, 100% gives 255.
        /// </summary>
        public static int TenP = 10 * 255 / 100;
        public static int TwentyP = 20 * 255 / 100;
        public static int ThirtyP = 30 * 255 / 100;
        public static int FourtyP = 40 * 255 / 100;
        public static int FiftyP = 50 * 255 / 100;
        public static int SixtyP = 60 * 255 / 100;
        public static int SeventyP = 70 * 255 / 100;
        public static int EightyP = 80 * 255 / 100;
        public static int NeighntyP = 90 * 255 / 100;
        public static int HundretP = 100 * 255 / 100;

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="houseBasePath">Path to the house base.</param>
        public HBPanelNode(string houseBasePath) : base(houseBasePath)
        {
            // The style data sits in a "Style" subfolder of this panel's path.
            StyleHouseBaseNode = new HBNode(Path.Combine(houseBasePath, "Style"));
        }

        /// <summary>
        /// Constructor, use this one when you need to return cons strings that are correct to the current language.
        /// </summary>
        /// <param name="houseBasePath">Path to the house base.</param>
        public HBPanelNode(string houseBasePath, System.Globalization.CultureInfo currentCulture) : base(houseBasePath)
        {
            StyleHouseBaseNode = new HBNode(Path.Combine(houseBasePath, "Style"));
            // Sets the UI culture for the whole current thread, not just this object, so resource
            // lookups made afterwards on this thread use the given language. The culture is
            // rebuilt from its name, which keeps the standard settings for that culture rather
            // than any custom overrides on the passed object.
            Thread.CurrentThread.CurrentUICulture = new System.Globalization.CultureInfo(currentCulture.Name);
          
        }

        /// <summary>
        /// Gets the list of commands for a specified HouseBase type.
        /// </summary>
        /// <param name="type">The HouseBase type.</param>
        /// <returns>An array of <see cref="ListItem"/> representing the commands.</returns>
        public virtual ListItem[] GetCommandsForType(HouseBaseType type)
        {
            // The base class offers no commands and always returns an empty array; derived panels
            // override this to supply their own list.
            var items = (new ListItemCollection() );
            return items.Cast<ListItem>().ToArray();                        
        }

        /// <summary>
        /// Gets the list of commands for a specified non-HouseBase type.
        /// </summary>
        /// <param name="nonHbType">The non-HouseBase type.</param>
        /// <returns>An array of <see cref="ListItem"/> representing the commands.</returns>
        public virtual ListItem[] GetCommandsForType(string nonHbType)
        {
            // Same empty default for types outside HouseBaseType.
            var items = (new ListItemCollection());
            return items.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the list of commands for a specified HouseBase node.
        /// </summary>
        /// <param name="houseBaseNode">The HouseBase node.</param>
        /// <returns>An array of <see cref="ListItem"/> representing the commands.</returns>
        public virtual ListItem[] GetCommandsForType(HBNode houseBaseNode)
        {
            // Same empty default for commands that depend on the node itself.
            var items = (new ListItemCollection());
            return items.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the main directory for a specified HouseBase type.
        /// </summary>
        /// <param name="nonHouseBaseType">The HouseBase type.</param>
        /// <returns>The main directory as a string.</returns>
        public static string GetMainDirForType(string nonHouseBaseType)
        {
                        // Matching ignores case through ToLower, which uses the current culture; a
                        // null type throws here.
                        switch (nonHouseBaseType.ToLower())
                        {
                            case "panel":
                                return Path.Combine(HouseBaseRoot, "Panels", "PC_Web");

                            case "function":
                                // Functions live one level deeper than scenes and memory, inside
                                // Controls/Functions/Functions.
                                return Path.Combine(HouseBaseRoot, "Controls", "Functions", "Functions");

                            case "scenes":
                                return Path.Combine(HouseBaseRoot, "Controls", "Scenes");

                            case "memory":
                                return Path.Combine(HouseBaseRoot, "Controls", "Memory");

                            case "audiozone":
                                return Path.Combine(HouseBaseRoot, "Actors", "MediaTubes");

                            // Callers must treat an empty string as "no folder for this type".
                            default:
                                return string.Empty;
                        }
        }

        /// <summary>
        /// Gets the post-fix for a command based on the type and device name.
        /// </summary>
        /// <param name="type">The type of the command.</param>
        /// <param name="deviceName">The name of the device.</param>
        /// <returns>The post-fix for the command as a string.</returns>
        public static string GetCommandPostFix(string type, string deviceName)
        {
            try
            {
                HouseBaseType hbType;
                if (!System.Enum.TryParse(type, true, out hbType))
                    hbType = HouseBaseType.Unknown;
                // An unparsable type falls back to HouseBaseType.Unknown, and whatever GetNodePath
                // returns for it is used; only an exception here leads to the folder lookup below.
                var dir = new DirectoryInfo(HBNode.GetNodePath(hbType));
                // The postfix names the last two folders of the node path plus the device, for
                // example a node path ending in Actors/Lights and device Lamp gives
                // '#HBPath=Actors/Lights/Lamp#. dir.Parent is null for a root path, which throws
                // and falls through to the fallback.
                return "'#HBPath=" + dir.Parent.Name + "/" + dir.Name + "/" + deviceName + "#";                          
            }
            catch
            {
             // Second attempt uses the fixed folder map for types such as panel or scenes. For an
             // unknown type GetMainDirForType returns an empty string, and DirectoryInfo rejects
             // it, so the inner catch swallows that and the method returns an empty string.
             try
             {
                 var dir = new DirectoryInfo(GetMainDirForType(type));
               return "'#HBPath=" + dir.Parent.Name + "/" + dir.Name + "/" + deviceName + "#";   
             }
             catch
             {
                 
             }
            }
          
            return string.Empty;
        }        

        /// <summary>
        /// Creates a command that will wait for a return value.
        /// </summary>
        /// <param name="device">The device.</param>
        /// <param name="command">The command.</param>
        /// <param name="sendcommand">The send command.</param>
        /// <param name="recievecommand">The receive command.</param>
        /// <param name="deviceWithoutQuatation">Optional parameter for device without quotation. Default is false.</param>
        public static void CreateCommandWithReturn(string device, string command, out string sendcommand, out string recievecommand, bool deviceWithoutQuatation = false)
        {
            // Both outputs start empty so the reply stays empty when the command has no separator.
            recievecommand = String.Empty;
            sendcommand = string.Empty;

            // The %device% placeholder is replaced by the device name wrapped in double quotes
            // unless deviceWithoutQuatation is true, so "set %device% on" becomes set "Lamp" on.
            // Every occurrence is replaced, not just the first.
            string indata = command.Replace("%device%", (deviceWithoutQuatation ? String.Empty : "\"") + device + (deviceWithoutQuatation ? String.Empty : "\""));
            // A single '|' separates the send part from the reply part. Any further '|' segments
            // after the second are ignored, and a command with no '|' yields one element, which
            // becomes the send command with an empty reply.
            string[] temp = Regex.Split(indata, @"\|");
            if (temp.Length > 1)
            {
                sendcommand = temp[0];
                recievecommand = temp[1];
            }
            else
            {
                sendcommand = temp[0];                
            }          
        }
    }
}
