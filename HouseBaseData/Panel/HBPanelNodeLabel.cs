using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI.WebControls;
using HouseBaseData.Enum;
using HouseBaseData.Helper;
using HouseBaseData.Helper.Extensions;
using HouseBaseData.App_GlobalResources;

namespace HouseBaseData.Panel
{
    /// <summary>
    /// Beschreibt ein Panel Element vom Typ "Label"
    /// </summary>
    public class HBPanelNodeLabel : HBPanelNode
    {
        /// <summary>
        /// Ausgabetext des Labels
        /// </summary>
        public string Text
        {
            get
            {
                return ReadText("Text", string.Empty);
            }
            set
            {
                if (ReadText("Text", string.Empty) != value) WriteText("Text", value);
            }
        }

        /// <summary>
        /// Hintergrundfarbe des Labels
        /// </summary>
        public string BackGroundColor
        {
            get
            {
                return StyleHouseBaseNode.ReadText("LabelBGColor", string.Empty);
            }
            set
            {
                if (StyleHouseBaseNode.ReadText("LabelBGColor", string.Empty) != value) StyleHouseBaseNode.WriteText("LabelBGColor", value);
            }
        }

        /// <summary>
        /// Schriftfarbe des Labels
        /// </summary>
        public string FontColor
        {
            get
            {
                return StyleHouseBaseNode.ReadText("LabelFGColor", string.Empty);
            }
            set
            {
                if (StyleHouseBaseNode.ReadText("LabelFGColor", string.Empty) != value) StyleHouseBaseNode.WriteText("LabelFGColor", value);
            }
        }

        /// <summary>
        /// Schriftart des Labels
        /// </summary>
        public string Font
        {
            get
            {
                return StyleHouseBaseNode.ReadText("LabelFontFace", string.Empty);
            }
            set
            {
                if (StyleHouseBaseNode.ReadText("LabelFontFace", string.Empty) != value) StyleHouseBaseNode.WriteText("LabelFontFace", value);
            }
        }

        /// <summary>
        /// Schriftgröße des Labels
        /// </summary>
        public string FontSize
        {
            get
            {
                return StyleHouseBaseNode.ReadText("LabelFontSize", string.Empty); 
            }
            set
            {
                if (StyleHouseBaseNode.ReadText("LabelFontSize", string.Empty) != value) StyleHouseBaseNode.WriteText("LabelFontSize", value);
            }
        }
        
        /// <summary>
        /// Schriftausrichtung innerhalb des Labels.
        /// </summary>
        public int Alignment
        {
            get
            {
                // An unset or non-numeric entry reads as 0.
                return StyleHouseBaseNode.ReadIntegerText("LabelAlignment", 0);
            }
            set
            {
                // Unlike the text properties, this always writes, even when the value is
                // unchanged.
                StyleHouseBaseNode.WriteText("LabelAlignment", value.ToString());
            }
        }

        /// <summary>
        /// Transparenz des Labels
        /// </summary>
        public string Transperency
        {
            get
            {
                return StyleHouseBaseNode.ReadText("Opaque", string.Empty);
            }
            set
            {
                if (StyleHouseBaseNode.ReadText("Opaque", string.Empty) != value) StyleHouseBaseNode.WriteText("Opaque", value);
            }
        }

        /// <summary>
        /// Liste mit von dem Control unterstützten HBTypen
        /// </summary>
        public List<HouseBaseType> UsedHouseBaseTypes = new List<HouseBaseType>() { HouseBaseType.None, HouseBaseType.Director, HouseBaseType.Meteo, HouseBaseType.Dimmer, HouseBaseType.MediaTube };

        #region GetCommandsForType()
        /// <summary>
        /// Gibt die für das Label unterstützten Kommandos für einen HBType zurück
        /// </summary>
        /// <param name="type">HBType</param>
        /// <returns>Array B.ListItem mit Vorgaben</returns>
        public override ListItem[] GetCommandsForType(HouseBaseType type)
        {
            // Collection
            ListItemCollection Commands = new ListItemCollection();

            // Je nach Auswahl ...
            switch (type)
            {
                // Each supported type adds its own entries. Any type not listed falls through to
                // the single placeholder entry.
                case HouseBaseType.Director:
                    {
                        GetDirectorCommands(Commands);
                        break;
                    }
                case HouseBaseType.Meteo:
                    {
                        GetMeteoCommands(Commands);
                        break;
                    }
                case HouseBaseType.Dimmer:
                    {
                        // The command divides the raw dimmer value by 2.5, so a raw 250 shows as
                        // 100 and a raw 125 as 50.
                        GetDimmerCommands(Commands);
                        break;
                    }
                case HouseBaseType.MediaTube:
                    {
                        // Shows the two display lines of the media device joined by a colon.
                        // %device% stays in the command text as a placeholder.
                        Commands.Add(new ListItem(string.Format(ResourceHB.PANELNODE_LABEL_QUERY_MUSIC, MusicInfo),
                                                    "GetValue(\"Actors\\MediaTubes\\%device%\",\"TxDispLine1\",\"\"\"\")&\":\"&GetValue(\"Actors\\MediaTubes\\%device%\",\"TxDispLine2\",\"\"\"\")"));
                        break;
                    }
                default:
                    // The entry's value is empty, so an unsupported type still yields a one-item
                    // list and never an empty array.
                    Commands.Add(new ListItem("Nothing to Display", string.Empty));
                    break;
            }

            // In Array umwandeln
            return Commands.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Fügt Dimmer-Ausgabebefehle hinzu
        /// </summary>
        /// <param name="commands">Commands.</param>
        private void GetDimmerCommands(ListItemCollection commands)
        {
            // Dimmerwert
            commands.Add(new ListItem(ResourceHB.PANELNODE_LABEL_DIMMER_VALUE_IN_PERCANTAGE, "GetDimmerValue( %device% )/2.5"));
        }

        /// <summary>
        /// Fügt Meteo-Ausgabebefehle hinzu
        /// </summary>
        /// <param name="commands">Commands.</param>
        private static void GetMeteoCommands(ListItemCollection commands)
        {
            // Reads the "TempNowAvr" value of the meteo device.
            commands.Add(new ListItem(CurrentValue, "GetMeteoValue( %device% ,\"TempNowAvr\")"));
        }

        /// <summary>
        /// Fügt Director-Ausgabebefehle hinzu
        /// </summary>
        /// <param name="commands">Commands.</param>
        private static void GetDirectorCommands(ListItemCollection commands)
        {
            // Only one director command is offered.
            commands.Add(new ListItem(ProcValue, "GetDirectorValue( %device% )"));
        }

        #endregion

        /// <summary>
        /// Gibt die für das Label unterstützten Kommandos für einen nichtHb-Typ zurück.
        /// </summary>
        /// <param name="nonHbType">Beschreibung des Typen.</param>
        /// <returns>Array B.ListItem mit Vorgaben.</returns>

        public override ListItem[] GetCommandsForType(string nonHbType)
        {
            // Collection
            ListItemCollection Commands = new ListItemCollection();

            // Ist es eine Memory
            if (nonHbType.Trim().ToLower() == "memory")
            {
                // Fügt den Memoryauslesebefehl hinzu
                Commands.Add(new ListItem(Memo + " " + Content, "GetMemo( %device% , False)"));
            }

            // In Array umwandeln
            return Commands.Cast<ListItem>().ToArray();
        }


        #region Constructors
        /// <summary>
        /// 
        /// </summary>
        /// <param name="houseBasePath"></param>
        public HBPanelNodeLabel(string houseBasePath)
            : base(houseBasePath)
        {
        }
        #endregion
    }
}
