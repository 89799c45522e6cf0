/*
 * Each network interface is a folder under Network/NIC, and its settings are text entries read
 * with an empty-string or false default. The static finders enumerate the subfolders of the NIC
 * root through a root instance and wrap each one in a new HBNic, so every call reads the disk
 * again. ScannerLog appends timestamped lines to a per-day, per-scanner file in the interface's
 * own folder, but only while IsScannerLogActivated is set, and a static lock serializes those
 * appends.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Network
{
    public class HBNic : HBNode
    {
        #region Static Fields and Constants
        /// <summary>
        /// One lock is shared by all instances, so log appends from threads in this process run one
        /// at a time; other processes are not covered.
        /// </summary>
        private static object locker = new object();
        #endregion

        #region Constructors
        /// <summary>
        /// Addresses the NIC root rather than a single interface and creates it, which lets FindAll
        /// enumerate it even before any interface has been stored.
        /// </summary>
        public HBNic() : base(NetworkNicPath)
        {
            MakePath();
        }

        public HBNic(string houseBasePath) : base(houseBasePath)
        {
        }
        #endregion

        #region Private Static Properties
        private static string NetworkNicPath { get { return Path.Combine(HouseBaseRoot, "Network", "NIC"); } }
        #endregion

        #region Static Functions
        public static HBNic GetByMac(string mac)
        {
            // The MAC string is used verbatim as the folder name, so "AA:BB" and "AABB" refer to
            // different folders.
            return new HBNic(Path.Combine(NetworkNicPath, mac));
        }

        public static List<HBNic> FindAllActive()
        {
            return FindAll().Where(nic => nic.IsActive).ToList();
        }

        public static List<HBNic> FindAllActiveWithGatewayAddress()
        {
            return FindAll().Where(nic => nic.IsActive && 
                !String.IsNullOrWhiteSpace(nic.GatewayIpAddress) && !nic.GatewayIpAddress.Equals("0.0.0.0")).ToList();
        }

        public static List<HBNic> FindAll()
        {
            return new HBNic().SubNodes.Select(subNode => new HBNic(subNode.HouseBasePath)).ToList();
        }

        public static HBNic FindByDescription(string desc)
        {
            // Exact, case-sensitive comparison; returns the first match in SubNodes order, or null
            // when none matches.
            return FindAll().FirstOrDefault(nid => nid.Description == desc);
        }
        #endregion

        #region Properties
        public string Name { get { return ReadText("Name", ""); } set { WriteText("Name", value); } }
        public string Description { get { return ReadText("Description", ""); } set { WriteText("Description", value); } }
        public string BroadcastIpAddress { get { return ReadText("BroadcastIpAddress", ""); } set { WriteText("BroadcastIpAddress", value); } }
        public string Cidr { get { return ReadText("Cidr", ""); } set { WriteText("Cidr", value); } }
        public string Class { get { return ReadText("Class", ""); } set { WriteText("Class", value); } }
        public string GatewayIpAddress { get { return ReadText("GatewayIpAddress", ""); } set { WriteText("GatewayIpAddress", value); } }
        public string LocalIpAddress { get { return ReadText("LocalIpAddress", ""); } set { WriteText("LocalIpAddress", value); } }
        public string MaxDevice { get { return ReadText("MaxDevice", ""); } set { WriteText("MaxDevice", value); } }
        public string NetmaskAddress { get { return ReadText("NetmaskAddress", ""); } set { WriteText("NetmaskAddress", value); } }
        public string NetworkIp { get { return ReadText("NetworkIp", ""); } set { WriteText("NetworkIp", value); } }
        public string NetworkIpStartAddress { get { return ReadText("NetworkIpStartAddress", ""); } set { WriteText("NetworkIpStartAddress", value); } }
        public string NetworkIpStopAddress { get { return ReadText("NetworkIpStopAddress", ""); } set { WriteText("NetworkIpStopAddress", value); } }
        public bool IsActive { get { return ReadBooleanText("IsActive", false); } set { WriteBooleanText("IsActive", value); } }
        /// <summary>
        /// There is no setter, so logging is switched on only by writing the IsScannerLogActivated
        /// entry some other way.
        /// </summary>
        public bool IsScannerLogActivated { get { return ReadBooleanText("IsScannerLogActivated", false); } }
        #endregion

        #region Functions
        public void ScannerLog(string scannerName, string line)
        {
            // The file name comes from the local date plus the scanner name, e.g.
            // "yyyy-MM-dd-Basic.txt", giving a new file each day.
            if (IsScannerLogActivated) Log(Path.Combine(HouseBasePath, DateTime.Now.ToString("yyyy-MM-dd") + "-" + scannerName + ".txt"), line);
        }
        #endregion

        #region Private Functions
        private static void Log(string filename, string line)
        {
            lock (locker)
            {
                // Append creates a missing file and writes at its end; FileShare.Read lets readers
                // open the log while a line is being written.
                using (var fileStream = new FileStream(filename, FileMode.Append, FileAccess.Write, FileShare.Read))
                {
                    using (var streamWriter = new StreamWriter(fileStream, System.Text.Encoding.UTF8))
                    {
                        // Each line carries a millisecond timestamp, and the file is opened and
                        // closed again for every call.
                        streamWriter.WriteLine(DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss.fff") + ": " + line);
                    }
                }
            }
        }
        #endregion
    }
}
