using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;
using Newtonsoft.Json;

namespace HouseBaseData.Controls.EnergyMonitor
{
    public class HBEnergyMonitor : HBNode
    {
        #region CTOR
        public HBEnergyMonitor(string houseBasePath) : base(houseBasePath) { }
        public HBEnergyMonitor(HBNode node) : base(node) { }
        #endregion

        #region Static Members
        /// <summary>
        /// Example: a root of "C:\HB" gives "C:\HB\Controls\EnergyMonitor".
        /// </summary>
        public static string BuildHouseBasePath(string houseBaseRootPath)
        {
            return Path.Combine(houseBaseRootPath
                            , "Controls"
                            , "EnergyMonitor");
        }
        #endregion

        #region Methods
        /// <summary>
        /// Returns all dashboards.
        /// </summary>
        /// <returns></returns>
        public List<HBEnergyMonitorDashboard> GetDashboards()
        {
            List<HBEnergyMonitorDashboard> dashboards = new List<HBEnergyMonitorDashboard>();

            HBNode dashboardsSubNode = GetSubNode("Dashboards");
            if (!dashboardsSubNode.Exists())
            {
                return dashboards;
            }

            // Every file in the Dashboards folder is taken as one JSON dashboard.
            foreach (string fileName in Directory.EnumerateFiles(dashboardsSubNode.HouseBasePath))
            {
                // Files are read as ISO-8859-1.
                string jsonString = File.ReadAllText(fileName, Encoding.GetEncoding("iso-8859-1"));
                HBEnergyMonitorDashboard hBEnergyMonitorDashboard = null;
                try
                {
                    // A file that cannot be parsed is skipped, so one bad file does not hide the
                    // other dashboards.
                    hBEnergyMonitorDashboard = JsonConvert.DeserializeObject<HBEnergyMonitorDashboard>(jsonString);
                }
                catch
                {
                    hBEnergyMonitorDashboard = null;
                }
                // Also skips files whose content deserializes to null.
                if (hBEnergyMonitorDashboard != null)
                {
                    dashboards.Add(hBEnergyMonitorDashboard);
                }
            }
            return dashboards;
        }

        /// <summary>
        /// Adds a new dashboard.
        /// </summary>
        /// <param name="name"></param>
        public void AddDashboard(string name)
        {
            // invalid char are removed
            string identifier = RemoveIllegalFileNameChars(name);
            // The file name is the cleaned name, but the stored DashboardName keeps the name as
            // given; adding a name that already exists writes over the stored dashboard.
            HBEnergyMonitorDashboard newDasboard = new HBEnergyMonitorDashboard() { DashboardName = name };
            HBNode dashboardsSubNode = GetSubNode("Dashboards");
            string jsonString = JsonConvert.SerializeObject(newDasboard);
            dashboardsSubNode.WriteText(identifier, jsonString, false);
        }

        /// <summary>
        /// Updates an existing dashboard.
        /// </summary>
        /// <param name="dashboard"></param>
        public void UpdateDashboard(HBEnergyMonitorDashboard dashboard)
        {
            // The cleaned name must match what AddDashboard used; renaming DashboardName writes a
            // new file and leaves the old one in place.
            string identifier = RemoveIllegalFileNameChars(dashboard.DashboardName);
            HBNode dashboardsSubNode = GetSubNode("Dashboards");
            string jsonString = JsonConvert.SerializeObject(dashboard);
            dashboardsSubNode.WriteText(identifier, jsonString, false);
        }

        /// <summary>
        /// Deletes an existing dashboard.
        /// </summary>
        /// <param name="name"></param>
        public void DeleteDashboard(string name)
        {
            // Names are cleaned the same way as in AddDashboard so the same file is found.
            string identifier = RemoveIllegalFileNameChars(name);
            HBNode dashboardsSubNode = GetSubNode("Dashboards");
            dashboardsSubNode.DeleteText(identifier);
        }

        /// <summary>
        /// Removes characters that are not allowed in file names or paths.
        /// </summary>
        /// <param name="input"></param>
        /// <param name="replacement"></param>
        /// <returns></returns>
        public static string RemoveIllegalFileNameChars(string input, string replacement = "")
        {
            // Example: "Living/Kitchen" becomes "LivingKitchen" with the default empty
            // replacement, so two names can map to the same file.
            string illegal = new string(Path.GetInvalidFileNameChars()) + new string(Path.GetInvalidPathChars());
            // Regex.Escape keeps characters such as the backslash from being read as regex syntax
            // inside the character class.
            var r = new Regex(string.Format("[{0}]", Regex.Escape(illegal)));
            return r.Replace(input, replacement);
        }
        #endregion
    }

    public class HBEnergyMonitorDashboard
    {
        /// <summary>
        /// A friendly name, eg. "Living"
        /// </summary>
        public string DashboardName { get; set; }

        /// <summary>
        /// Displayed time span used for all meters.
        /// </summary>
        public HouseBaseData.Sensors.Meteo.HBMeteoHistoryAvro.DataTimeSpan TimeSpan { get; set; }

        /// <summary>
        /// A dashboard consists of meters.
        /// </summary>
        public List<HBEnergyMonitorMeter> EnergyMonitorMeters { get; set; }
    }

    public class HBEnergyMonitorMeter
    {
        /// <summary>
        /// Name of a meteo node like "WEM3.911.9025221e.P".
        /// </summary>
        public string MeteoName { get; set; }

        /// <summary>
        /// Avg, Sum, Min, Max, ...
        /// </summary>
        public string Aggregation { get; set; }

        /// <summary>
        /// This number is added to <see cref="MeteoName"/> to get the next meter if any.
        /// </summary>
        public int Offset { get; set; }
    }
}
