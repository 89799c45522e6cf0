/*
 * Reads and writes a meteo trigger's settings as named text entries of an HBNode, each read with a
 * fallback (empty text, false, 0 or MinValue). ActValue resolves the reading the trigger refers
 * to.
 */
using System;
using System.IO;

namespace HouseBaseData.Sensors.Meteo
{
    public class HBMeteoTriggers : HBNode
    {
        public HBMeteoTriggers(string houseBasePath) : base(houseBasePath) { }
        public HBMeteoTriggers(HBNode node) : base(node) { }

        public string Description { get { return ReadText("Description", ""); } set { WriteText("Description", value); } }
        public string Prg { get { return ReadText("Prg", ""); } set { WriteText("Prg", value); } }
        public string Rule { get { return ReadText("Rule", ""); } set { WriteText("Rule", value); } }
        public string Value { get { return ReadText("Value", ""); } set { WriteText("Value", value); } }

        public bool Activated { get { return ReadBooleanText("Activated", false); } set { WriteText("Activated", value.ToString()); } }
        public int BlockTime { get { return ReadIntegerText("BlockTime", 0); } set { WriteText("BlockTime", value.ToString()); } }
        public int DelayTime { get { return ReadIntegerText("DelayTime", 0); } set { WriteText("DelayTime", value.ToString()); } }
        /// <summary>
        /// Read with the format dd.MM.yyyy HH:mm:ss, falling back to MinValue.
        /// </summary>
        public DateTime LastActivated { get { return ReadDateTimeText("LastActivated", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); } set { WriteDateTimeText("LastActivated", value); } }
        /// <summary>
        /// float.MinValue is the fallback when nothing can be read.
        /// </summary>
        public float ActValue
        {
            get
            {
                float val = float.MinValue;
                if (!string.IsNullOrEmpty(Value))
                {
                    // Value names an entry in a Values node two levels above this node.
                    HBNode valueRoot = new HBNode(Path.Combine(HouseBasePath, "..", "..", "Values"));
                    if (valueRoot.ExistsText(Value))
                    {
                        val = valueRoot.ReadFloatText(Value, float.MinValue);
                    }
                    else
                    {
                        // If no entry by that name exists, the Values node's parent's ActValue is
                        // used.
                        val = valueRoot.ParentNode.ReadFloatText("ActValue", float.MinValue);
                    }
                }
                else
                { 
                    // With Value empty, the meteo node one level up supplies the reading.
                    HBMeteo meteo = new HBMeteo(Path.Combine(HouseBasePath, ".."));
                    val = meteo.ActValue;
                }
                return val;
            }
        }
    }
}
