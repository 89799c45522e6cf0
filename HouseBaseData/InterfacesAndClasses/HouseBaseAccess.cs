using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Text;
using HouseBaseData;

namespace InterfacesAndClasses
{
    /// <summary>
    /// The node access of the desktop and web parts. It is a <see cref="HouseBaseNode"/> (the same
    /// file store) and adds what those callers use beyond it: the old path name, the map position,
    /// templates and the ".desc" descriptions of properties.
    /// </summary>
    public class HouseBaseAccess : HouseBaseNode, InterfacesAndClasses2.HBA
    {
        /// <summary>
        /// Access counts per property path (HBNode.AccessCounterEntry), shared by all nodes.
        /// </summary>
        public static readonly Hashtable AccessCounter = new Hashtable();

        // An info panel's own script (ShowInfoPanel): the names the info-panel editor stores it under, the
        // placeholders the script may hold with the formats they are replaced by, and the sizes used where
        // the panel stores none.
        public const string SITE_SCRIPT_NAME = "SiteScript";
        public const string SITE_SCRIPT_NAME_WIDTH = "Width";
        public const string DEFAULT_INFO_PANEL_SITE_SCRIPT = "";
        public const string DEFAULT_INFO_PANEL_SITE_SCRIPT_WIDTH = "0";
        public const string DEFAULT_INFO_PANEL_FRAME_WIDTH = "0";
        public const int DEFAULT_INFO_PANEL_SITE_SCRIPT_HEIGHT = 600;
        public const int DEFAULT_INFO_PANEL_FRAME_HEIGHT_WO_SIZE = 600;
        public const int DEFAULT_INFO_PANEL_IMG_WIDTH = 800;
        public const int DEFAULT_INFO_PANEL_IMG_HEIGHT = 600;
        public const string PATH_HAUSEBASE_NAME = "#PATH#";
        public const string SERVER_NAME = "SERVER";
        public const string HOUSEBASE_NAME = "HOUSEBASE";
        public const string USER_ID_NAME = "USERID";
        public const string USER_NAME = "USER";
        public const string USER_PASSWD = "PASSWD";
        public const string SITE_DATE_SHORT_PLACEHOLDER = "#DATE_SHORT#";
        public const string SITE_DATE_SHORT_FORMAT_US = "MM/dd/yyyy";
        public const string SITE_DATE_FULL_PLACEHOLDER = "#DATE_FULL#";
        public const string SITE_DATE_FULL_FORMAT_US = "dddd, MMMM d, yyyy";
        public const string SITE_DATE_WEEK_PLACEHOLDER = "#DATE_WEEK#";
        public const string SITE_DATE_WEEK_FORMAT_US = "dddd";
        public const string SITE_DATE_CALENDAR_WEEK_PLACEHOLDER = "#DATE_CALENDAR_WEEK#";
        public const string SITE_DATE_CALENDAR_WEEK_FORMAT_US = "ddd";
        public const string SITE_TIME_FULL_PLACEHOLDER = "#TIME_FULL#";
        public const string SITE_TIME_FULL_FORMAT_US = "h:mm:ss tt";
        public const string SITE_TIME_SHORT_PLACEHOLDER = "#TIME_SHORT#";
        public const string SITE_TIME_SHORT_FORMAT_US = "h:mm tt";
        public const string SITE_TIME_HOUR_PLACEHOLDER = "#TIME_HOUR#";
        public const string SITE_TIME_HOUR_FORMAT_US = "h tt";

        public HouseBaseAccess(string houseBasePath) : base(houseBasePath)
        {
        }

        /// <summary>
        /// The node folder under its old name.
        /// </summary>
        public string HauseBasePath
        {
            get { return HouseBasePath; }
            set { HouseBasePath = value; }
        }

        /// <summary>
        /// Creates the folder when it is missing. With createParents off, a missing parent folder
        /// leaves it uncreated.
        /// </summary>
        public static void CheckAndMake(string path, bool createParents)
        {
            var fullPath = Path.GetFullPath(path);
            if (Directory.Exists(fullPath))
                return;
            var parent = Path.GetDirectoryName(fullPath.TrimEnd('\\', '/'));
            if (createParents || parent == null || Directory.Exists(parent))
                Directory.CreateDirectory(fullPath);
        }

        /// <summary>
        /// Reads the property; a leading "\" names a subfolder of this node, as the panel pages
        /// read an element's style (@"\Style\ButtonWidth").
        /// </summary>
        public new string ReadText(string propName, string defaultValue = "")
        {
            return base.ReadText(propName?.TrimStart('\\'), defaultValue);
        }

        public new bool ExistsText(string propName)
        {
            return base.ExistsText(propName?.TrimStart('\\'));
        }

