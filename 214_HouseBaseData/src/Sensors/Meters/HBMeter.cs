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
    }
}
