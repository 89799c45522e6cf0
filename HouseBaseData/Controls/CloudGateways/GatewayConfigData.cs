/*
 * Parses a device address made of manufacturer, product and device parts joined by underscores,
 * rebuilds that address, and derives a dotted device-type string that can be matched
 * case-insensitively. A separate class pairs a gateway's config with its device list under the
 * JSON names "config" and "devices".
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;

using Newtonsoft.Json;

namespace HouseBaseData.Controls.CloudGateways
{
    public class ManufacturerAndDeviceInfo
    {
        public ManufacturerAndDeviceInfo()
        {
            
        }

        public ManufacturerAndDeviceInfo(string manufacturerId, string productId, string deviceId)
        {
            ManufacturerId = manufacturerId;
            ProductId = productId;
            DeviceId = deviceId;
            
        }

        /// <summary>
        /// True only when all three parts hold non-whitespace text, which the parser guarantees
        /// only for addresses with at least three parts.
        /// </summary>
        public bool Valid { get => !string.IsNullOrWhiteSpace(ManufacturerId) && !string.IsNullOrWhiteSpace(ProductId) && !string.IsNullOrWhiteSpace(DeviceId);}

        public string ManufacturerId { get; set; }
        public string ProductId { get; set; }
        public string DeviceId { get; set; }

        public static ManufacturerAndDeviceInfo GetManufacturerAndDeviceInfo(string deviceAddress)
        {
            var instance = new ManufacturerAndDeviceInfo();
            // A limit of three keeps later underscores inside DeviceId, so "a_b_c_d" yields "a",
            // "b", "c_d"; fewer parts leave every property null.
            var deviceIdParams = deviceAddress.Split("_".ToCharArray(), 3);

            if (deviceIdParams.Length == 3)
            {
                instance.ManufacturerId = deviceIdParams[0];
                instance.ProductId = deviceIdParams[1];
                instance.DeviceId = deviceIdParams[2];
            }

            return instance;
        }

        public override string ToString()
        {
            return $"{ManufacturerId}_{ProductId}_{DeviceId}";
        }
        
        public string GetDeviceType()
        {
            return $"{ManufacturerId}.{ProductId}";
        }

        /// <summary>
        /// Both sides are trimmed and compared ignoring case, so " Acme.Lamp" matches "acme.lamp".
        /// </summary>
        public bool IsType(string deviceType)
        {
            return string.Equals(GetDeviceType().Trim(), deviceType.Trim(), StringComparison.InvariantCultureIgnoreCase);
        }
        
    }

    public class GatewayConfigData
    {
        [JsonProperty("config"), DataMember]
        public Config Config { get; set; }

        [JsonProperty("devices"), DataMember]
        public List<Device> Devices { get; set; }
    }
}