        /// <summary>
        /// Writes the property; a leading "\" names a subfolder of this node, as ReadText reads it, and
        /// the subfolder is created when it is missing (a converted panel element's @"\Style\LabelWidth").
        /// </summary>
        public new void WriteText(string propName, string value)
        {
            if (propName.StartsWith(@"\"))
            {
                propName = propName.TrimStart('\\');
                CheckAndMake(Path.Combine(HouseBasePath, propName.Substring(0, Math.Max(0, propName.LastIndexOf('\\')))), true);
            }
            base.WriteText(propName, value);
        }

        /// <summary>
        /// Reads a flag whose default is given as text, e.g. "0" or "1".
        /// </summary>
        public bool ReadBooleanText(string propName, string defaultValue)
        {
            var result = ReadText(propName, defaultValue ?? string.Empty).Trim().ToLower();
            return result == "1" || result == "true";
        }

        /// <summary>
        /// Writes the property, or deletes it when the value is empty.
        /// </summary>
        public void WriteOrDeleteText(string propName, string value)
        {
            if (string.IsNullOrEmpty(value))
                DeleteText(propName);
            else
                WriteText(propName, value);
        }

        /// <summary>
        /// The map position stored in "PosX" and "PosY", as a number or in CSS form ("260px", as the
        /// visualisation tab writes it); a missing or unreadable value is 0.
        /// </summary>
        public Point ReadPosXY()
        {
            int x, y;
            int.TryParse(ReadText("PosX", "0").Replace("px", string.Empty), out x);
            int.TryParse(ReadText("PosY", "0").Replace("px", string.Empty), out y);
            return new Point(x, y);
        }

        public void WritePosXY(Point position)
        {
            WriteText("PosX", position.X.ToString());
            WriteText("PosY", position.Y.ToString());
        }

        /// <summary>
        /// Copies this node with all its properties and sub nodes into the template folder.
        /// </summary>
        public void MakeTemplate(string templatePath)
        {
            CopyFolder(HouseBasePath, templatePath);
        }

        /// <summary>
        /// Reads the description of a property file from "&lt;fileName&gt;.desc" in this node, e.g.
        /// "Level.txt.desc"; "$Dir" names the description of the node itself. A missing file gives
        /// an empty description.
        /// </summary>
        public HBPropDescription ReadDescription(string fileName)
        {
            var description = new HBPropDescription();
            var descFile = Path.Combine(HouseBasePath, fileName + ".desc");
            if (!File.Exists(descFile))
                return description;
            foreach (var line in File.ReadAllLines(descFile, Encoding.Default))
            {
                var separator = line.IndexOf('=');
                if (separator < 0)
                    continue;
                description.Add(line.Substring(0, separator).Trim(), line.Substring(separator + 1).Trim());
            }
            return description;
        }

        /// <summary>
        /// The description of one property as written by the HouseBase browser: "Key=Value" lines
        /// (Desc, LongDesc, Prg, PrgReturnType, Color, ConfigPageEntry, ConfigPageExt, MakeDir, CopyDir) and any
        /// number of "Option=value=text" lines.
        /// </summary>
        public class HBPropDescription
        {
            private readonly List<HBPropOption> _options = new List<HBPropOption>();

            public string Description { get; set; }
            public string RealLongDescription { get; private set; }
            public string ColorKey { get; set; }
            public string ConfigPageEntry { get; private set; }
            public string ConfigPageExt { get; private set; }
            public string PrgReturnType { get; private set; }
            public bool IsPrg { get; private set; }
            public bool MakeDir { get; private set; }
            public bool CopyDir { get; private set; }

            /// <summary>
            /// The long description, or the short one when no long one is written.
            /// </summary>
            public string LongDescription
            {
                get { return string.IsNullOrEmpty(RealLongDescription) ? Description : RealLongDescription; }
            }

            public List<HBPropOption> Options
            {
                get { return _options; }
            }

            public bool HasOption()
            {
                return _options.Count > 0;
            }

            /// <summary>
            /// The HTML colour of the colour key: G green, Y yellow, R red, B blue, M magenta,
            /// C cyan; any other key gives an empty string.
            /// </summary>
            public string WebColor()
            {
                switch ((ColorKey ?? string.Empty).Trim().ToUpper())
                {
                    case "G": return "#C0FFC0";
                    case "Y": return "#FFFFC0";
                    case "R": return "#FFC0C0";
                    case "B": return "#C0C0FF";
                    case "M": return "#FFC0FF";
                    case "C": return "#C0FFFF";
                    default: return string.Empty;
                }
            }

            internal void Add(string key, string value)
            {
                switch (key.ToLower())
                {
                    case "desc": Description = value; break;
                    case "longdesc": RealLongDescription = value; break;
                    case "color": ColorKey = value; break;
                    case "configpageentry": ConfigPageEntry = value; break;
                    case "configpageext": ConfigPageExt = value; break;
                    case "prgreturntype": PrgReturnType = value; break;
                    case "prg": IsPrg = IsTrue(value); break;
                    case "makedir": MakeDir = IsTrue(value); break;
                    case "copydir": CopyDir = IsTrue(value); break;
                    case "option": _options.Add(new HBPropOption(value)); break;
                }
            }

            private static bool IsTrue(string value)
            {
                var text = value.Trim().ToLower();
                return text == "1" || text == "true";
            }
        }

        /// <summary>
        /// One "value=text" option of a property; Term is the line as written.
        /// </summary>
        public class HBPropOption
        {
            public HBPropOption(string term)
            {
                Term = term;
                var separator = term.IndexOf('=');
                Key = separator < 0 ? term.Trim() : term.Substring(0, separator).Trim();
                Description = separator < 0 ? term.Trim() : term.Substring(separator + 1).Trim();
            }

            public string Term { get; private set; }
            public string Key { get; private set; }
            public string Description { get; private set; }
        }
    }
}
