using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Sensors.Meters
{
    /// <summary>
    /// A meter (counter) sensor node.
    /// </summary>
    public class HBMeter : HBSensor
    {
        public HBMeter(string houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBMeter(HBNode node)
            : base(node)
        {
        }

        /// <summary>
        /// The meters below the given root (Sensors/Meters).
        /// </summary>
        public static List<HBMeter> FindAll(string houseBaseRoot)
        {
            return GetNode(Enum.HouseBaseType.Meter, houseBaseRoot).SubNodes.Select(subNode => new HBMeter(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// The meter of that entry name below Sensors/Meters of the site's data root, or null.
        /// </summary>
        public static HBMeter GetMeterByName(string entryName)
        {
            return FindAll(HouseBaseRoot).FirstOrDefault(o => o.EntryName.Equals(entryName, System.StringComparison.CurrentCultureIgnoreCase));
        }

        public string AddressConsumption
        {
            get { return ReadText("AddressConsumption"); }
            set { WriteText("AddressConsumption", value); }
        }

        public string AddressProduction
        {
            get { return ReadText("AddressProduction"); }
            set { WriteText("AddressProduction", value); }
        }

        public string AdjustedRuleConsumption
        {
            get { return ReadText("AdjustedRuleConsumption"); }
            set { WriteText("AdjustedRuleConsumption", value); }
        }

        public string AdjustedRuleProduction
        {
            get { return ReadText("AdjustedRuleProduction"); }
            set { WriteText("AdjustedRuleProduction", value); }
        }

        public string ReadIntervalSec
        {
            get { return ReadText("ReadIntervalSec"); }
            set { WriteText("ReadIntervalSec", value); }
        }
    }
}
