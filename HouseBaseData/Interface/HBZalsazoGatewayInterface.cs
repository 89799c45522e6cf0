using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using HouseBaseData.Controls.CloudGateways;
using HouseBaseData.Log;
using Newtonsoft.Json;

namespace HouseBaseData.Interface
{
    /// <summary>
    /// Base of the gateway interfaces (KNX/EIB, KissNet, GalraTor, ...). Each gateway is a folder
    /// under &lt;root&gt;/Interface named after its device address ("manufacturer_product_device");
    /// its settings and the flags shared with the web site are text entries in that folder.
    /// </summary>
    public class HBZalsazoGatewayInterface : HBInterface
    {
        protected string _deviceAddress;
        protected ILog _logger;

        public HBZalsazoGatewayInterface(string houseBasePath, string houseBaseRootPath, string deviceAddress, ILog logger)
            : base(houseBasePath)
        {
            _houseBaseRoot = houseBaseRootPath;
            HouseBaseRootClass = string.IsNullOrWhiteSpace(houseBaseRootPath) ? null : new HBRoot(houseBaseRootPath);
            _deviceAddress = deviceAddress;
            _logger = logger;
        }

        public HBRoot HouseBaseRootClass { get; set; }

        public string DeviceAddress
        {
            get { return _deviceAddress; }
        }

        /// <summary>
        /// Gateway number as text (GalraTor uses 0..63).
        /// </summary>
        public string Address
        {
            get { return ReadText("Address"); }
            set { WriteText("Address", value); }
        }

        public string IpAddress
        {
            get { return ReadText("IpAddress"); }
            set { WriteText("IpAddress", value); }
        }

        /// <summary>
        /// Set by CreateOrUpdate when the gateway reports another IP address; the gateway clears it.
        /// </summary>
        public bool IpHasChanged
        {
            get { return ReadBooleanText("IpHasChanged", false); }
            set { WriteText("IpHasChanged", value.ToString()); }
        }

        /// <summary>
        /// Set by the web site when actors or sensors of this gateway were added, changed or
        /// deleted; the gateway drops its cache and clears it.
        /// </summary>
        public bool ActorsAndSensorsHasChanged
        {
            get { return ReadBooleanText("ActorsAndSensorsHasChanged", false); }
            set { WriteText("ActorsAndSensorsHasChanged", value.ToString()); }
        }

        /// <summary>
        /// The gateway's configuration and device list as JSON (<see cref="GatewayConfigData"/>).
        /// </summary>
        public string JsonRawData
        {
            get { return ReadText("JsonRawData"); }
            set { WriteText("JsonRawData", value); }
        }

        /// <summary>
        /// Brings the ready-to-assign queue in line with the devices the gateway reports. The
        /// gateways that list devices override this.
        /// </summary>
        public virtual void UpdateReadyToAssign(GatewayConfigData gatewayConfigData)
        {
        }

        /// <summary>
        /// The gateway of this name below the given root; the folder need not exist. Where the name
        /// differs from the folder only in case, ignoreCase finds the folder all the same.
        /// </summary>
        public static HBZalsazoGatewayInterface FindByName(string houseBaseRootPath, string interfaceName, bool ignoreCase = true)
        {
            string interfacesPath = Path.Combine(houseBaseRootPath, "Interface");
            string path = Path.Combine(interfacesPath, interfaceName ?? string.Empty);
            if (ignoreCase && !Directory.Exists(path) && Directory.Exists(interfacesPath))
            {
                path = Directory.GetDirectories(interfacesPath)
                    .FirstOrDefault(dir => string.Equals(Path.GetFileName(dir), interfaceName, StringComparison.InvariantCultureIgnoreCase)) ?? path;
            }
            return new HBZalsazoGatewayInterface(path, houseBaseRootPath, new HBNode(path).ReadText("DeviceAddress"), null);
        }

        /// <summary>
        /// All gateways below the given root whose Type matches (ignoring case), in folder order.
        /// </summary>
        public static List<HBZalsazoGatewayInterface> FindByType(string houseBaseRootPath, string type)
        {
            var result = new List<HBZalsazoGatewayInterface>();
            string interfacesPath = Path.Combine(houseBaseRootPath, "Interface");
            if (!Directory.Exists(interfacesPath)) return result;

            foreach (string dir in Directory.GetDirectories(interfacesPath).OrderBy(d => d, StringComparer.InvariantCultureIgnoreCase))
            {
                var gateway = new HBZalsazoGatewayInterface(dir, houseBaseRootPath, new HBNode(dir).ReadText("DeviceAddress"), null);
                if (string.Equals(gateway.Type, type, StringComparison.InvariantCultureIgnoreCase))
                    result.Add(gateway);
            }
            return result;
        }

        /// <summary>
        /// Creates the gateway named after the config's device address, or updates it. Nothing is
        /// written when the config is the same as last time (same checksum). A new IP address sets
        /// IpHasChanged.
        /// </summary>
        public static HBZalsazoGatewayInterface CreateOrUpdate(string houseBaseRootPath, Config config)
        {
            var info = new ManufacturerAndDeviceInfo(config.ManufacturerId, config.ProductId, config.DeviceId);
            string deviceAddress = info.ToString();
            string path = Path.Combine(houseBaseRootPath, "Interface", MakeCompatibleFilename(deviceAddress));
            var gateway = new HBZalsazoGatewayInterface(path, houseBaseRootPath, deviceAddress, null);

            string configJson = JsonConvert.SerializeObject(config);
            string checksum;
            using (var md5 = MD5.Create())
            {
                checksum = BitConverter.ToString(md5.ComputeHash(Encoding.UTF8.GetBytes(configJson))).Replace("-", string.Empty);
            }
            if (gateway.Exists() && string.Equals(gateway.ReadText("ConfigChecksum"), checksum, StringComparison.InvariantCultureIgnoreCase))
                return gateway;

            bool isNew = !gateway.Exists();
            gateway.MakePath();
            gateway.Type = info.GetDeviceType();
            gateway.WriteText("DeviceAddress", deviceAddress);
            // A description the user gave is kept; the gateway's own one is only taken at first.
            if (isNew || string.IsNullOrWhiteSpace(gateway.Description))
                gateway.Description = config.Description;
            gateway.Address = config.Address;
            gateway.WriteText("Mac", config.Mac);
            if (!string.Equals(gateway.IpAddress, config.IpAddress ?? string.Empty, StringComparison.InvariantCultureIgnoreCase))
            {
                gateway.IpAddress = config.IpAddress;
                gateway.IpHasChanged = true;
            }
            gateway.WriteText("Config", configJson);
            gateway.WriteText("ConfigChecksum", checksum);
            return gateway;
        }
    }
}
