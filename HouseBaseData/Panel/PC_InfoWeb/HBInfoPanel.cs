using System.Collections.Generic;
using System.IO;
using System.Linq;


namespace HouseBaseData.Panel.PC_InfoWeb
{
    /// <summary>
    /// Repräsentiert ein InfoPanel.
    /// Dieses kann für eine Online-Darstellung des HB-Projektes verwendet werden.
    /// </summary>
    public class HBInfoPanel : HBNode
    {
        #region Constructors
        /// <summary>
        /// Lädt eine Info-Panel
        /// </summary>
        /// <param name="houseBasePath">Physikalischer Pfad.</param>
        public HBInfoPanel(string houseBasePath)
            : base(houseBasePath)
        {
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="node"></param>
        public HBInfoPanel(HBNode node)
            : base(node)
        {
        }

        #endregion

        #region Static Functions
        /// <summary>
        /// Gibt den Eintrag mit dem gewünschten Namen zurück.
        /// </summary>
        /// <param name="entryname">Info-Panel Name.</param>
        /// <returns>Info-Panel Element</returns>
        public static HBInfoPanel FindByEntryName(string entryname)
        {
            // Erstellt Element
            return new HBInfoPanel(Path.Combine(HouseBaseRoot, "Panels", "PC_InfoWeb", entryname));
        }

        /// <summary>
        /// Gibt alle verfügbaren InfoPanels zurück.
        /// </summary>
        public static List<HBInfoPanel> FindAll()
        {
            // Collection
            var collection = new List<HBInfoPanel>();

            // InfoPanel Pfad
            HBNode node = new HBNode(Path.Combine(HouseBaseRoot, "Panels", "PC_InfoWeb"));
            // Existiert der Pfad
            if (node.Exists())
            {
                // Holt alle Panels
                foreach (HBInfoPanel entry in node.SubNodesSorted.Select(o => new HBInfoPanel(o.HouseBasePath)))
                {
                    // Collection
                    collection.Add(entry);
                }
            }
            // Returns an empty list when the PC_InfoWeb folder is missing. Otherwise the order
            // follows SubNodesSorted.
            return collection;
        }
        #endregion

        #region Properties
        /// <summary>
        /// Beschreibung der InfoPanel
        /// </summary>
        public string Description
        {
            get
            {
                return ReadText("Description", string.Empty);
            }
            set
            {
                // Always writes, even when the value is unchanged.
                WriteText("Description", value);
            }
        }

        /// <summary>
        /// Beschreibung der InfoPanel
        /// </summary>
        public string LocalizedDescription
        {
            get
            {
                // Localizes DisplayName, not the stored Description.
                return GetLocalizedText(DisplayName);
            }
        }
        #endregion

    }
}
