/*
 * Switch that resolves its cloud device node from its DeviceAddress, looking under the house base
 * root that contains the switch.
 */
using System.IO;
using HouseBaseData.Actors;

namespace HouseBaseData.Sensors
{
    public class HBSwitchCello : HBSwitch
    {
        public HBSwitchCello(string houseBasePath) : base (houseBasePath)
        {
        }

        /// <summary>
        /// Builds the path root/Sensors/Switch/entryName.
        /// </summary>
        public HBSwitchCello(string houseBaseRoot, string entryName) : this(Path.Combine(houseBaseRoot, "Sensors", "Switch", entryName))
        {
        }

        public HouseBaseData.Controls.Devices.HBCloudDevice CloudDevice
        {
            get
            {
                if (!HasDeviceAddress)
                    return null;
                // Goes three levels up from root/Sensors/Switch/<name> to reach root. Returns null
                // when there is no device address or no device node exists there.
                var houseBaseRoot = Path.Combine(HouseBasePath, "..", "..", "..");
                var cloudDevice = new HouseBaseData.Controls.Devices.HBCloudDevice(houseBaseRoot, DeviceAddress);
                if (!cloudDevice.Exists())
                    return null;
                return cloudDevice;
            }
        }
    }
}
