using System;
using System.Linq;

namespace HouseBaseData.Sensors
{
    /// <summary>
    /// Base of the sensor nodes (switches, detectors, alarms, meteo, meters, ...).
    /// </summary>
    public partial class HBSensor : HBDevice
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

        /// <summary>
        /// Where the sensor is: its ActPosition value "latitude;longitude" (invariant numbers).
        /// </summary>
        public PositionData ActPosition
        {
            get
            {
                string[] parts = ReadText("ActPosition").Split(';');
                var position = new PositionData();
                double value;
                if (parts.Length > 1 && double.TryParse(parts[0], System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out value))
                {
                    position.Latitude = value;
                }
                if (parts.Length > 1 && double.TryParse(parts[1], System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out value))
                {
                    position.Longitude = value;
                }
                return position;
            }
        }

        /// <summary>
        /// A position of a sensor.
        /// </summary>
        public partial class PositionData
        {
            public double Latitude { get; set; }
            public double Longitude { get; set; }
        }
    }
}
