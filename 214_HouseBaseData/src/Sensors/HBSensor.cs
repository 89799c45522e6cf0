using System;
using System.Linq;

namespace HouseBaseData.Sensors
{
    /// <summary>
    /// Base of the sensor nodes (switches, detectors, alarms, meteo, meters, ...).
    /// </summary>
    public class HBSensor : HBDevice
    {
        public HBSensor(string houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBSensor(HBNode node)
            : base(node)
        {
        }

        /// <summary>
        /// Whether a sensor with this zero-config identifier exists under the data root.
        /// </summary>
        public static new bool HasDevice(string zeroConfigIdentifier)
        {
            return FindAllSensors().Any(device => device.ZeroConfigIdentifier.Equals(zeroConfigIdentifier, StringComparison.CurrentCultureIgnoreCase));
        }

        /// <summary>
        /// Whether the sensor reports where it is (its ActPosition value is set).
        /// </summary>
        public bool HasActPosition
        {
            get { return !string.IsNullOrWhiteSpace(ReadText("ActPosition")); }
        }
    }
}
