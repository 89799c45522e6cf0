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

        /// <summary>
        /// The meters below Sensors/Meters of the site's data root.
        /// </summary>
        public static List<HBMeter> FindAll()
        {
            return FindAll(HouseBaseRoot);
        }

        /// <summary>
        /// A new meter of that name and counter type below Sensors/Meters of the site's data root,
        /// or null when a meter of that name stands there already.
        /// </summary>
        public static HBMeter CreateNewMeter(string name, CounterType counterType)
        {
            HBNode meters = GetNode(Enum.HouseBaseType.Meter, HouseBaseRoot);
            if (string.IsNullOrWhiteSpace(name) || meters.GetSubNode(name).Exists()) return null;
            return new HBMeter(meters.CreateSubNode(name, true)) { Description = name, Medium = counterType.ToString() };
        }

        /// <summary>
        /// The counter type's name in the site's language (resource CONFIG_METERING_&lt;TYPE&gt;).
        /// </summary>
        public static string LocalizedMeterType(CounterType counterType)
        {
            return System.Convert.ToString(System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_METERING_" + counterType.ToString().ToUpperInvariant()));
        }

        /// <summary>
        /// The counter type as stored (Electricity, Water, Heating, Gas).
        /// </summary>
        public string Medium
        {
            get { return ReadText("Medium"); }
            set { WriteText("Medium", value); }
        }

        public CounterType MeterCounterType
        {
            get { return System.Enum.TryParse(Medium, true, out CounterType counterType) ? counterType : CounterType.None; }
        }

        public HBMeterValue Consumption => new HBMeterValue(GetSubNode("Consumption"));

        public HBMeterValue Production => new HBMeterValue(GetSubNode("Production"));

        public string GetMeterUnit()
        {
            return Consumption.Unit;
        }
    }
}
