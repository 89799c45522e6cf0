using System;
using System.Linq;
using System.Web.UI.WebControls;
using HouseBaseData.Enum;
using HouseBaseData.App_GlobalResources;

namespace HouseBaseData.Panel
{
    /// <summary>
    /// Beschreibt ein Panel Element vom Typ "Video".
    /// </summary>
    public class HBPanelNodeVideo : HBPanelNode
    {
        /// <summary>
        /// Source
        /// </summary>
        public string VideoSource
        {
            get
            {
                // An unset source reads as two quote characters, not as an empty string.
                return ReadText("Source", "\"\"");
            }
            set
            {
                // The comparison uses an empty default. Assigning "" to an unset source therefore
                // writes nothing, and the getter still returns the quote pair.
                if (ReadText("Source", string.Empty) != value) WriteText("Source", value);
            }
        }

        #region GetCommandsForType()
        /// <summary>
        /// Gibt die für das Panel Element unterstützten Kommandos eines HBTyps zurück.
        /// </summary>
        /// <param name="type">Typ.</param>
        /// <returns>Array Von B.ListItem mit Vorgaben.</returns>
        public override ListItem[] GetCommandsForType(HouseBaseType type)
        {
            // Collection
            ListItemCollection Commands = new ListItemCollection();

            // Kameras
            if (type == HouseBaseType.Camera)
            {
                // Videosource
                Commands.Add(new ListItem(ResourceHB.PANELNODE_VIDEO_DISPLAY_VIDEO_FEED, string.Empty));
            }

            // In Array umwandeln
            return Commands.Cast<ListItem>().ToArray();
        } 
        #endregion

        #region Constructors
        /// <summary>
        /// 
        /// </summary>
        /// <param name="houseBasePath"></param>
        public HBPanelNodeVideo(string houseBasePath)
            : base(houseBasePath)
        {
        }
        #endregion

    }
}
