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

            /// <summary>The time of a logged position, as the log line gives it.</summary>
            public string DateTime { get; set; }

            /// <summary>Whether the log line gave a latitude and a longitude.</summary>
            public bool HasPosition { get; set; }

            public string RSSI { get; set; }

            public string SNR { get; set; }

            /// <summary>The log line the position was read from.</summary>
            public string OriginalLine { get; set; }

            /// <summary>The position on Google Maps.</summary>
            public string PositionAsGoogleLink
            {
                get { return string.Format(System.Globalization.CultureInfo.InvariantCulture, "https://www.google.com/maps?q={0},{1}", Latitude, Longitude); }
            }
        }

        /// <summary>
        /// The sensor's logged positions, newest first: the last <paramref name="maxLines"/> lines of
        /// its PositionLog.txt ("time;latitude;longitude[;altitude;RSSI;SNR]"), at most
        /// <paramref name="maxEntries"/> of them, only those with a position if
        /// <paramref name="onlyWithPosition"/>.
        /// </summary>
        public System.Collections.Generic.List<PositionData> LoadPositionHistory(int maxLines, int maxEntries, bool onlyWithPosition)
        {
            var history = new System.Collections.Generic.List<PositionData>();
            string file = System.IO.Path.Combine(HouseBasePath, "PositionLog.txt");
            if (!System.IO.File.Exists(file))
            {
                return history;
            }
            foreach (string line in System.IO.File.ReadAllLines(file).Reverse().Take(maxLines))
            {
                string[] parts = line.Split(';');
                var position = new PositionData { DateTime = parts[0], OriginalLine = line };
                double latitude = 0, longitude = 0;
                position.HasPosition = parts.Length > 2
                    && double.TryParse(parts[1], System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out latitude)
                    && double.TryParse(parts[2], System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out longitude);
                if (position.HasPosition)
                {
                    position.Latitude = latitude;
                    position.Longitude = longitude;
                }
                position.RSSI = parts.Length > 4 ? parts[4] : null;
                position.SNR = parts.Length > 5 ? parts[5] : null;
                if ((position.HasPosition || !onlyWithPosition) && history.Count < maxEntries)
                {
                    history.Add(position);
                }
            }
            return history;
        }

    }
}
