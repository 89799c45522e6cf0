using Newtonsoft.Json;
using System.Runtime.Serialization;

/* 
 -----------------------------------------------------------------------------------------------------
 ATTENTION, THIS CLASS REPRESENTS API
 - DO NOT CHANGE ANYTHING ON HERE UNLESS YOU ARE SURE WHAT YOU ARE DOING
 - MAKE SURE TO NOT BREAK MODULES IN OTHER PROGRAMMING LANGUAGES THAT HANDLE THIS CLASS / STRUCTURE
 -----------------------------------------------------------------------------------------------------
*/

namespace HouseBaseData.Controls.CloudGateways
{
    /// <summary>
    /// Represents a Cloud gateway backend config
    /// </summary>
    [DataContractAttribute]
    public class Config
    {
        /// <summary>
        /// Shows the current API version (way to check for compatibility)
        /// </summary>
        [JsonProperty("apiversion")]
        public string ApiVersion { get; set; }

        /// <summary>
        /// Shows the SW version
        /// </summary>
        [JsonProperty("swversion")]
        public string SwVersion { get; set; }

        /// <summary>
        /// The manufacturer id
        /// </summary>
        [JsonProperty("manufacturerId")]
        public string ManufacturerId { get; set; }

        /// <summary>
        /// The product id
        /// </summary>
        [JsonProperty("productId")]
        public string ProductId { get; set; }

        /// <summary>
        /// The device id
        /// </summary>
        [JsonProperty("deviceId")]
        public string DeviceId { get; set; }
        
        /// <summary>
        /// The address of the gateway
        /// </summary>
        [JsonProperty("address")]
        public string Address { get; set; }

        /// <summary>
        /// The description of the gateway
        /// </summary>
        [JsonProperty("description")]
        public string Description { get; set; }

        /// <summary>
        /// Does the gateway support the identify function?
        /// </summary>
        [JsonProperty("canIdentify")]
        public bool CanIdentify { get; set; }

        /// <summary>
        /// The mac address
        /// </summary>
        [JsonProperty("mac")]
        public string Mac { get; set; }

        /// <summary>
        /// Use dhcp?
        /// </summary>
        [JsonProperty("dhcp")]
        public bool Dhcp { get; set; }

        /// <summary>
        /// The ip address
        /// </summary>
        [JsonProperty("ipAddress")]
        public string IpAddress { get; set; }

        /// <summary>
        /// The ip gateway
        /// </summary>
        [JsonProperty("ipGateway")]
        public string IpGateway { get; set; }

        /// <summary>
        /// the ip netmask
        /// </summary>
        [JsonProperty("ipNetmask")]
        public string IpNetmask { get; set; }


    }
}
