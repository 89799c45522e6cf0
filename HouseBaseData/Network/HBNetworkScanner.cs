/*
 * Holds the network scanner settings as text entries in the Network/Scanner folder under the house
 * base root. The constructor creates that folder, so even reading a setting makes sure it exists
 * on disk. Each property reads its entry and falls back to a fixed default, and IsEnabled maps a
 * ScannerType to the matching per-type flag.
 */
using System.IO;

namespace HouseBaseData.Network
{
    /// <summary>
    /// Einstellungen des Netzwerk-Scanners.
    /// </summary>
    public class HBNetworkScanner : HBNode
    {
        #region New Scanner
        public enum ScannerType
        {
            Basic,
            Advanced
        }
        #endregion

        #region Constructors
        /// <summary>
        /// MakePath runs on every construction, so any instance has its folder in place before a
        /// property is read or written.
        /// </summary>
        public HBNetworkScanner() : base(Path.Combine(GlobalParameters.HouseBaseRoot, "Network", "Scanner"))
        {
            MakePath();
        }
        #endregion

        #region Properties
        public bool Disabled
        {
            get
            {
                return ReadBooleanText("Disabled", false);
            }
            set
            {
                WriteBooleanText("Disabled", value);
            }
        }

        public bool BasicScannerEnabled
        {
            get
            {
                return ReadBooleanText("BasicScannerEnabled", true);
            }
            set
            {
                WriteBooleanText("BasicScannerEnabled", value);
            }
        }

        public bool AdvancedScannerEnabled
        {
            get
            {
                return ReadBooleanText("AdvancedScannerEnabled", false);
            }
            set
            {
                WriteBooleanText("AdvancedScannerEnabled", value);
            }
        }

        /// <summary>
        /// Only the per-type flag is checked here; Disabled is not consulted, so a type can report
        /// true while Disabled is also true.
        /// </summary>
        public bool IsEnabled(ScannerType scannerType)
        {
            switch (scannerType)
            {
                case ScannerType.Basic:
                    return BasicScannerEnabled;
                case ScannerType.Advanced:
                    return AdvancedScannerEnabled;
            }
            // Reached only for values outside the two members, for example (ScannerType)5, which
            // yields false.
            return false;
        }

        public int DeviceLiveTimeInMinute
        {
            set
            {
                WriteText("DeviceLiveTimeInMinute", value.ToString(), false);
            }
            get
            {
                // The fallback of 20 minutes is twice the default of DeviceIpLiveTimeInMinute
                // below, which falls back to 10.
                return ReadIntegerText("DeviceLiveTimeInMinute", 20);
            }
        }

        public int DeviceIpLiveTimeInMinute
        {
            set
            {
                WriteText("DeviceIpLiveTimeInMinute", value.ToString(), false);
            }
            get
            {
                return ReadIntegerText("DeviceIpLiveTimeInMinute", 10);
            }
        }
        #endregion
    }
}
