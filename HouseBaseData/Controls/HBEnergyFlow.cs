/*
 * Holds the settings stored at Controls/EnergyFlow under a root path: the string entries MeteoSol,
 * MeteoNet, MeteoBat and MeteoBatLevel, a scale maximum, a simulation flag, and a float simulation
 * value matching each of the four strings. Create builds the node from a root path and runs
 * MakePath on it, while the constructors wrap an existing path or node. Every property passes a
 * fixed entry name and a fallback to the inherited HBNode helpers.
 */
using System.IO;

namespace HouseBaseData.Controls
{
    public class HBEnergyFlow : HBNode
    {
        public HBEnergyFlow(string houseBasePath) : base(houseBasePath) { }
        public HBEnergyFlow(HBNode node) : base(node) { }

        /// <summary>
        /// The path to this node relative to the rootPath (path to housebase.html).
        /// </summary>
        /// <param name="rootPath">Path to housebase.html</param>
        /// <returns>Path to the EnergyFlow node relative to root path.</returns>
        public static string BuildPathFromRoot(string rootPath)
        {
            return Path.Combine(rootPath, "Controls", "EnergyFlow");
        }

        /// <summary>
        /// Create a new instance of the EnergyFlow node.
        /// </summary>
        /// <param name="rootPath">Path of the housebase.html file.</param>
        /// <returns>The new instance of the EnergyFlow node.</returns>
        public static HBEnergyFlow Create(string rootPath)
        {
            HBEnergyFlow hbEnergyFlow = new HBEnergyFlow(BuildPathFromRoot(rootPath));
            // MakePath runs on the new node before it is returned, which is the same step
            // CreateNewCalendar takes for a calendar.
            hbEnergyFlow.MakePath();
            return hbEnergyFlow;
        }

        public string MeteoSol
        {
            get { return ReadText("MeteoSol", "", false); }
            set { WriteText("MeteoSol", value, false); }
        }

        public string MeteoNet
        {
            get { return ReadText("MeteoNet", "", false); }
            set { WriteText("MeteoNet", value, false); }
        }

        public string MeteoBat
        {
            get { return ReadText("MeteoBat", "", false); }
            set { WriteText("MeteoBat", value, false); }
        }

        public float MaxForScale
        {
            // Falls back to 0 when unset; the setter writes value + "", which formats the float
            // with the current culture, so 2.5 becomes "2,5" under a culture with a comma decimal
            // separator.
            get { return ReadFloatText("MaxForScale", 0); }
            set { WriteText("MaxForScale", value + "", false); }
        }

        public string MeteoBatLevel
        {
            get { return ReadText("MeteoBatLevel", "", false); }
            set { WriteText("MeteoBatLevel", value, false); }
        }

        public bool UseMeteoSimMode
        {
            get { return ReadBooleanText("UseMeteoSimMode", false); }
            set { WriteBooleanText("UseMeteoSimMode", value); }
        }

        public float MeteoSolSimValue
        {
            // NaN is the fallback so that an unset value can be told apart from a real 0; test it
            // with float.IsNaN, since NaN == NaN is false. The same holds for the three simulation
            // values below.
            get { return ReadFloatText("MeteoSolSimValue", float.NaN); }
            set { WriteText("MeteoSolSimValue", value + "", false); }
        }

        public float MeteoNetSimValue
        {
            get { return ReadFloatText("MeteoNetSimValue", float.NaN); }
            set { WriteText("MeteoNetSimValue", value + "", false); }
        }

        public float MeteoBatSimValue
        {
            get { return ReadFloatText("MeteoBatSimValue", float.NaN); }
            set { WriteText("MeteoBatSimValue", value + "", false); }
        }

        public float MeteoBatLevelSimValue
        {
            get { return ReadFloatText("MeteoBatLevelSimValue", float.NaN); }
            set { WriteText("MeteoBatLevelSimValue", value + "", false); }
        }
    }
}
