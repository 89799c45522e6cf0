using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;

namespace HouseBaseData.Sensors
{
    /// <summary>
    /// The position history of a sensor that reports where it is: its PositionLog.txt, one position a line
    /// ("time;latitude;longitude[;altitude[;RSSI[;SNR]]]", invariant numbers), as the positions assistant
    /// (197) and the position tab (178) read it.
    /// </summary>
    public partial class HBSensor
    {
        /// <summary>
        /// The last <paramref name="maxEntries"/> lines of the position log, newest first; with
        /// <paramref name="positionsOnly"/>, without the lines that hold no position (the map needs
        /// positions; the position tab shows the others as they are). A position repeated on the following
        /// lines is one entry whose CounterHistorySamePosition counts the repeats (up to
        /// <paramref name="maxSameCount"/>).
        /// </summary>
        public List<PositionData> LoadPositionHistory(int maxEntries, int maxSameCount, bool positionsOnly)
        {
            var history = new List<PositionData>();
            string file = Path.Combine(HouseBasePath, "PositionLog.txt");
            if (!File.Exists(file))
            {
                return history;
            }
            string[] lines = File.ReadAllLines(file);
            for (int i = Math.Max(0, lines.Length - maxEntries); i < lines.Length; i++)
            {
                if (string.IsNullOrWhiteSpace(lines[i]))
                {
                    continue;
                }
                PositionData position = PositionData.Parse(lines[i]);
                if (positionsOnly && !position.HasPosition)
                {
                    continue;
                }
                PositionData last = history.Count > 0 ? history[history.Count - 1] : null;
                if (position.HasPosition && last != null && last.HasPosition
                    && last.Latitude == position.Latitude && last.Longitude == position.Longitude)
                {
                    last.CounterHistorySamePosition = Math.Min(last.CounterHistorySamePosition + 1, maxSameCount);
                    continue;
                }
                history.Add(position);
            }
            history.Reverse();
            return history;
        }

        public partial class PositionData
        {
            public string DateTime { get; set; }
            public double Altitude { get; set; }
            public string RSSI { get; set; }
            public string SNR { get; set; }
            public string Color { get; set; }
            public int CounterHistorySamePosition { get; set; }
            public bool HasPosition { get; set; }
            public string OriginalLine { get; set; }

            public string PositionAsGoogleLink
            {
                get { return "https://www.google.com/maps/search/?api=1&query=" + Latitude.ToString(CultureInfo.InvariantCulture) + "," + Longitude.ToString(CultureInfo.InvariantCulture); }
            }

            internal static PositionData Parse(string line)
            {
                string[] parts = line.Split(';');
                var position = new PositionData { OriginalLine = line, DateTime = parts[0], Color = string.Empty };
                double latitude, longitude, altitude;
                if (parts.Length > 2
                    && double.TryParse(parts[1], NumberStyles.Float, CultureInfo.InvariantCulture, out latitude)
                    && double.TryParse(parts[2], NumberStyles.Float, CultureInfo.InvariantCulture, out longitude))
                {
                    position.HasPosition = true;
                    position.Latitude = latitude;
                    position.Longitude = longitude;
                }
                if (parts.Length > 3 && double.TryParse(parts[3], NumberStyles.Float, CultureInfo.InvariantCulture, out altitude))
                {
                    position.Altitude = altitude;
                }
                position.RSSI = parts.Length > 4 ? parts[4] : string.Empty;
                position.SNR = parts.Length > 5 ? parts[5] : string.Empty;
                return position;
            }
        }
    }
}
