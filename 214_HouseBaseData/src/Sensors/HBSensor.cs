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
        /// The newest lines of the sensor's PositionLog.txt ("time;latitude;longitude[;RSSI[;SNR]]", invariant
        /// numbers), newest first: at most maxEntries, at most maxSamePosition in a row at one position; with
        /// positionsOnly, lines without a position are left out (otherwise they come back as they stand).
        /// </summary>
        public System.Collections.Generic.List<PositionData> LoadPositionHistory(int maxEntries, int maxSamePosition, bool positionsOnly)
        {
            var history = new System.Collections.Generic.List<PositionData>();
            string file = System.IO.Path.Combine(HouseBasePath, "PositionLog.txt");
            if (!System.IO.File.Exists(file))
            {
                return history;
            }
            int samePosition = 0;
            foreach (string line in System.IO.File.ReadAllLines(file).Reverse())
            {
                if (history.Count >= maxEntries)
                {
                    break;
                }
                string[] parts = line.Split(';');
                var position = new PositionData { OriginalLine = line, DateTime = parts[0] };
                double latitude = 0, longitude = 0;
                position.HasPosition = parts.Length > 2
                    && double.TryParse(parts[1], System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out latitude)
                    && double.TryParse(parts[2], System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out longitude);
                if (!position.HasPosition)
                {
                    if (!positionsOnly)
                    {
                        history.Add(position);
                    }
                    continue;
                }
                position.Latitude = latitude;
                position.Longitude = longitude;
                PositionData previous = history.LastOrDefault(entry => entry.HasPosition);
                samePosition = previous != null && previous.Latitude == position.Latitude && previous.Longitude == position.Longitude ? samePosition + 1 : 0;
                if (samePosition >= maxSamePosition)
                {
                    continue;
                }
                position.RSSI = parts.Length > 3 ? parts[3] : string.Empty;
                position.SNR = parts.Length > 4 ? parts[4] : string.Empty;
                history.Add(position);
            }
            return history;
        }

        /// <summary>
        /// A position of a sensor.
        /// </summary>
        public partial class PositionData
        {
            public double Latitude { get; set; }
            public double Longitude { get; set; }
            public string DateTime { get; set; }
            public bool HasPosition { get; set; }
            public string RSSI { get; set; }
            public string SNR { get; set; }
            public string OriginalLine { get; set; }

            /// <summary>
            /// The position on Google Maps.
            /// </summary>
            public string PositionAsGoogleLink
            {
                get { return "https://www.google.com/maps?q=" + Latitude.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + Longitude.ToString(System.Globalization.CultureInfo.InvariantCulture); }
            }
        }
    }
}
