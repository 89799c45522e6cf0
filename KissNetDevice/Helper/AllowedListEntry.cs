/*
 * Data types for a JSON allowed-list document. AllowedListRoot holds a list of AllowedListEntry
 * items and an Internal block carrying a version string, and the JsonProperty attributes fix the
 * key names.
 */
using Newtonsoft.Json;
using System.ComponentModel;
using System.Runtime.Serialization;
#pragma warning disable 1591

namespace KissNetDevice.Helper
{
    public class AllowedListEntry
    {
        [JsonProperty("id")]
        [DataMember]
        public ulong Id { get; set; }

        [JsonProperty("idAsString")]
        [DataMember]
        public string IdAsString { get; set; }

        /// <summary>
        /// Mode is kept as plain text, and the code here never converts it to or from ModeEnum.
        /// </summary>
        [JsonProperty("mode")]
        [DataMember]
        public string Mode { get; set; }
        /// <summary>
        /// Lists the three mode names pass, rule and block as enum members.
        /// </summary>
        public enum ModeEnum
        {
            pass,
            rule, 
            block
        }

        /// <summary>
        /// SendTime has no DataMember attribute, unlike the other members, and it is 0 when the key
        /// is absent.
        /// </summary>
        [JsonProperty("sendTime")]
        [DefaultValue(default(int))]
        public int SendTime { get; set; }
    }

    public class Internal
    {
        [JsonProperty("version")]
        [DataMember]
        public string Version { get; set; }
    }

    public class AllowedListRoot
    {
        [JsonProperty("allowedList")]
        [DataMember]
        public System.Collections.Generic.List<AllowedListEntry> AllowedList { get; set; }

        [JsonProperty("internal")]
        [DataMember]
        public Internal Internal { get; set; }
    }
}
