/*
 * Locates and creates graphics definitions stored as nodes under Controls/Statistics/Graphics of a
 * given HBRoot, falling back to HouseBaseRoot when none is passed. GetGraphicNode builds that
 * container path for FindAll, FindByName and CreateNewGraphics. Each HBGraphics keeps its settings
 * as text entries and may carry a Background.jpg or Background.png beside them.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls.Statistics
{
    public class HBGraphics : HBNode
    {
        public HBGraphics(string houseBasePath) : base(houseBasePath)
        {
        }

        public HBGraphics(HBNode node) : base(node)
        {
        }

        public string Description { get => ReadText("Description", "", false); set => WriteText("Description", value, false); }

        public int IntervalInSec { get => ReadIntegerText("IntervalInSec", 10); set => WriteText("IntervalInSec", value.ToString(), false); }

        public int Height { get => ReadIntegerText("Height", 0); set => WriteText("Height", value.ToString(), false); }

        public int Width { get => ReadIntegerText("Width", 0); set => WriteText("Width", value.ToString(), false); }

        public string Prg { get => ReadText("Prg", "", false); set => WriteText("Prg", value, false); }

        public string Type { get => ReadText("Type", "", false); set => WriteText("Type", value, false); }
        /// <summary>
        /// True when either background file exists; the jpg and png paths are exposed separately.
        /// </summary>
        public bool HasBackground => HasBackGroundJpg || HasBackGroundPng;

        public bool HasBackGroundJpg => ExistsFile("Background", ".jpg");

        public string BackgroundPathJpg => Path.Combine(HouseBasePath, "Background.jpg");

        public bool HasBackGroundPng => ExistsFile("Background", ".png");

        public string BackgroundPathPng => Path.Combine(HouseBasePath, "Background.png");

        /// <summary>
        /// The output name always carries an extension: a stored "Chart" reads back as "Chart.jpg",
        /// while "Chart.png" is kept as it is, and the setter applies the same rule before writing.
        /// </summary>
        public string Filename 
        { 
            get
            {
                string temp = ReadText("Filename", "OutPic.jpg", false);
                return  Path.HasExtension(temp) ? temp : temp + ".jpg";
            }
            set
            {
                string temp = Path.HasExtension(value) ? value : value + ".jpg";
                WriteText("Filename", temp, false);
            }
        }

        public static List<HBGraphics> FindAll(HBRoot hbRoot = null)
        {
            return FindAll(hbRoot != null ? hbRoot.HouseBasePath : HouseBaseRoot);
        }

        public static List<HBGraphics> FindAll(string rootPath)
        {
            var hbNode = GetGraphicNode(rootPath);
            // Creates the Graphics container on first use so the listing runs against an existing
            // node.
            if (!hbNode.Exists())
            {
                hbNode.MakePath();
            }
            return GetGraphicNode(rootPath).SubNodes.Select(subNode => new HBGraphics(subNode.HouseBasePath)).ToList();
        }

        public static HBGraphics FindByName(string name, HBRoot hbRoot = null)
        {
            // Has no existence check: an unknown name still yields a wrapper, so check Exists() on
            // the result.
            return new HBGraphics(GetGraphicNode(hbRoot == null ? HouseBaseRoot : hbRoot.HouseBasePath).GetSubNode(name));
        }
        public static HBNode GetGraphicNode(string hbRoot)
        {
            return new HBNode(hbRoot).GetSubNode("Controls").GetSubNode("Statistics")
                .GetSubNode("Graphics");
        }
        public static HBGraphics CreateNewGraphics(string name, HBRoot hbRoot = null)
        {
            var monControl = new HBGraphics(GetGraphicNode(hbRoot == null ? HouseBaseRoot : hbRoot.HouseBasePath).CreateSubNode(name, true));
            // Defaults for a new entry; IntervalInSec is stored as 0 rather than left to the read
            // fallback of 10.
            monControl.Type = "Graphic.Plain.A";
            monControl.Prg = "";
            monControl.IntervalInSec = 0;
            monControl.Description = "";
            return monControl;
        }
    }
}
